' Prints QSL labels and the log from the grid rows between Startwert and Endwert, and records
' which entries have been printed. AufkleberDrucken collects the rows not yet answered into
' Werte.Aufkleberwerte and calls AufkleberDruck once per sheet; the PrintPage handler fills 21
' places per sheet and moves the shared cursor Werte.AufklStart forward. LogDrucken builds one
' fixed-width text line per record in frmLogDruck.txtLogDruck, then prints that text through doc.
' Druck pages that text using the shared fields zuDrucken, nummer, von and bis. The menu handlers
' only set the selection codes and the prompt in lblLand, or open dialogs.
Imports System.Drawing.Printing

Partial Public Class frmHaupt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Labels are printed only for rows where neither cell 16 nor cell 17 is set; afterwards each
    ''' of those rows is marked as printed through DBDrucken.
    ''' </summary>
    Public Sub AufkleberDrucken()
        Dim Abzug As Integer
        Dim strunden As Integer
        Dim lk As Integer
        Dim rk As Integer
        ' Swapping the bounds lets the range be selected in either direction while the loop still
        ' counts upward.
        If Endwert < Startwert Then
            lk = Startwert
            rk = Endwert
            Startwert = rk
            Endwert = lk
        End If
        Dim zaehler As Integer = 0
        ' Entry 0 always exists, so the Halt marking and the first sheet's indexing stay in bounds
        ' even when no row qualifies.
        ReDim Werte.Aufkleberwerte(0)
        For i = Startwert To Endwert
            If Me.DaGrListe.Rows(i).Cells(16).Value = True Then 'eine QSL Anforderung ist schon erledigt
            ElseIf Me.DaGrListe.Rows(i).Cells(17).Value = True Then 'auch hier
            Else
                ' The array grows by one entry per qualifying row, so zaehler ends equal to the
                ' number of entries collected.
                ReDim Preserve Werte.Aufkleberwerte(zaehler)

                Dim Rufzeichen As String = Me.DaGrListe.Rows(i).Cells(1).Value
                Dim Erweiterung As String = Me.DaGrListe.Rows(i).Cells(2).Value
                ' A nonempty extension is joined with a slash, e.g. "DL1ABC" and "P" give
                ' "DL1ABC/P".
                If Erweiterung <> "" Then
                    Werte.Aufkleberwerte(zaehler).Rufzeichen = Rufzeichen & "/" & Erweiterung
                Else
                    Werte.Aufkleberwerte(zaehler).Rufzeichen = Rufzeichen
                End If
                Werte.Aufkleberwerte(zaehler).Datum = Me.DaGrListe.Rows(i).Cells(3).Value
                Werte.Aufkleberwerte(zaehler).Zeit = Me.DaGrListe.Rows(i).Cells(4).Value
                Werte.Aufkleberwerte(zaehler).Frequenz = Me.DaGrListe.Rows(i).Cells(8).Value
                Werte.Aufkleberwerte(zaehler).Mode = Me.DaGrListe.Rows(i).Cells(9).Value
                Werte.Aufkleberwerte(zaehler).RST = Me.DaGrListe.Rows(i).Cells(13).Value
                ' SatzNR from cell 0 is kept so that the same records can be marked as printed
                ' after the print run.
                Werte.Aufkleberwerte(zaehler).SatzNR = Me.DaGrListe.Rows(i).Cells(0).Value
                zaehler += 1
            End If
        Next
        ' Halt marks the last collected entry, where the label printing stops.
        Werte.Aufkleberwerte(UBound(Werte.Aufkleberwerte)).Halt = True
        ' Only the collected entries count; with none, the empty entry 0 is neither printed nor marked.
        Dim GesAnz As Integer = zaehler
        Dim Fenster As MsgBoxResult
        Fenster = MsgBox(CStr(GesAnz) & "  Aufkleber ausgewählt  Druck starten ?", MsgBoxStyle.YesNo)
        If Fenster = MsgBoxResult.No Or GesAnz = 0 Then Exit Sub
        ' Abzug is the number of free places on the first, partly used sheet. Example: AufklAnz 5
        ' leaves 16 places; 40 labels give strunden 24, and CInt(24 / 21 + 1) = 2 more sheets.
        Abzug = 21 - Werte.AufklAnz
        strunden = zaehler - Abzug
        If strunden > 0 Then
            If strunden > 21 Then
                strunden = CInt(strunden / 21 + 1)
            Else
                strunden = 1
            End If

            ' Cancel stops the run here, before anything is printed or marked.
            Fenster = MsgBox("Sie müssen mindestens weitere " & strunden & " Bögen in den Drucker einlegen!", MsgBoxStyle.OkCancel, "ACHTUNG")
            If Fenster = MsgBoxResult.Cancel Then Exit Sub
        End If
        ' The first sheet is printed before AufklAnz is reset, so only that sheet starts after the
        ' used labels; later sheets start at label one. Every run starts with the first entry.
        Werte.AufklStart = 1
        ' Each Print call produces one sheet, because the PrintPage handler never sets
        ' HasMorePages.
        AufkleberDruck.Print()
        Werte.AufklAnz = 0
        ' The loop stops early once AufklStart has passed the last collected entry, so no blank
        ' sheets are fed.
        For i = 1 To strunden
            AufkleberDruck.Print()
            If Werte.AufklStart > GesAnz Then Exit For

        Next
        ' Every collected entry is marked with DruckEintrag = True, record by record, through
        ' DBDrucken.
        For i = 0 To GesAnz - 1
            Werte.SatzNR = Werte.Aufkleberwerte(i).SatzNR
            Werte.DruckEintrag = True
            DBDrucken()
        Next
        Anzeigen()
        Aktualisieren()

    End Sub

    ''' <summary>
    ''' Prints one label sheet (A4, 3 across and 7 down, row by row). The first Werte.AufklAnz
    ''' places stay free; the labels start at entry number Werte.AufklStart (1 = first) and end
    ''' at the sheet's end or at the entry marked Halt. AufklStart is left at the next entry.
    ''' </summary>
    Private Sub AufkleberDruck_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles AufkleberDruck.PrintPage
        ' Points, as Mono places printed text in points whatever the unit; PageBounds is in 1/100 inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        ' The page size in hundredths of an inch times 0.72 gives points. For A4 (827 × 1169) each
        ' place is about 198.5 pt wide and 120.2 pt high.
        Dim Breite As Single = e.PageBounds.Width * 0.72 / 3
        Dim Höhe As Single = e.PageBounds.Height * 0.72 / 7
        Dim Schrift As New Font("Arial", 10)
        ' Places are numbered 0–20 row by row: Platz Mod 3 gives the column and Platz \ 3 the row,
        ' so place 7 is column 1, row 2.
        For Platz = Werte.AufklAnz To 20
            ' AufklStart counts from 1, so it is reduced by one to index the array.
            With Werte.Aufkleberwerte(Werte.AufklStart - 1)
                Dim Aufkleber As String = .Rufzeichen & vbCrLf & .Datum.ToString("d") & "  " & .Zeit.ToString("t") & " UTC" & vbCrLf & _
                    .Frequenz & " kHz  " & .Mode & vbCrLf & "RST " & .RST
                ' A 14-point inset on each side keeps the text off the label edges, so the box is
                ' 28 points smaller in width and in height.
                e.Graphics.DrawString(Aufkleber, Schrift, Brushes.Black, New RectangleF((Platz Mod 3) * Breite + 14, (Platz \ 3) * Höhe + 14, Breite - 28, Höhe - 28))
                Werte.AufklStart += 1
                ' Halt ends the sheet right after the last collected entry has been drawn. Free
                ' places after it are left blank.
                If .Halt Then Exit For
            End With
        Next
    End Sub

    ''' <summary>
    ''' Clears the printed mark on every row in the range, with no check of the QSL cells, by
    ''' calling DBDrucken with DruckEintrag = False for each row's SatzNR.
    ''' </summary>
    Public Sub DruckRücksetzen()
        Dim lk As Integer
        Dim rk As Integer
        If Endwert < Startwert Then
            lk = Startwert
            rk = Endwert
            Startwert = rk
            Endwert = lk
        End If
        For i = Startwert To Endwert
            Werte.DruckEintrag = False
            Werte.SatzNR = Me.DaGrListe.Rows(i).Cells(0).Value
            DBDrucken()
        Next
        Anzeigen()
        Aktualisieren()
    End Sub

    ''' <summary>
    ''' Only sets Druckauswahl, the code in DruckAuswa and the prompt; the code in DruckAuswa (2
    ''' here) tells the selection clicks which action to run.
    ''' </summary>
    Private Sub mnuAufkAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAufkAlle.Click
        Werte.Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 2
    End Sub

    Private Sub mnuAufkQSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAufkQSL.Click
        ' The search text narrows the list to entries with QSLan set before the same selection
        ' setup as in mnuAufkAlle.
        Suchwert = "QSLan = True "
        Suchen()
        Werte.Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 2
    End Sub

    Private Sub ContextListe_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextListe.Opening

    End Sub

    Private Sub mnuLogGes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogGes.Click

        ' The whole list is printed with DruckAuswa at 1, and DruckAuswa is reset to 0 once
        ' LogDrucken returns.
        DruckAuswa = 1
        Startwert = 0
        Endwert = DaGrListe.Rows.Count - 1
        LogDrucken()
        DruckAuswa = 0
    End Sub

    Public Sub LogDrucken()
        Dim Z As Integer
        If Endwert < Startwert Then
            Dim lk As Integer = Startwert
            Dim rk As Integer = Endwert
            Startwert = rk
            Endwert = lk
        End If

        Dim Laenge As Integer
        Dim Zahl As String
        Dim tchar As Char
        Dim qslab As String
        Dim qslan As String
        Dim keineqsl As String
        Dim druckstring As String
        For IndexC = Startwert To Endwert
            'Satz Lesen
            Werte.RowWert = IndexC
            ' DBWLaden fills DBWerte from the row given in Werte.RowWert.
            DBWLaden()
            tchar = Convert.ToChar(" ")
            ' Z numbers the printed lines from 1, independent of the row index; the number is
            ' padded to 6 characters.
            Z += 1
            Zahl = Z.ToString
            Laenge = Zahl.Length
            If Laenge < 6 Then Zahl = Zahl.PadRight(6, tchar)
            ' The DBWerte fields are changed in place. Each one is padded or cut to a fixed width,
            ' so the columns line up under Kopf: e.g. an 8-character callsign gets 8 spaces, and a
            ' 20-character one is cut to 16.
            If DBWerte.Erweiterung <> "" Then DBWerte.Rufzeichen = DBWerte.Rufzeichen & "/" & DBWerte.Erweiterung
            Laenge = DBWerte.Rufzeichen.Length
            If Laenge < 16 Then DBWerte.Rufzeichen = DBWerte.Rufzeichen.PadRight(16, tchar)
            If Laenge > 16 Then DBWerte.Rufzeichen = DBWerte.Rufzeichen.Substring(0, 16)
            Laenge = DBWerte.Name.Length
            If Laenge < 16 Then DBWerte.Name = DBWerte.Name.PadRight(16, tchar)
            If Laenge > 16 Then DBWerte.Name = DBWerte.Name.Substring(0, 16)
            Laenge = DBWerte.QTH.Length
            If Laenge < 21 Then DBWerte.QTH = DBWerte.QTH.PadRight(21, tchar)
            If Laenge > 21 Then DBWerte.QTH = DBWerte.QTH.Substring(0, 21)
            Laenge = DBWerte.Frequenz.Length
            If Laenge < 8 Then DBWerte.Frequenz = DBWerte.Frequenz.PadRight(8, tchar)
            If Laenge > 8 Then DBWerte.Frequenz = DBWerte.Frequenz.Substring(0, 8)
            Laenge = DBWerte.Mode.Length
            If Laenge < 8 Then DBWerte.Mode = DBWerte.Mode.PadRight(8, tchar)
            If Laenge > 8 Then DBWerte.Mode = DBWerte.Mode.Substring(0, 8)
            Laenge = DBWerte.DOK.Length
            If Laenge < 11 Then DBWerte.DOK = DBWerte.DOK.PadRight(11, tchar)
            If Laenge > 11 Then DBWerte.DOK = DBWerte.DOK.Substring(0, 11)
            Laenge = DBWerte.Locator.Length
            If Laenge < 7 Then DBWerte.Locator = DBWerte.Locator.PadRight(7, tchar)
            If Laenge > 7 Then DBWerte.Locator = DBWerte.Locator.Substring(0, 7)
            Laenge = DBWerte.RSTab.Length
            If Laenge < 7 Then DBWerte.RSTab = DBWerte.RSTab.PadRight(7, tchar)
            If Laenge > 7 Then DBWerte.RSTab = DBWerte.RSTab.Substring(0, 7)
            Laenge = DBWerte.RSTan.Length
            If Laenge < 7 Then DBWerte.RSTan = DBWerte.RSTan.PadRight(7, tchar)
            If Laenge > 7 Then DBWerte.RSTan = DBWerte.RSTan.Substring(0, 7)
            ' The three QSL columns are 5, 5 and 8 characters wide and show a centred X when the
            ' flag is set, blank otherwise.
            qslab = "     "
            qslan = "     "
            keineqsl = "        "
            If DBWerte.QSLab = True Then qslab = "  X  "
            If DBWerte.QSLan = True Then qslan = "  X  "
            If DBWerte.KeineQSL = True Then keineqsl = "   X    "
            druckstring = Zahl & _
                   DBWerte.Rufzeichen & _
                   DBWerte.Datum.ToString("d") & _
                   " " & _
                   DBWerte.Zeit.ToString("t") & _
                   " " & _
                   DBWerte.Endzeit.ToString("t") & _
                   " " & _
                   DBWerte.Name & _
                   DBWerte.QTH & _
                   DBWerte.Frequenz & _
                   DBWerte.Mode & _
                  DBWerte.DOK & _
                  DBWerte.Locator & _
                  DBWerte.RSTab & _
                  DBWerte.RSTan & _
                  qslab & qslan & keineqsl
            frmLogDruck.txtLogDruck.AppendText(druckstring & vbCrLf)
            ' The header is set to the same text on every pass; Druck draws it at the top of each
            ' page.
            Kopf = _
            "NR    Rufzeichen       Datum      Zeit  EZeit  Name            QTH                   QRG     Mode    DOK        Locator RSTab  RSTan   QSLab QSLan Keine"
        Next
        Dim setupdlg As PageSetupDialog = New PageSetupDialog()
        ' Once Document is set, PageSettings refers to doc's default page settings, so these
        ' margins (in hundredths of an inch) apply to doc even though the dialog is never shown.
        setupdlg.Document = doc
        setupdlg.EnableMetric = True
        setupdlg.PageSettings.Margins.Top = 79
        setupdlg.PageSettings.Margins.Bottom = 41
        setupdlg.PageSettings.Margins.Left = 41
        setupdlg.PageSettings.Margins.Right = 41
        ' Mono keeps Landscape for the first page only; a landscape paper size holds for every page.
        setupdlg.PageSettings.PaperSize = New PaperSize("A4 quer", 1169, 827)
        Dim printdlg As PrintDialog = New PrintDialog()
        printdlg.Document = doc
        printdlg.AllowSomePages = True
        ' Nothing is printed unless the print dialog returns OK.
        If printdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            doc.DocumentName = Text & " " & Now()
            zuDrucken = frmLogDruck.txtLogDruck.Text
            ' All pages means pages 1 to MaximumPage; otherwise the user's From and To pages limit
            ' the output.
            Select Case printdlg.PrinterSettings.PrintRange
                Case PrintRange.AllPages
                    von = 1
                    bis = printdlg.PrinterSettings.MaximumPage
                Case PrintRange.SomePages
                    von = printdlg.PrinterSettings.FromPage
                    bis = printdlg.PrinterSettings.ToPage
            End Select
            ' The page counter starts at 1 for each print job.
            nummer = 1
            doc.Print()
        End If
        ' The text box is cleared whether or not printing took place, so the next LogDrucken
        ' starts with empty text.
        frmLogDruck.txtLogDruck.Text = ""
    End Sub

    ''' <summary>
    ''' Each call draws the part of zuDrucken that fits on one page, measures how many characters
    ''' fitted and removes them, so the next page continues where this one stopped.
    ''' </summary>
    Public Sub Druck(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doc.PrintPage

        Dim ZeilenProSeite As Integer
        Dim writingFont As Font = frmLogDruck.txtLogDruck.Font
        ' LineLimit draws and counts whole lines only, as Mono's line pitch exceeds GetHeight.
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Dim Rand As RectangleF = Aufgaben.RandInPunkten(e)
        Dim size As RectangleF = Rand
        ' Shrinking the height by two line heights at top and bottom leaves room for the header
        ' above the text and the page number below it, e.g. 700 units with a 14-unit line gives
        ' 644.
        size = RectangleF.Inflate(size, 0.0F, -2.0F * writingFont.GetHeight(e.Graphics))
        ' The text area is cut to whole lines of GetHeight. Example: 644 units at a 14-unit line
        ' gives 46 lines.
        ZeilenProSeite = Int(size.Height / _
        writingFont.GetHeight(e.Graphics))
        size.Height = ZeilenProSeite * _
        frmLogDruck.txtLogDruck.Font.GetHeight(e.Graphics)
        Dim warchar As Integer
        Dim warline As Integer
        ' Pages before von are measured but not drawn.
        If nummer >= von AndAlso zuDrucken.Length >= 0 Then
            format.Trimming = StringTrimming.Word
            e.Graphics.DrawString( _
            zuDrucken, _
            writingFont, _
            Brushes.Black, _
            size, _
            format)

            ' The header is drawn in bold Courier New 8 at the top of the margin rectangle.
            Dim Kopfschrift As New Font("courier New", 8, Drawing.FontStyle.Bold)
            e.Graphics.DrawString(Kopf, _
                                  Kopfschrift, _
                                  Brushes.Black, _
                                  Rand, format)
            Kopfschrift.Dispose()

            ' The page number "S n" goes at the bottom centre of the margin rectangle.
            format.LineAlignment = StringAlignment.Far
            format.Alignment = StringAlignment.Center
            e.Graphics.DrawString( _
           "S " & nummer, _
           writingFont, _
           Brushes.Black, _
           Rand, _
           format)

        End If
        format.Trimming = StringTrimming.Word
        ' MeasureString uses the same rectangle and format as DrawString, so warchar is the number
        ' of characters drawn on this page.
        e.Graphics.MeasureString( _
        zuDrucken, _
        writingFont, _
        size.Size, _
        format, _
        warchar, _
        warline)

        zuDrucken = zuDrucken.Substring(warchar)
        nummer += 1
        ' A skipped page calls Druck again with the same event arguments, so the skipped pages use
        ' no paper. Example: with von = 3, pages 1 and 2 are only measured, and page 3 is drawn on
        ' the first sheet.
        If nummer - 1 < von Then
            Druck(sender, e)
        Else
            ' Further pages follow only while text remains and the next page number is within bis.
            e.HasMorePages = zuDrucken.Length > 0 AndAlso _
             nummer <= bis
        End If
    End Sub

    Private Sub mnuLogAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogAus.Click
        Werte.Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 1
    End Sub

    Private Sub mnuADFIImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuADFIImport.Click
        frmAdif.ShowDialog()
    End Sub

    Private Sub mnuLoganhängen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoganhängen.Click
        frmAnhängen.ShowDialog()
    End Sub

    Private Sub txtRufzeichen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRufzeichen.TextChanged
        ' The first nonempty callsign stores the current log time in HaltZeit and sets Zeitstop.
        ' Rückstell then blocks a second capture while typing goes on, until the field is emptied.
        If Rückstell = False Then
            If txtRufzeichen.Text <> "" Then

                Zeitstop = True
                HaltZeit = Werte.LogZeit

                Rückstell = True 'Geht immer nur um das Rufzeichen!
            End If
        End If
        If txtRufzeichen.Text = "" Then Zeitstop = False : Rückstell = False
        DXCC.Kenner = txtRufzeichen.Text
        ' The lookup uses only the first three characters, e.g. "DL1ABC" is looked up as "DL1";
        ' with fewer than three nothing is looked up.
        If DXCC.Kenner.Length < 3 Then Exit Sub
        If DXCC.Kenner.Length > 3 Then
            DXCC.Kenner = DXCC.Kenner.Substring(0, 3)
        End If
        DXCC.KennerSuchen()
        ' With "Neuen DXCC anzeigen" on, a country not yet in the statistic gets the notice before it.
        Statistig.Meldung = ""
        If Einstellung.DXCC Then Statistig.DXCCAnzeige()
        lblLand.Text = Statistig.Meldung & DXCC.Land
    End Sub

    Private Sub mnuEigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEigen.Click
        ' MixwAusw picks the mode of frmMixw: 1 for this menu, 2 for mnuFremd.
        Werte.MixwAusw = 1
        frmMixw.ShowDialog()
    End Sub

    Private Sub mnuFremd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFremd.Click
        Werte.MixwAusw = 2
        frmMixw.ShowDialog()
    End Sub

    Private Sub mnuLogGe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogGe.Click
        ' The export range covers every entry of LogViev, from 0 to Count − 1.
        Startwert = 0
        Endwert = LogViev.Count - 1
        frmADIFEx.ShowDialog()
    End Sub

    Private Sub mnuLogau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogau.Click
        Werte.Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 4
    End Sub

    Private Sub mnuDXCCAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDXCCAn.Click
        ' Toggles the check mark and stores the new state in Werte.Einstellung.DXCC.
        If mnuDXCCAn.Checked = False Then
            mnuDXCCAn.Checked = True
        Else
            mnuDXCCAn.Checked = False
        End If
        Werte.Einstellung.DXCC = mnuDXCCAn.Checked
    End Sub

    Private Sub mnuDOKAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDOKAn.Click
        ' Toggles the check mark and stores the new state in Werte.Einstellung.DOK.
        If mnuDOKAn.Checked = False Then
            mnuDOKAn.Checked = True
        Else
            mnuDOKAn.Checked = False
        End If
        Werte.Einstellung.DOK = mnuDOKAn.Checked

    End Sub

    Private Sub mnuDOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDOK.Click
        frmDOK.ShowDialog()
    End Sub

    Private Sub mnuDXCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDXCC.Click
        frmDXCC.ShowDialog()
    End Sub

    Private Sub mnuDruckRück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDruckRück.Click
        ' Same setup as the other selection menus, with DruckAuswa set to 5.
        Werte.Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 5
    End Sub

    Private Sub txtErweiterung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtErweiterung.TextChanged

    End Sub

End Class
