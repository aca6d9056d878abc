''' <summary>
''' Dialog that loads Werte.Einstellung.Locator into its text box and stores the edited text back
''' when OK is clicked.
''' </summary>
Public Class frmLocator
    Private Sub frmLocator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(frmHaupt.Location.X + 100, frmHaupt.Location.Y + 50)
        txtLocator.Text = Werte.Einstellung.Locator
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Werte.Einstellung.Locator = txtLocator.Text
        ' Closing the dialog any other way leaves the stored locator unchanged.
        Me.Close()

    End Sub
End Class
