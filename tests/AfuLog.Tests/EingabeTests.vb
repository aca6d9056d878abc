''' <summary>
''' Die Eingabe im Hauptfenster: Felder leeren nach dem Eintragen (Übernahme), die Uhr in UTC,
''' Einsetzen aus früheren QSOs und die Entfernung zum Locator.
''' </summary>
Public Class EingabeTests
    <Fact>
    Public Sub NachDemEintragenBleibtNurDieUebernahme()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.mnuEchtzeit.PerformClick() ' Uhr aus, sonst füllt sie Datum und Zeit wieder
        Dann(Sub(f)
                 Forms.frmÜbernahme.chkFrequenz.Checked = True
                 Forms.frmÜbernahme.chkBetriebsart.Checked = True
                 Forms.frmÜbernahme.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuÜbername.PerformClick()
        With Haupt
            .txtErweiterung.Text = "P" : .txtEndZeit.Text = "14:35:00" : .txtName.Text = "Hans"
            .txtQTH.Text = "Berlin" : .cboBetriebsart.Text = "SSB" : .txtDok.Text = "D01"
            .txtLocator.Text = "JO62QM" : .txtRSTan.Text = "59" : .txtRSTab.Text = "57"
            .txtBemerkung.Text = "tnx" : .chkan.Checked = True : .chkab.Checked = True : .chkkeine.Checked = True
        End With
        Eintragen("DL1ABC")

        Assert.Equal("Hans", Haupt.LogViev(0)("Name"))
        Assert.Equal("14070", Haupt.cboFrequenz.Text)
        Assert.Equal("SSB", Haupt.cboBetriebsart.Text)
        For Each Feld As Control In {Haupt.txtRufzeichen, Haupt.txtErweiterung, Haupt.txtName, Haupt.txtQTH, Haupt.txtDok,
                                     Haupt.txtLocator, Haupt.txtRSTan, Haupt.txtRSTab, Haupt.txtBemerkung}
            Assert.Equal("", Feld.Text)
        Next
        For Each Feld As MaskedTextBox In {Haupt.txtDatum, Haupt.txtZeit, Haupt.txtEndZeit}
            Assert.False(IsDate(Feld.Text), Feld.Name)
        Next
        Assert.False(Haupt.chkan.Checked Or Haupt.chkab.Checked Or Haupt.chkkeine.Checked)
        Beenden()
    End Sub

    ''' <summary>
    ''' UTC-Differenz ist die der Normalzeit; Sommerzeit nimmt eine Stunde mehr ab, solange die Zone
    ''' des PCs sie hat. Berlin (+1) und Sydney (+10) haben sie zu entgegengesetzten Jahreszeiten.
    ''' </summary>
    <Fact>
    Public Sub UhrZeigtUtcMitUndOhneSommerzeit()
        Dim Zone As String = Environment.GetEnvironmentVariable("TZ")
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.mnuSommerzeit.PerformClick()
        Try
            For Each Ort As KeyValuePair(Of String, Integer) In {New KeyValuePair(Of String, Integer)("Europe/Berlin", 1),
                                                                New KeyValuePair(Of String, Integer)("Australia/Sydney", 10)}
                Environment.SetEnvironmentVariable("TZ", Ort.Key)
                TimeZoneInfo.ClearCachedData()
                Dann(Sub(f)
                         Forms.frmZohne.numZohne.Value = Ort.Value
                         Forms.frmZohne.cmdOK.PerformClick()
                     End Sub)
                Haupt.mnuUTC.PerformClick()
                ' Auf den nächsten Tick der Uhr warten.
                Haupt.txtEndZeit.Text = ""
                Dim Ende As DateTime = DateTime.UtcNow.AddSeconds(3)
                Do Until IsDate(Haupt.txtEndZeit.Text) OrElse DateTime.UtcNow > Ende
                    Application.DoEvents() : Threading.Thread.Sleep(20)
                Loop
                Dim Gezeigt As DateTime = CDate(Haupt.txtDatum.Text & " " & Haupt.txtEndZeit.Text)
                Assert.InRange((Gezeigt - DateTime.UtcNow).TotalSeconds, -3, 1)
            Next
        Finally
            Environment.SetEnvironmentVariable("TZ", Zone)
            TimeZoneInfo.ClearCachedData()
        End Try
        Beenden()
    End Sub

    <Fact>
    Public Sub EinsetzenNimmtDasNeuesteQsoUndAutoSucheFindetEs()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.txtName.Text = "Hans" : Haupt.txtQTH.Text = "Berlin" : Haupt.txtDok.Text = "D01" : Haupt.txtLocator.Text = "JO62QM"
        Eintragen("DL1ABC", "20.12.2026", "08:00:00")
        Haupt.txtName.Text = "Alt" : Haupt.txtQTH.Text = "Bonn"
        Eintragen("DL1ABC", "01.06.2025", "20:00:00")
        Eintragen("F5XYZ")
        Haupt.mnuEinsetzen.PerformClick()
        Haupt.mnuAutoSuche.PerformClick()
        ' Eine Suche nach F5XYZ filtert die Liste; Einsetzen sieht trotzdem das ganze Logbuch.
        Haupt.txtRufzeichen.Text = "F5XYZ"
        Werte.Sel = 1
        Taste(Haupt, Keys.F12)

        Haupt.txtRufzeichen.Text = "DL1ABC"
        Taste(Haupt.txtRufzeichen, Keys.Enter)
        Assert.Equal(2, Werte.QSOAnzahl)
        Assert.Equal({"Hans", "Berlin", "D01", "JO62QM"}, {Haupt.txtName.Text, Haupt.txtQTH.Text, Haupt.txtDok.Text, Haupt.txtLocator.Text})
        Assert.Equal(2, Haupt.LogViev.Count)
        Assert.DoesNotContain("noch nicht gearbeitet", Haupt.lblLand.Text)

        Haupt.txtRufzeichen.Text = "DL9NEU"
        Taste(Haupt.txtRufzeichen, Keys.Enter)
        Assert.Equal(0, Werte.QSOAnzahl)
        ' Nur die Auto-Suche: ein neues Rufzeichen wird gemeldet.
        Haupt.mnuEinsetzen.PerformClick()
        Taste(Haupt.txtRufzeichen, Keys.Enter)
        Assert.Equal("DL9NEU noch nicht gearbeitet !", Haupt.lblLand.Text)
        Beenden()
    End Sub

    <Fact>
    Public Sub EntfernungZumLocator()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.txtLocator.Text = "JO62QM"
        Haupt.cmdEntfernung.PerformClick()
        Assert.Equal(" Eigener Locator nicht eingegeben", Haupt.lblLand.Text)
        Dann(Sub(f)
                 Forms.frmLocator.txtLocator.Text = "jo31ab"
                 Forms.frmLocator.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuLocator.PerformClick()
        Haupt.cmdEntfernung.PerformClick()
        Assert.Equal("Entfernung = 530 Km", Haupt.lblLand.Text)
        ' Das eigene Feld klein geschrieben: kein Textgleich, also gerechnet, und beide gleich.
        Haupt.txtLocator.Text = "JO31AB"
        Haupt.cmdEntfernung.PerformClick()
        Assert.Equal("Entfernung = 0 Km", Haupt.lblLand.Text)
        ' Ein vierstelliger Locator steht für die Mitte seines Feldes.
        Haupt.txtLocator.Text = "JO62"
        Haupt.cmdEntfernung.PerformClick()
        Assert.Equal("Entfernung = 508 Km", Haupt.lblLand.Text)
        Haupt.txtLocator.Text = ""
        Haupt.cmdEntfernung.PerformClick()
        Assert.Equal(" keinen Locator ausgewählt", Haupt.lblLand.Text)
        Beenden()
    End Sub

    <Fact>
    Public Sub KarteZumLocator()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.txtLocator.Text = "JO31AB"
        Haupt.cmdQTHAnzeige.PerformClick()
        ' Der Kartendienst ist hier nicht erreichbar; die Adresse trägt die Mitte des Feldes.
        Assert.Equal("http://maps.google.de/maps?q=51.062,6.042", Werte.Webadresse)
        Assert.True(Forms.frmStandort.Visible)
        Forms.frmStandort.Close()
        Beenden()
    End Sub
End Class
