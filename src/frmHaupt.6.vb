Partial Public Class frmHaupt
    Sub Löschen()
    End Sub
    Sub Zeit()
    End Sub
End Class
