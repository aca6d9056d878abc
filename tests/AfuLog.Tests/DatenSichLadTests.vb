''' <summary>
''' Was zwischen zwei Starts bleibt: Einstellungen, Spaltenbreiten, DXCC-Liste und Kartenlayout
''' (DatenSich_Lad, Aufgaben).
''' </summary>
Public Class DatenSichLadTests
    ''' <summary>
    ''' Ein späterer Start wie frmStart ihn macht (Begin.dat vorhanden): die Werte kommen nur aus den Dateien.
    ''' </summary>
    Private Function Neustart() As frmHaupt
        Werte.Einstellung = Nothing
        Werte.DXCCDAT = ""
        Werte.KartenDat = Nothing
        Werte.Start = False
        Forms.frmHaupt.Show()
        Application.DoEvents()
        Return Forms.frmHaupt
    End Function

    <Fact>
    Public Sub EinstellungenUndGitterBleibenNachNeustart()
        Dim Haupt As frmHaupt = Anmelden()
        ' Erster Start ohne Einstellung.dat: Entwurfshöhe, Liste sichtbar, Standardbreiten.
        Using Entwurf As New frmHaupt
            Assert.Equal(Entwurf.Height, Haupt.Height)
        End Using
        Assert.Equal("Liste ausblenden", Haupt.mnuListe.Text)
        Assert.Equal(55, Haupt.DaGrListe.Columns("Name").Width)

        Haupt.Height = 600
        Haupt.mnuListe.PerformClick()
        Dann(Sub(f)
                 Forms.frmLocator.txtLocator.Text = "JO62QM"
                 Forms.frmLocator.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuLocator.PerformClick()
        Dann(Sub(f)
                 Forms.frmZohne.numZohne.Value = 2
                 Forms.frmZohne.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuUTC.PerformClick()
        Dann(Sub(f)
                 Forms.frmÜbernahme.chkBetriebsart.Checked = True
                 Forms.frmÜbernahme.chkFrequenz.Checked = True
                 Forms.frmÜbernahme.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuÜbername.PerformClick()
        Haupt.DaGrListe.Columns("Name").Width = 95
        ' Ein QSO danach lädt die Liste neu; die Breiten bleiben.
        Eintragen("DL1ABC")
        Dim Breite As Integer = Haupt.Width
        Beenden()

        Haupt = Neustart()
        Assert.Equal("Logbuch für DL1TST mit 1 QSO's", Haupt.Text)
        Assert.Equal(Breite, Haupt.Width)
        Assert.Equal(276, Haupt.Height)
        Assert.Equal("Liste einblenden", Haupt.mnuListe.Text)
        Haupt.mnuListe.PerformClick()
        Assert.Equal(600, Haupt.Height)
        Assert.Equal("JO62QM", Werte.Einstellung.Locator)
        Assert.Equal(2, Werte.Einstellung.Zohne)
        Assert.True(Werte.Einstellung.üBetriebsart And Werte.Einstellung.üFrequenz And Not Werte.Einstellung.üDatum)
        Assert.Equal(95, Haupt.DaGrListe.Columns("Name").Width)

        ' Kontextmenü "Gitter Rücksetzen".
        Haupt.mnuRücksetzen.PerformClick()
        Assert.Equal(55, Haupt.DaGrListe.Columns("Name").Width)
        Beenden()
    End Sub

    <Fact>
    Public Sub DXCCListeUndKartenlayoutBleiben()
        Dim Haupt As frmHaupt = Anmelden()
        Eintragen("F5XYZ")
        Dim Liste As String = Werte.DXCCDAT
        Assert.NotEqual("", Liste)

        ' Schrift und Farbe wählen (wie die Handler), als DL1TST.kar speichern, ändern, wieder laden.
        Dim Karte As frmKartendaten = Forms.frmKartendaten
        Karte.Show()
        Dim Schrift As New Font("DejaVu Serif", 14, FontStyle.Bold Or FontStyle.Italic)
        Werte.KartenDat.RfzFond = Schrift
        Werte.KartenDat.RfzColor = Color.Red
        Karte.cmdRfzColor.BackColor = Color.Red
        Dim Layout As String = IO.Path.Combine(Werte.Ort, "DL1TST.kar")
        ' Abbrechen im Dateidialog speichert nichts.
        Antworten(DialogResult.Cancel)
        Karte.cmdSpeichern.PerformClick()
        Assert.False(IO.File.Exists(Layout))
        Datei(Karte.SaveFileDialog1, Layout)
        Karte.cmdSpeichern.PerformClick()
        Werte.KartenDat.RfzFond = New Font("DejaVu Sans", 9)
        Werte.KartenDat.RfzColor = Color.Blue
        Karte.cmdRfzColor.BackColor = Color.Blue
        Datei(Karte.OpenFileDialog1, Layout)
        Antworten(DialogResult.Yes)
        Karte.mdLaden.PerformClick()
        Assert.Equal(Aufgaben.ZuString(Schrift), Karte.txtRfzFont.Text)
        Assert.Equal(Color.Red.ToArgb, Karte.cmdRfzColor.BackColor.ToArgb)

        ' Ein zweizeiliger Text1 bleibt in Karten.dat eine Zeile, Text2 bleibt Text2.
        Karte.txtText1.Text = "Vy 73" & vbCrLf & "es gl"
        Karte.txtText2.Text = "tnx"
        Karte.cmdOK.PerformClick()
        Beenden()

        Neustart()
        Assert.Equal(Liste, Werte.DXCCDAT)
        Assert.Equal(Aufgaben.ZuString(Schrift), Aufgaben.ZuString(Werte.KartenDat.RfzFond))
        Assert.Equal(Color.Red.ToArgb, Werte.KartenDat.RfzColor.ToArgb)
        Assert.Equal("Vy 73" & vbCrLf & "es gl", Werte.KartenDat.Txt1Txt)
        Assert.Equal("tnx", Werte.KartenDat.Txt2Txt)

        ' Ein anderes Rufzeichen ohne Dateien beginnt mit leerer Statistik.
        Werte.Einstellung.Rufzeichen = "DL2XX"
        DatenSich_Lad.DXCCLaden()
        Assert.Equal("", Werte.DXCCDAT)
        Beenden()
    End Sub
End Class
