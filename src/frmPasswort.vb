''' <summary>
''' Copies the typed password into frmLogbuch.Passwort when Button1 is clicked, then closes.
''' </summary>
Public Class frmPasswort

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        frmLogbuch.Passwort = txtPasswort.Text

        Me.Close()
    End Sub
End Class
