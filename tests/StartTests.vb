Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window once, on one UI thread, as My.Application does, and runs each
''' test's steps on that thread. Message boxes (AFmsg) are answered with OK and their texts kept.
''' </summary>
Friend Module Program
    Public Messages As New List(Of String)
    Public StartMessages As List(Of String)
    Private UI As Thread
    Private Host As Control

    Public Sub Run(A As Action)
        Start()
        Dim Err As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            A()
                        Catch ex As Exception
                            Err = ex
                        End Try
                    End Sub)
        If Err IsNot Nothing Then Throw New Exception(Err.ToString())
    End Sub

    Private Sub Start()
        If UI Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            UI = New Thread(AddressOf UIMain)
            UI.IsBackground = True
            UI.Start(Ready)
            Ready.WaitOne()
        End If
        If StartError IsNot Nothing Then Throw New Exception("The main window did not start", StartError)
    End Sub

    ' A start that fails (no display, say) is reported by every test instead of leaving them waiting.
    Private StartError As Exception

    Private Sub UIMain(Ready As Object)
        Try
            Host = New Control()
            Host.CreateControl()
            Dim T As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler T.Tick, AddressOf Answer
            T.Start()
            ' Under dotnet test the program's folder is the test host's, shared by every run: each run
            ' starts as a first start, without the Setting.ini an earlier run left (band, language).
            IO.File.Delete(Path.Combine(Application.StartupPath, "Setting.ini"))
            Forms.AF.Show()
            StartMessages = Messages.ToList()
        Catch ex As Exception
            StartError = ex
        End Try
        CType(Ready, ManualResetEvent).Set()
        If StartError Is Nothing Then Application.Run()
    End Sub

    Public Function Forms() As Valredex.My.MyProject.MyForms
        Return Valredex.My.MyProject.Forms
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf F Is Valredex.AFmsg AndAlso F.Visible Then
                Messages.Add(CType(F, Valredex.AFmsg).LBmsg.Text)
                F.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>Raises a protected On* event of a control as a user action would.</summary>
    Public Sub Raise(C As Object, Name As String, E As EventArgs)
        C.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance,
                              Nothing, {E.GetType()}, Nothing).Invoke(C, {E})
    End Sub

    ''' <summary>What SaveFileDialogSave runs once the dialog gave a file name.</summary>
    Public Function SaveTo(F As String) As Boolean
        Dim jj As Integer
        If Not DataToWrite() Then Return False
        If Not WWxxToFILE(jj) Then Return False
        Return FileSave11(F, WDAT, jj + 1, True)
    End Function

    ''' <summary>
    ''' The text of the page shown under caption number n, as TCopen opens it.
    ''' </summary>
    Public Function OpenPage(n As Integer) As TabPage
        Forms.AF.TCopen(n)
        Return Forms.AF.TC.SelectedTab
    End Function
End Module

Public Class StartTests
    <Fact>
    Public Sub StartFillsPagesFromDefaults()
        Run(Sub()
                Assert.Equal("", String.Join("|", StartMessages))
                Assert.Equal(ModelName, Forms.AF.TreeView1.Nodes(0).Text)
                Assert.True(IO.File.Exists(Path.Combine(Application.StartupPath, "Setting.ini")))
                Assert.True(CHDn > 0 AndAlso CHAn > 0)
                OpenPage(17)
                Assert.Equal(CHDn, Forms.AF6数字信道1.DGV1.Rows.Count)
                Assert.Equal(CHname(CHDI(0)), Forms.AF6数字信道1.DGV1.Rows(0).Cells(1).Value.ToString())
            End Sub)
    End Sub
End Class
