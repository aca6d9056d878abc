''' <summary>
''' Collects a new Rufzeichen and password, rejects mismatched password entries, and hands accepted
''' values to frmLogbuch's NeuRufzeichen and NeuPasswort before closing.
''' </summary>
Public Class frmNeu

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub cmdAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnlegen.Click

        ' On a mismatch both boxes are cleared and focus returns to the first, so nothing reaches
        ' frmLogbuch.
        If txtPasswort.Text <> txtNeuPasswort.Text Then
            MessageBox.Show("Passwörter stimmen nicht Überein", "Eingabefehler")
            txtPasswort.Text = ""
            txtNeuPasswort.Text = ""
            txtPasswort.Focus()
            Exit Sub
        End If

        frmLogbuch.NeuRufzeichen = txtNeuRufzeichen.Text
        frmLogbuch.NeuPasswort = txtNeuPasswort.Text

        Me.Close()
    End Sub

End Class
