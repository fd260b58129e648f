Namespace My.Resources

    ''' <summary>
    ''' The project's resources (My Project\Resources.resx): the model list and the built-in default
    ''' data files, each a String read from a text file in Resources\.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' The base name is the manifest name of the embedded resx, without ".resources".
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Valredex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' The model list, one model per line.
        ''' </summary>
        Friend ReadOnly Property Zmodel() As String
            Get
                Return ResourceManager.GetString("Zmodel", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Default data of SH-D580A, band 136-174 MHz.
        ''' </summary>
        Friend ReadOnly Property SHD580A_174() As String
            Get
                Return ResourceManager.GetString("SHD580A_174", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Default data of SH-D580A, band 400-470 MHz.
        ''' </summary>
        Friend ReadOnly Property SHD580A() As String
            Get
                Return ResourceManager.GetString("SHD580A", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Default data of DM-1905L, band 136-174 MHz.
        ''' </summary>
        Friend ReadOnly Property DM_1905L_174() As String
            Get
                Return ResourceManager.GetString("DM_1905L_174", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Default data of DM-1905L, band 400-470 MHz.
        ''' </summary>
        Friend ReadOnly Property DM_1905L() As String
            Get
                Return ResourceManager.GetString("DM_1905L", resourceCulture)
            End Get
        End Property

        ''' <summary>
        ''' Default data of DM-1905L, band 450-520 MHz.
        ''' </summary>
        Friend ReadOnly Property DM_1905L_520() As String
            Get
                Return ResourceManager.GetString("DM_1905L_520", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
