Imports System.Linq

''' <summary>
''' Das Land eines Rufzeichens aus Kenner.dat (längster Präfix), die Meldung "Neues DXCC" und die
''' DXCC-Statistik (Statistik -> DXCC).
''' </summary>
Public Class DXCCTests
    <Fact>
    Public Sub LandBeimTippenUndNeuesDXCC()
        Dim Haupt As frmHaupt = Anmelden()
        ' Drei, zwei und ein Zeichen Präfix: EA8 (Kanaren) vor EA (Spanien), DL, F.
        Haupt.txtRufzeichen.Text = "DL1ABC"
        Assert.Equal("Deutschland", Haupt.lblLand.Text)
        Haupt.txtRufzeichen.Text = "F5XYZ"
        Assert.Equal("Frankreich", Haupt.lblLand.Text)
        Haupt.txtRufzeichen.Text = "EA8AB"
        Assert.Equal("Kanarische Inseln", Haupt.lblLand.Text)
        ' Unter drei Zeichen bleibt das Feld; ein unbekannter Präfix gibt kein Land.
        Haupt.txtRufzeichen.Text = "DL"
        Assert.Equal("Kanarische Inseln", Haupt.lblLand.Text)
        Haupt.txtRufzeichen.Text = "QA1XX"
        Assert.Equal("", Haupt.lblLand.Text)

        ' Statistik -> Einstellungen -> "Neuen DXCC anzeigen": nur ein noch nicht gearbeitetes Land.
        Haupt.mnuDXCCAn.PerformClick()
        Eintragen("DL1ABC")
        Haupt.txtRufzeichen.Text = "DK2XY"
        Assert.Equal("Deutschland", Haupt.lblLand.Text)
        Haupt.txtRufzeichen.Text = "F5XYZ"
        Assert.Equal(" Neues DXCC   Frankreich", Haupt.lblLand.Text)
        Beenden()
    End Sub

    <Fact>
    Public Sub StatistikGearbeitetBestaetigtUndAktualisiert()
        Dim Haupt As frmHaupt = Anmelden()
        Eintragen("DL1ABC")
        Haupt.chkan.Checked = True
        Eintragen("DK2XY")
        Haupt.chkan.Checked = True
        Eintragen("F5XYZ")
        ' Ein Rufzeichen mit nur zwei Zeichen zählt mit seinem Präfix.
        Eintragen("F5", Zeit:="14:31:00")
        ' Die Statistik gilt dem ganzen Logbuch, auch wenn die Liste nach DK2XY gesucht ist.
        Haupt.txtRufzeichen.Text = "DK2XY"
        Werte.Sel = 1
        Taste(Haupt, Keys.F12)
        Assert.Equal(1, Haupt.LogViev.Count)
        Dim Gearbeitet As String = "", Bestaetigt As String = "", Neu As String = ""
        Dim Liste As String = ""
        Dann(Sub(f)
                 Dim D As frmDXCC = CType(f, frmDXCC)
                 D.cmdGearbeitet.PerformClick()
                 Gearbeitet = D.Label1.Text
                 Liste = String.Join(",", D.ListBox1.Items.Cast(Of String))
                 D.cmdBestätigt.PerformClick()
                 Bestaetigt = D.Label1.Text
                 ' Aktualisieren baut die Statistik neu aus dem Log.
                 Werte.DXCCDAT = "Spanien;"
                 D.cmdAktu.PerformClick()
                 D.cmdGearbeitet.PerformClick()
                 Neu = D.Label1.Text & " " & String.Join(",", D.ListBox1.Items.Cast(Of String))
                 D.cmdOK.PerformClick()
             End Sub)
        Haupt.mnuDXCC.PerformClick()

        Assert.Equal("2  gearbeitet", Gearbeitet)
        Assert.Equal("Deutschland,Frankreich", Liste)
        Assert.Equal("2  bestätigt", Bestaetigt)
        Assert.Equal("2  gearbeitet Deutschland,Frankreich", Neu)
        Beenden()
    End Sub

    <Fact>
    Public Sub DOKMeldungUndStatistik()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.mnuDOKAn.PerformClick()
        Haupt.txtDok.Text = "D01"
        Taste(Haupt.txtDok, Keys.Enter)
        Assert.Equal(" Neuer DOK", Haupt.lblLand.Text)
        Haupt.txtDok.Text = "D01"
        Eintragen("DL1ABC")
        Haupt.lblLand.Text = ""
        Haupt.txtDok.Text = "D01"
        Taste(Haupt.txtDok, Keys.Enter)
        Assert.Equal("", Haupt.lblLand.Text)
        Haupt.txtDok.Text = "D02"
        Haupt.chkan.Checked = True
        Eintragen("DK2XY")
        ' Bestätigt und neu aufgebaut wird aus dem ganzen Logbuch, auch wenn die Liste gesucht ist.
        Haupt.txtRufzeichen.Text = "DK2XY"
        Werte.Sel = 1
        Taste(Haupt, Keys.F12)

        Dim Gearbeitet As String = "", Bestaetigt As String = ""
        Dann(Sub(f)
                 Forms.frmDOK.cmdBestätigt.PerformClick()
                 Bestaetigt = Forms.frmDOK.Label1.Text & " " & String.Join(",", Forms.frmDOK.ListBox1.Items.Cast(Of String))
                 Werte.DOKDAT = ""
                 Forms.frmDOK.cmdAktu.PerformClick()
                 Forms.frmDOK.cmdGearbeitet.PerformClick()
                 Gearbeitet = Forms.frmDOK.Label1.Text & " " & String.Join(",", Forms.frmDOK.ListBox1.Items.Cast(Of String))
                 f.Close()
             End Sub)
        Haupt.mnuDOK.PerformClick()
        Assert.Equal("1  bestätigt D02", Bestaetigt)
        Assert.Equal("2  gearbeitet D01,D02", Gearbeitet)
        Beenden()
    End Sub
End Class
