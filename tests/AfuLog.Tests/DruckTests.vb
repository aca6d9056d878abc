Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Drucken: QSL-Aufkleber (3 × 7 je Bogen), das ganze Logbuch und die Fehlerliste. Statt auf den
''' Drucker gehen die Seiten in Bilder (Bogen).
''' </summary>
Public Class DruckTests
    ''' <summary>Jede Seite wird ein Bild der Seite, ein Bildpunkt je Punkt (1/72 Zoll) wie beim PDF-Drucker.</summary>
    Private Class Bogen
        Inherits PrintController
        Public Seiten As New List(Of Bitmap)
        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Seiten.Add(New Bitmap(CInt(e.PageBounds.Width * 0.72), CInt(e.PageBounds.Height * 0.72)))
            Seiten(Seiten.Count - 1).SetResolution(72, 72)
            Dim g As Graphics = Graphics.FromImage(Seiten(Seiten.Count - 1))
            g.Clear(Color.White)
            Return g
        End Function
    End Class

    ''' <summary>Die Nummern (1 bis 21, zeilenweise) der Aufkleber auf der Seite, die bedruckt sind.</summary>
    Private Function Belegt(ByVal Seite As Bitmap) As List(Of Integer)
        Dim Plätze As New List(Of Integer)
        Dim b As Integer = Seite.Width \ 3, h As Integer = Seite.Height \ 7
        For Platz = 0 To 20
            For x = (Platz Mod 3) * b To (Platz Mod 3) * b + b - 1
                For y = (Platz \ 3) * h To (Platz \ 3) * h + h - 1
                    If Seite.GetPixel(x, y).R < 128 Then Plätze.Add(Platz + 1) : GoTo Weiter
                Next
            Next
