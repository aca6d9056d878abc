Partial Public Class frmHaupt

    ''' <summary>
    ''' Empties the entry fields for the next QSO. The fields chosen in Optionen -> Übernahme keep
    ''' their value. Emptying the callsign also releases the start time held by Zeitstop.
    ''' </summary>
    Sub Löschen()
        txtRufzeichen.Text = ""
        txtErweiterung.Text = ""
        If Einstellung.üDatum = False Then txtDatum.Text = ""
        If Einstellung.üZeit = False Then txtZeit.Text = ""
        If Einstellung.üEndzeit = False Then txtEndZeit.Text = ""
        txtName.Text = ""
        txtQTH.Text = ""
        If Einstellung.üBetriebsart = False Then cboBetriebsart.Text = ""
        If Einstellung.üFrequenz = False Then cboFrequenz.Text = ""
        txtDok.Text = ""
        txtLocator.Text = ""
        If Einstellung.üRSTan = False Then txtRSTan.Text = ""
        If Einstellung.üRSTab = False Then txtRSTab.Text = ""
        If Einstellung.üBemerkung = False Then txtBemerkung.Text = ""
        chkkeine.Checked = False
        chkan.Checked = False
        chkab.Checked = False
    End Sub

    ''' <summary>
    ''' LogZeit is the PC clock less the UTC difference (Zohne, the standard-time difference), and
    ''' one hour more while the PC's time zone is on summer time and Sommerzeit is checked.
    ''' </summary>
    Sub Zeit()
        Dim Jetzt As DateTime = Now
        LogZeit = Jetzt.AddHours(-Einstellung.Zohne)
        If Einstellung.Sommerzeit = True And Jetzt.IsDaylightSavingTime = True Then
            LogZeit = LogZeit.AddHours(-1)
        End If
    End Sub
End Class
