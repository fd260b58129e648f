Public Class AFE4联系人

End Class
