''' <summary>
''' A dialog window whose OK button closes it without saving or changing anything.
''' </summary>
Public Class frmStatistik

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Public Sub DOKAuswerten()

    End Sub

    Public Sub DXCCAuswerten()

    End Sub

End Class
