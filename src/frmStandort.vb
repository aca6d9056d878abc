''' <summary>
''' Opens the page at Werte.Webadresse in its embedded browser as soon as the form loads.
''' </summary>
Public Class frmStandort

    Private Sub frmStandort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.WebBrowser1.Navigate(Werte.Webadresse)
    End Sub
End Class
