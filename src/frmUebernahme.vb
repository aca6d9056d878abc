''' <summary>
''' A dialog for editing eight on/off flags kept in Werte.Einstellung. Load copies each flag into
''' its checkbox, and OK writes every checkbox back and closes. The Alle and Keine buttons only
''' change the checkboxes, so the shared settings change only when OK is clicked; closing any other
''' way discards the edits.
''' </summary>
Public Class frmÜbernahme

    Private Sub frmÜbernahme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Places the dialog 100 pixels right of and 50 pixels below frmHaupt's top-left corner;
        ' for example, a main window at (200, 100) puts this dialog at (300, 150).
        Me.Location = New Point(frmHaupt.Location.X + 100, frmHaupt.Location.Y + 50)
        Me.chkDatum.Checked = Werte.Einstellung.üDatum
        Me.chkZeit.Checked = Werte.Einstellung.üZeit
        Me.chkEndzeit.Checked = Werte.Einstellung.üEndzeit
        Me.chkBetriebsart.Checked = Werte.Einstellung.üBetriebsart
        Me.chkFrequenz.Checked = Werte.Einstellung.üFrequenz
        Me.chkRSTan.Checked = Werte.Einstellung.üRSTan
        Me.chkRSTab.Checked = Werte.Einstellung.üRSTab
        Me.chkBemerkung.Checked = Werte.Einstellung.üBemerkung
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The settings are copied back before Close, so the new values are stored by the time the
        ' dialog is gone.
        Werte.Einstellung.üDatum = Me.chkDatum.Checked
        Werte.Einstellung.üZeit = Me.chkZeit.Checked
        Werte.Einstellung.üEndzeit = Me.chkEndzeit.Checked
        Werte.Einstellung.üBetriebsart = Me.chkBetriebsart.Checked
        Werte.Einstellung.üFrequenz = Me.chkFrequenz.Checked
        Werte.Einstellung.üRSTan = Me.chkRSTan.Checked
        Werte.Einstellung.üRSTab = Me.chkRSTab.Checked
        Werte.Einstellung.üBemerkung = Me.chkBemerkung.Checked
        Me.Close()
    End Sub

    Private Sub cmdAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlle.Click
        ' Only the checkboxes are ticked here; the stored settings stay as they were until OK.
        Me.chkDatum.Checked = True
        Me.chkZeit.Checked = True
        Me.chkEndzeit.Checked = True
        Me.chkBetriebsart.Checked = True
        Me.chkFrequenz.Checked = True
        Me.chkRSTan.Checked = True
        Me.chkRSTab.Checked = True
        Me.chkBemerkung.Checked = True
    End Sub

    Private Sub cmdKeine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeine.Click
        ' Clearing works the same way and is likewise undone by closing without OK.
        Me.chkDatum.Checked = False
        Me.chkZeit.Checked = False
        Me.chkEndzeit.Checked = False
        Me.chkBetriebsart.Checked = False
        Me.chkFrequenz.Checked = False
        Me.chkRSTan.Checked = False
        Me.chkRSTab.Checked = False
        Me.chkBemerkung.Checked = False
    End Sub
End Class