Weiter:
        Next
        Return Plätze
    End Function

    <Fact>
    Public Sub AufkleberAbStartplatzBogenweiseUndAlsGesendetMarkiert()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Drucker As New Bogen
        Haupt.AufkleberDruck.PrintController = Drucker
        For i = 1 To 5 : Eintragen("DL" & i & "AB", Zeit:="14:" & i.ToString("00") & ":00") : Next
        ' 5 QSOs ab Aufkleber 4: eine Seite mit den Plätzen 4 bis 8.
        Haupt.mnuAufkAlle.PerformClick()
        Dann(Sub(f)
                 Forms.frmAufkleber.Button4.PerformClick()
                 Forms.frmAufkleber.cmdOK.PerformClick()
             End Sub)
        Antworten(DialogResult.Yes)
        Klick(Haupt, 0) : Klick(Haupt, 4)
        Assert.Equal(1, Drucker.Seiten.Count)
        Assert.Equal({4, 5, 6, 7, 8}, Belegt(Drucker.Seiten(0)))
        For Each Satz As DataRowView In Haupt.LogViev : Assert.Equal(True, Satz("QSLab")) : Next

        ' 25 neue QSOs ab Aufkleber 1 (die 5 gesendeten fallen weg): zwei Bögen, kein leerer dritter.
        For i = 6 To 30 : Eintragen("DL" & i & "AB", Zeit:="14:" & i.ToString("00") & ":00") : Next
        Drucker.Seiten.Clear()
        Haupt.mnuAufkAlle.PerformClick()
        Dann(Sub(f) Forms.frmAufkleber.cmdOK.PerformClick())
        Antworten(DialogResult.Yes, DialogResult.OK)
        Klick(Haupt, 0) : Klick(Haupt, 29)
        Assert.Equal(2, Drucker.Seiten.Count)
        Assert.Equal(21, Belegt(Drucker.Seiten(0)).Count)
        Assert.Equal({1, 2, 3, 4}, Belegt(Drucker.Seiten(1)))
        Beenden()
    End Sub

    ''' <summary>Liest im Druckdialog den gesammelten Text und bricht ab.</summary>
    Private Function Logdruck(ByVal Menü As ToolStripMenuItem, ByVal ParamArray Klicks() As Integer) As String()
        Dim Text As String = Nothing
        Dann(Sub(f)
                 Text = Forms.frmLogDruck.txtLogDruck.Text
                 f.DialogResult = DialogResult.Cancel
             End Sub)
        If Menü IsNot Nothing Then Menü.PerformClick()
        For Each Zeile In Klicks : Klick(Forms.frmHaupt, Zeile) : Next
        If Text Is Nothing Then Return Nothing
        Return Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub LogbuchJedesQsoEinmalMitSeinenQslMarken()
        Dim Haupt As frmHaupt = Anmelden()
        Eintragen("DL1AB", Zeit:="14:01:00")
        Haupt.chkab.Checked = True
        Eintragen("DL2AB", Zeit:="14:02:00")
        ' Ausgewählt: nur die angeklickte Zeile.
        Assert.Single(Logdruck(Haupt.mnuLogAus, 1, 1))
        ' Gesamt: neueste zuerst; QSLab ist nur beim zweiten QSO gesetzt.
        Dim Zeilen() As String = Logdruck(Haupt.mnuLogGes)
        Assert.Equal(2, Zeilen.Length)
        Assert.StartsWith("1     DL2AB ", Zeilen(0))
        Assert.EndsWith("  X  " & Space(13), Zeilen(0))
        Assert.StartsWith("2     DL1AB ", Zeilen(1))
        Assert.EndsWith(Space(18), Zeilen(1))
        ' Danach wählt und druckt ein Klick in die Liste nichts.
        Assert.Null(Logdruck(Nothing, 0))
        Assert.NotEqual("Enddatensatz anklicken", Haupt.lblLand.Text)
        Beenden()
    End Sub

    ''' <summary>
    ''' Druckt wirklich auf den Standarddrucker, den PDF-Drucker von CUPS (README), und gibt die Seiten
    ''' als Bilder (pdftoppm, ein Bildpunkt je Punkt). Keine Seite ist gedreht: Mono hielt Landscape
    ''' nur für die erste Seite, die weiteren kamen hochkant und rechts abgeschnitten.
    ''' </summary>
    Private Function PdfDruck(ByVal Drucken As Action) As List(Of Bitmap)
        Dim Ordner As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        IO.Directory.CreateDirectory(Ordner)
        Dim Vorher As String() = IO.Directory.GetFiles(Ordner)
        Antworten(DialogResult.OK)
        Drucken()
        Dim Pdf As String = Nothing
        For i = 1 To 600
            Pdf = IO.Directory.GetFiles(Ordner, "*.pdf").Except(Vorher).FirstOrDefault()
            If Pdf IsNot Nothing AndAlso IO.File.ReadAllText(Pdf).TrimEnd().EndsWith("%%EOF") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.DoesNotContain("/Rotate 90", IO.File.ReadAllText(Pdf))
        Dim Bilder As String = IO.Path.Combine(Werte.Ort, "Seite")
        Process.Start("pdftoppm", "-r 72 -png """ & Pdf & """ """ & Bilder & """").WaitForExit()
        IO.File.Delete(Pdf)
        Return IO.Directory.GetFiles(Werte.Ort, "Seite*.png").OrderBy(Function(f) f).Select(Function(f) New Bitmap(f)).ToList()
    End Function

    ''' <summary>Die Höhen der Zeilen (Bänder mit Tinte) einer Seite, von oben nach unten.</summary>
    Private Function Zeilenhöhen(ByVal Seite As Bitmap) As List(Of Integer)
        Dim Höhen As New List(Of Integer)
        Dim Oben As Integer = -1
        For y = 0 To Seite.Height - 1
            Dim Tinte As Boolean = False
            For x = 0 To Seite.Width - 1
                If Seite.GetPixel(x, y).R < 128 Then Tinte = True : Exit For
            Next
            If Tinte AndAlso Oben < 0 Then Oben = y
            If Not Tinte AndAlso Oben >= 0 Then Höhen.Add(y - Oben) : Oben = -1
        Next
        Return Höhen
    End Function

    <Fact>
    Public Sub FehlerlisteQuerMitGanzenZeilen()
        NeuerOrdner()
        Dim Text As New Text.StringBuilder
        For i = 1 To 90 : Text.AppendLine("<CALL:6>DL" & i & "ERR<FREQ:5>7.011<MODE:2>CW<EOR>") : Next
        IO.File.WriteAllText(IO.Path.Combine(Werte.Ort, "Fehler.log"), Text.ToString())
        Dim Liste As frmfehlerliste = Forms.frmfehlerliste
        Liste.Show()
        Dim Seiten As List(Of Bitmap) = PdfDruck(Sub() Liste.mnuDrucken.PerformClick())
        Assert.True(Seiten.Count > 1)
        ' Jede Zeile steht ganz auf einer Seite: keine ist unten halb abgeschnitten.
        Dim Höhen As List(Of Integer) = Seiten.SelectMany(Function(s) Zeilenhöhen(s)).ToList()
        Assert.Equal(90 + Seiten.Count, Höhen.Count)
        Assert.All(Höhen, Sub(h) Assert.True(h * 10 > Höhen.Max() * 8, String.Join(" ", Höhen)))
        Liste.Close()
    End Sub

    <Fact>
    Public Sub LogbuchQuerMitGanzenZeilen()
        Dim Haupt As frmHaupt = Anmelden()
        ' Jedes QSO bricht um (Monos Druckschrift ist größer), beide Teile mit einer Unterlänge (Q).
        For i = 1 To 30
            Haupt.txtLocator.Text = "JO62QM"
            Eintragen("DQ" & i & "AB", Zeit:="14:" & i.ToString("00") & ":00", Frequenz:="7011")
        Next
        Dim Seiten As List(Of Bitmap) = PdfDruck(Sub() Haupt.mnuLogGes.PerformClick())
        Assert.Equal(2, Seiten.Count)
        ' Zwischen Kopf (zwei Zeilen) und Seitenzahl sind alle Zeilen gleich hoch: keine ist halb.
        Dim Höhen As List(Of Integer) = Seiten.SelectMany(Function(s) Zeilenhöhen(s).Skip(2).Reverse().Skip(1)).ToList()
        Assert.All(Höhen, Sub(h) Assert.Equal(Höhen.Max(), h))
        Beenden()
    End Sub

    <Fact>
    Public Sub KarteJeQsoNachLayoutUndGesendet()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Drucker As New Bogen
        Haupt.Kartendruck.PrintController = Drucker
        Haupt.txtErweiterung.Text = "P"
        Eintragen("DL1AB")
        Eintragen("DL2AB", Zeit:="14:31:00")
        Haupt.mnuKarteAlle.PerformClick()
        Klick(Haupt, 0) : Klick(Haupt, 1)
        Assert.Equal(2, Drucker.Seiten.Count)
        For Each Satz As DataRowView In Haupt.LogViev : Assert.Equal(True, Satz("QSLab")) : Next
        ' Das Rufzeichen steht, wo das Layout es will: X und 200 - Y in Millimetern.
        Dim x As Integer = CInt(Werte.KartenDat.RfzX * 72 / 25.4), y As Integer = CInt((200 - Werte.KartenDat.RfzY) * 72 / 25.4)
        Dim Dunkel As Integer = 0
        For i = x To x + 30
            For j = y To y + 15
                If Drucker.Seiten(0).GetPixel(i, j).R < 128 Then Dunkel += 1
            Next
        Next
        Assert.True(Dunkel > 10)
        Assert.Equal(Color.White.ToArgb, Drucker.Seiten(0).GetPixel(x - 20, y - 20).ToArgb)
        ' Die zweite Karte trägt die Erweiterung, DL1AB/P reicht weiter nach rechts als DL2AB.
        Dim Rechts = Function(Seite As Bitmap) Enumerable.Range(x, Seite.Width - x).Last(Function(i) Enumerable.Range(y, 15).Any(Function(j) Seite.GetPixel(i, j).R < 128))
        Assert.True(Rechts(Drucker.Seiten(1)) > Rechts(Drucker.Seiten(0)) + 10)
        Beenden()
    End Sub

    <Fact>
    Public Sub GesendetZuruecksetzen()
        Dim Haupt As frmHaupt = Anmelden()
        Haupt.chkab.Checked = True
        Eintragen("DL1AB")
        Haupt.chkab.Checked = True
        Eintragen("DL2AB", Zeit:="14:31:00")
        Haupt.chkab.Checked = True
        Eintragen("DL3AB", Zeit:="14:32:00")
        ' Drucken -> Rücksetzen: die angeklickten Zeilen 2 bis 1 (neueste zuerst) verlieren die Marke;
        ' die Frage nennt ihre Zahl.
        Haupt.mnuDruckRück.PerformClick()
        Dim Frage As String = ""
        Dann(Sub(f)
                 Frage = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                 f.DialogResult = DialogResult.OK
             End Sub)
        Klick(Haupt, 1) : Klick(Haupt, 0)
        Assert.StartsWith("sollen die 2 ausgewählten", Frage)
        Assert.Equal({False, False, True}, Haupt.LogViev.Cast(Of DataRowView).Select(Function(r) CBool(r("QSLab"))).ToArray())
        ' Ein späterer Klick in die Liste setzt nichts mehr zurück.
        Antworten(DialogResult.OK)
        Klick(Haupt, 2)
        Assert.Equal(True, Haupt.LogViev(2)("QSLab"))
        Beenden()
    End Sub
End Class
