''' <summary>
''' Das Logbuch in der Datei (über den Jet-Ersatz in stubs/): Datum, reine Uhrzeit und Ja/Nein kommen
''' getypt zurück, und ein Satz, den die Datei nicht nimmt, landet in der Fehlerliste.
''' </summary>
Public Class DatenbankTests
    <Fact>
    Public Sub QsoWirdGespeichertGefundenUndBleibt()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.txtRufzeichen.Text = "DL1ABC"
        Haupt.txtDatum.Text = "15.12.2026"
        Haupt.txtZeit.Text = "14:30:00"
        Haupt.chkan.Checked = True
        ' Ohne Frequenz: Meldung, nichts gespeichert.
        Antworten(DialogResult.OK)
        Haupt.cmdÜbernehmen.PerformClick()
        Assert.Equal(0, Haupt.LogViev.Count)
        Haupt.cboFrequenz.Text = "14070"
        Haupt.cmdÜbernehmen.PerformClick()

        Dim Satz As DataRowView = Haupt.LogViev(0)
        Assert.Equal(#12/15/2026#, Satz("Datum"))
        Assert.Equal(#12/30/1899 2:30:00 PM#, Satz("Zeit"))
        Assert.Equal(True, Satz("QSLan"))
        Assert.Equal(False, Satz("QSLab"))
        Assert.Equal("Logbuch für DL1TST mit 1 QSO's", Haupt.Text)

        ' F12 sucht auf dem Feld, das zuletzt den Fokus hatte (4 = Zeit).
        Haupt.txtZeit.Text = "14:30:00"
        Werte.Sel = 4
        Taste(Haupt, Keys.F12)
        Assert.Equal(1, Haupt.LogViev.Count)
        Haupt.txtZeit.Text = "14:31:00"
        Taste(Haupt, Keys.F12)
        Assert.Equal("Kein Datensatz vorhanden", Haupt.lblLand.Text)

        Beenden()
        Forms.frmHaupt.Show()
        Assert.Equal("Logbuch für DL1TST mit 1 QSO's", Forms.frmHaupt.Text)
        Beenden()
    End Sub

    <Fact>
    Public Sub AltesLogbuchFehlerhafterSatzInFehlerliste()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Meldung As String = ""
        Dann(Sub(f)
                 Forms.frmAlt.openalt.FileName = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Alt.mdb")
                 f.DialogResult = DialogResult.Cancel
             End Sub)
        Dann(Sub(f)
                 Forms.frmAlt.cmdOK.PerformClick()
                 Meldung = Forms.frmAlt.Label1.Text
                 Forms.frmAlt.cndAbbrechen.PerformClick()
             End Sub)
        Haupt.mnuAlt.PerformClick()

        Assert.Equal("1  fehlerhafter Datensatz wurde ausgelassen !", Meldung)
        Assert.Equal(1, Haupt.LogViev.Count)
        Dim Satz As DataRowView = Haupt.LogViev(0)
        Assert.Equal("DL1ABC", Satz("Rufzeichen"))
        Assert.Equal(#7/1/2009#, Satz("Datum"))
        Assert.Equal(#12/30/1899 2:45:00 PM#, Satz("Endzeit"))
        Assert.Equal(True, Satz("QSLab"))
        ' Der Name mit 20 Zeichen passt nicht in das Feld (15).
        Assert.StartsWith("F5XYZ;", IO.File.ReadAllText(IO.Path.Combine(Werte.Ort, "Fehler.log")))
        Beenden()
    End Sub
End Class
