''' <summary>
''' Dialog whose OK button copies the ChkMixw checkbox state into frmLogbuch.MixW and then closes.
''' </summary>
Public Class frmLogAuswahl

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        frmLogbuch.MixW = Me.ChkMixw.Checked
        ' Closing the dialog any other way leaves frmLogbuch.MixW unchanged.
        Me.Close()

    End Sub

    Private Sub frmLogAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
