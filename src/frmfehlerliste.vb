' Loads the error log Fehler.log from the folder in Werte.Ort into a rich text box and prints it
' page by page. Fehlerdruck sets margins and paper size on the shared PrintDocument, asks for a
' page range, copies the text into zuDrucken, resets nummer and starts printing. Druck then
' handles each PrintPage event, drawing only pages inside von to bis and cutting the consumed
' characters off zuDrucken.
Imports System.Drawing.Printing
Public Class frmfehlerliste
    Dim zuDrucken, Kopf As String
    Dim von, bis, nummer As Integer
    WithEvents doc As New PrintDocument

    Private Sub frmfehlerliste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RichTextBox1.LoadFile(Werte.Ort & "\Fehler.log", RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub mnuSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSchliessen.Click
        Close()
    End Sub

    Sub Fehlerdruck()
        Dim pgd As New PageSetupDialog()
        pgd.Document = doc
        pgd.EnableMetric = True
        ' Margins are in hundredths of an inch, so 41 is about 1 cm.
        pgd.PageSettings.Margins.Top = 79
        pgd.PageSettings.Margins.Bottom = 41
        pgd.PageSettings.Margins.Left = 41
        pgd.PageSettings.Margins.Right = 41
        ' Mono keeps Landscape for the first page only; a landscape paper size holds for every page.
        pgd.PageSettings.PaperSize = New PaperSize("A4 quer", 1169, 827)
        Dim dlg As New PrintDialog
        dlg.Document = doc
        dlg.AllowSomePages = True
        If dlg.ShowDialog = DialogResult.OK Then
            doc.DocumentName = Me.Text & " " & Now
            zuDrucken = RichTextBox1.Text
            Select Case dlg.PrinterSettings.PrintRange
                Case Printing.PrintRange.AllPages
                    von = 1
                    ' MaximumPage is only an upper cap, since printing also stops when the text
                    ' runs out.
                    bis = dlg.PrinterSettings.MaximumPage
                Case Printing.PrintRange.SomePages
                    von = dlg.PrinterSettings.FromPage
                    bis = dlg.PrinterSettings.ToPage
            End Select
            ' nummer counts every page from 1, skipped ones included.
            nummer = 1
            doc.Print()
        End If
    End Sub

    ''' <summary>Seitenweises Drucken des Berichts</summary>
    Sub Druck(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles doc.PrintPage
        Dim Textbereich As RectangleF
        Dim ZeilenProSeite As Integer
        Dim Rand As RectangleF
        Dim zeilen, verwendet As Integer

        Dim schrift As Font = RichTextBox1.Font
        ' LineLimit draws and counts whole lines only, as Mono's line pitch exceeds GetHeight.
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        Rand = Aufgaben.RandInPunkten(e)
        ' Shrinks the margin rectangle by two line heights at top and bottom, leaving bands for
        ' the header and page number, e.g. 700 high at 16 per line gives 636.
        Textbereich = RectangleF.Inflate(Rand, 0.0, -2.0 * schrift.GetHeight(e.Graphics))
        ZeilenProSeite = CInt(Int(Textbereich.Height / schrift.GetHeight(e.Graphics)))

        ' Rounds down to whole lines of GetHeight, e.g. 636 high at 16 per line gives 39 lines and 624.
        Textbereich.Height = ZeilenProSeite * RichTextBox1.Font.GetHeight(e.Graphics)
        ' Pages before von are only measured below, never drawn.
        If nummer >= von AndAlso zuDrucken.Length >= 0 Then
            format.Trimming = StringTrimming.Word
            e.Graphics.DrawString(zuDrucken, schrift, Brushes.Black, Textbereich, format)
            Dim Kopfschrift As New System.Drawing.Font("courier New", 8, FontStyle.Bold)
            e.Graphics.DrawString(Kopf, Kopfschrift, Brushes.Black, Rand, format)
            Kopfschrift.Dispose()
            format.LineAlignment = StringAlignment.Far
            format.Alignment = StringAlignment.Center
            e.Graphics.DrawString("S " & nummer, schrift, Brushes.Black, Rand, format)
        End If
        format.Trimming = StringTrimming.Word
        ' verwendet receives the characters that fit the text area, so cutting them off makes the
        ' next page start where this one ended.
        Call e.Graphics.MeasureString(zuDrucken, schrift, Textbereich.Size, format, verwendet, zeilen)
        zuDrucken = zuDrucken.Substring(verwendet)
        nummer = nummer + 1
        If nummer - 1 < von Then
            ' Skipped pages are consumed within the same event, so with von = 3 the first event
            ' passes pages 1 and 2 and draws page 3.
            Druck(sender, e)
        Else
            e.HasMorePages = zuDrucken.Length > 0 AndAlso nummer <= bis
        End If
    End Sub

    Private Sub mnuDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDrucken.Click
        Fehlerdruck()
    End Sub

End Class
