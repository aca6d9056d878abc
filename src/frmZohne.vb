''' <summary>
''' Edits the Einstellung.Zohne setting. The dialog opens offset from frmHaupt, shows the stored
''' value and writes it back only when OK is clicked.
''' </summary>
Public Class frmZohne

    Private Sub frmZohne_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(frmHaupt.Location.X + 100, frmHaupt.Location.Y + 50)
        numZohne.TextAlign = HorizontalAlignment.Center
        numZohne.Maximum = 23
        numZohne.Minimum = -23
        ' The range is set first, so a stored value outside -23 to 23 would make this assignment
        ' throw.
        numZohne.Value = Einstellung.Zohne
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Einstellung.Zohne = CInt(numZohne.Value)
        Me.Close()
    End Sub

End Class
