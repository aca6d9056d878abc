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
        Haupt.txtName.Text = "O'Brien"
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
        ' Ein Name mit Apostroph (6 = Name).
        Haupt.txtName.Text = "O'Brien"
        Werte.Sel = 6
        Taste(Haupt, Keys.F12)
        Assert.Equal(1, Haupt.LogViev.Count)

        Beenden()
        Forms.frmHaupt.Show()
        Assert.Equal("Logbuch für DL1TST mit 1 QSO's", Forms.frmHaupt.Text)

        ' Ein zweites AfuLog hat inzwischen NR 2 in dasselbe Logbuch geschrieben: das Eintragen hier
        ' scheitert, danach lässt sich das Logbuch trotzdem neu laden.
        Haupt = Forms.frmHaupt
        Haupt.LogCon.Open()
        Haupt.Logcmd.CommandText = "insert into Daten (NR, Rufzeichen, Datum, Zeit, Endzeit, Frequenz) values (2, 'G4ABC', '15.12.2026', '15:00:00', '15:00:00', '14070')"
        Haupt.Logcmd.ExecuteNonQuery()
        Haupt.LogCon.Close()
        Assert.ThrowsAny(Of Exception)(Sub() Eintragen("F5XYZ"))
        Haupt.mnuNeuLaden.PerformClick()
        Assert.Equal(2, Haupt.LogViev.Count)
        Beenden()
    End Sub

    <Fact>
    Public Sub AltesLogbuchFehlerhafterSatzInFehlerliste()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Meldung As String = ""
        ' Abbrechen im Dateidialog schließt das Fenster.
        Antworten(DialogResult.Cancel)
        Haupt.mnuAlt.PerformClick()
        Assert.False(Forms.frmAlt.Visible)
        Datei(Forms.frmAlt.openalt, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Alt.mdb"))
        Dann(Sub(f)
                 Forms.frmAlt.cmdOK.PerformClick()
                 Meldung = Forms.frmAlt.Label1.Text
                 Forms.frmAlt.cndAbbrechen.PerformClick()
             End Sub)
        Haupt.mnuAlt.PerformClick()

        Assert.Equal("2  fehlerhafte Datensätze wurde ausgelassen !", Meldung)
        Assert.Equal(1, Haupt.LogViev.Count)
        Dim Satz As DataRowView = Haupt.LogViev(0)
        Assert.Equal("DL1ABC", Satz("Rufzeichen"))
        Assert.Equal(#7/1/2009#, Satz("Datum"))
        Assert.Equal(#12/30/1899 2:45:00 PM#, Satz("Endzeit"))
        Assert.Equal(True, Satz("QSLab"))
        ' Der Name mit 20 Zeichen passt nicht in das Feld (15), "3560 kHz" ist keine ganze Zahl.
        Dim Fehler() As String = IO.File.ReadAllLines(IO.Path.Combine(Werte.Ort, "Fehler.log"))
        Assert.StartsWith("F5XYZ;", Fehler(0))
        Assert.StartsWith("G4ABC;", Fehler(1))
        Beenden()
    End Sub

    <Fact>
    Public Sub QsoAendernUndLoeschen()
        Dim Haupt As frmHaupt = Anmelden()
        Eintragen("DL1ABC")
        Haupt.DaGrListe.CurrentCell = Haupt.DaGrListe.Rows(0).Cells(1)
        Haupt.mnuÄndern.PerformClick()
        Assert.Equal("14:30:00", Haupt.txtZeit.Text)
        Haupt.txtName.Text = "Hans"
        Haupt.cmdÜbernehmen.PerformClick()
        Assert.Equal("Hans", Haupt.LogViev(0)("Name"))
        Assert.Equal(#12/30/1899 2:30:00 PM#, Haupt.LogViev(0)("Zeit"))
        Assert.Equal("Übernehmen", Haupt.cmdÜbernehmen.Text)

        ' Zwei Klicks in die aktuelle Zelle öffnen keinen Editor, der die Liste beim Neuladen leert.
        Eintragen("F5XYZ", Zeit:="14:31:00")
        Dim Zelle As Rectangle = Haupt.DaGrListe.GetCellDisplayRectangle(1, 0, False)
        For Each Ereignis As String In {"OnMouseDown", "OnMouseUp", "OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(Ereignis, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Haupt.DaGrListe, {New MouseEventArgs(MouseButtons.Left, 1, Zelle.X + 5, Zelle.Y + 5, 0)})
        Next
        Assert.False(Haupt.DaGrListe.IsCurrentCellInEditMode)
        Antworten(DialogResult.No)
        Haupt.mnuLöschen.PerformClick()
        Assert.Equal(2, Haupt.LogViev.Count)
        Antworten(DialogResult.Yes)
        Haupt.mnuLöschen.PerformClick()
        Assert.Equal(1, Haupt.LogViev.Count)
        Assert.Equal(1, Haupt.DaGrListe.Rows.Count)
        Beenden()
    End Sub

    <Fact>
    Public Sub LogbuchSichernUndLaden()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Sicherung As String = IO.Path.Combine(Werte.Ort, "Sicherung.sic")
        Eintragen("DL1ABC")
        Datei(Haupt.SaveDialog, Sicherung)
        Haupt.mnuafuLogS.PerformClick()
        Eintragen("F5XYZ")
        Assert.Equal(2, Haupt.LogViev.Count)
        Datei(Haupt.opendialog, Sicherung)
        Antworten(DialogResult.Yes)
        Haupt.mnuAfuLogL.PerformClick()
        Assert.Equal(1, Haupt.LogViev.Count)
        Assert.Equal("DL1ABC", Haupt.LogViev(0)("Rufzeichen"))
        Beenden()
    End Sub

    <Fact>
    Public Sub MixwLogWirdUebernommen()
        Dim Haupt As frmHaupt = Anmelden()
        ' Felder: 1 Rufzeichen, 2 Zeitpunkt, 3 Dauer in s, 4 QSL ab, 5 QSL an, 6 Frequenz in Hz, 9 Mode,
        ' 10 RST ab, 11 RST an, 14 Name, 15 QTH, 16 Bemerkung, 17 DOK, 21 Locator
        IO.File.WriteAllText(IO.Path.Combine(Werte.Ort, "MixWDL1TST.log"), ";DL1ABC/P;20090701143000;120;;x;14070000;;;SSB;59;57;;;Hans;Berlin;;D01;;;;JO62QM" & vbCrLf)
        ' Daten → MixW-Übernehmen → eigen, dann "Übernehmen".
        Dim Übernehmen = Sub()
                             Dann(Sub(f)
                                      Forms.frmMixw.cmdOK.PerformClick()
                                      f.Close()
                                  End Sub)
                             Haupt.mnuEigen.PerformClick()
                         End Sub
        Übernehmen()
        Dim Satz As DataRowView = Haupt.LogViev(0)
        Assert.Equal("DL1ABC", Satz("Rufzeichen"))
        Assert.Equal("P", Satz("Erweiterung"))
        Assert.Equal(#12/30/1899 2:32:00 PM#, Satz("Endzeit"))
        Assert.Equal("14070", Satz("Frequenz"))
        Assert.Equal(True, Satz("QSLan"))
        Assert.Equal(False, Satz("QSLab"))

        ' Eine zweite Übernahme zählt nach dem QSO mit NR 0 weiter, statt wieder bei 0 zu beginnen.
        IO.File.WriteAllText(IO.Path.Combine(Werte.Ort, "MixWDL1TST.log"), ";F5XYZ;20090702143000;;;;7030000;;;CW;599;599;;;;;;;;;;" & vbCrLf & ";G4ABC;20090702150000;;;;7030000;;;CW;599;599;;;;;;;;;;" & vbCrLf &
                            ";K1A/P;20090702160000;;;;7030000;;;CW;599;599;;;;;;;;;;" & vbCrLf)
        Übernehmen()
        Assert.Equal(4, Haupt.LogViev.Count)
        ' Ein Rufzeichen aus drei Zeichen vor der Erweiterung bleibt das eigene.
        Assert.Equal("K1A", Haupt.LogViev(0)("Rufzeichen"))

        ' Unter einer Suche nach DL1ABC prüft die Übernahme trotzdem das ganze Logbuch auf doppelte QSOs.
        Haupt.txtRufzeichen.Text = "DL1ABC"
        Werte.Sel = 1
        Taste(Haupt, Keys.F12)
        Übernehmen()
        Assert.Equal(4, Haupt.LogViev.Table.Rows.Count)
        Beenden()
    End Sub
End Class
