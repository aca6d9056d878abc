' Handles picking a row range in the log grid, sizing the form to the grid's columns, search
' toggles and printing cards. A menu handler sets Druckauswahl to 1 and DruckAuswa to a job
' number. The first grid click stores Startwert and the second stores Endwert, then runs the job
' that matches DruckAuswa. Kartedrucken walks that range, fills Druckwerte for each row and calls
' Kartendruck.Print, whose PrintPage handler draws the fields that KartenDat enables. Startwert,
' Endwert, Druckauswahl and DruckAuswa are form-wide state shared by these handlers.
Imports AfuLog.Werte

Partial Public Class frmHaupt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-click selection: Druckauswahl 1 waits for the start row and 2 for the end row.
    ''' Druckauswahl stays at 2 afterwards, so later clicks only overwrite Endwert and clear the
    ''' label until a menu sets it to 1 again.
    ''' </summary>
    Private Sub DaGrListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaGrListe.Click
        Dim Antwort As MsgBoxResult
        '  Durch die Menüs  Startwert  und Endwert  für eine Logdrucken festlegen
        If Druckauswahl = 1 Then
            ' The rows may be clicked in either order; each job orders them itself, or they are
            ' ordered just before frmADIFEx opens.
            Dim aktuelleZelle As DataGridViewCell = DaGrListe.CurrentCell()
            Startwert = aktuelleZelle.RowIndex

            Druckauswahl = 2
            lblLand.Text = "Enddatensatz anklicken"
        Else
            If Druckauswahl = 2 Then
                lblLand.Text = ""
                Dim aktuelleZelle As DataGridViewCell = DaGrListe.CurrentCell()
                Endwert = aktuelleZelle.RowIndex
                ' Each job sets DruckAuswa back to 0, so further clicks on the grid do not repeat
                ' it.
                If DruckAuswa = 1 Then
                    LogDrucken()
                    Anzeigen()
                    Aktualisieren()
                    DruckAuswa = 0
                End If
                If DruckAuswa = 2 Then
                    frmAufkleber.ShowDialog()
                    AufkleberDrucken()
                    Anzeigen()
                    Aktualisieren()
                    DruckAuswa = 0
                End If
                If DruckAuswa = 3 Then
                    Kartedrucken()
                    Anzeigen()
                    Aktualisieren()
                    DruckAuswa = 0
                End If
                If DruckAuswa = 4 Then
                    ' Von unten nach oben angeklickt, wird der Bereich wie beim Drucken umgedreht.
                    If Endwert < Startwert Then
                        Dim von As Integer = Startwert
                        Startwert = Endwert
                        Endwert = von
                    End If
                    frmADIFEx.ShowDialog()
                    DruckAuswa = 0
                End If
                If DruckAuswa = 5 Then
                    ' DruckAuswa is cleared before the question, so the job also ends when the
                    ' user cancels.
                    DruckAuswa = 0
                    ' The count includes both clicked rows: Startwert 7 and Endwert 3 give Abs(3 -
                    ' 7) + 1 = 5 entries.
                    Antwort = MsgBox("sollen die " & Math.Abs(Endwert - Startwert) + 1 & " ausgewählten  Einträge zurückgesetzt werden ? ", MsgBoxStyle.OkCancel)
                    If Antwort = MsgBoxResult.Cancel Then
                        Exit Sub
                    Else
                        DruckRücksetzen()

                    End If
                End If

            End If


        End If
    End Sub


    Private Sub DaGrListe_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DaGrListe.ColumnWidthChanged
        ' So wid die Listenbreite für die Liste bestimmt.

        Dim breite As Integer

        ' Adds the widths of sixteen named columns to the fixed values 29 and 125, so columns with
        ' other names do not count. If the named columns total 1000, breite is 1154.
        breite = 29 + DaGrListe.Columns("Rufzeichen").Width + DaGrListe.Columns("Erweiterung").Width + DaGrListe.Columns("Zeit").Width + DaGrListe.Columns("Endzeit").Width + DaGrListe.Columns("Name").Width + DaGrListe.Columns("QTH").Width + DaGrListe.Columns("Betriebsart").Width + DaGrListe.Columns("Frequenz").Width + DaGrListe.Columns("DOK").Width + DaGrListe.Columns("Locator").Width + DaGrListe.Columns("RST").Width + DaGrListe.Columns("RSTab").Width + DaGrListe.Columns("keineQSL").Width + DaGrListe.Columns("QSLan").Width + DaGrListe.Columns("QSLab").Width + DaGrListe.Columns("Bemerkung").Width + 125

        Werte.ListBreite = breite

        Me.MaximumSize = New System.Drawing.Size(Werte.ListBreite, 900)

        Me.Width = Werte.ListBreite

    End Sub

    Private Sub cmdSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuchen.Click
        SuchEinstellung()
    End Sub


    Private Sub mnuAutoSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoSuche.Click
        ' Flips the check mark by hand and copies the new state into Einstellung.AutoSuche.
        If mnuAutoSuche.Checked = True Then
            mnuAutoSuche.Checked = False
        Else
            mnuAutoSuche.Checked = True
        End If
        Einstellung.AutoSuche = mnuAutoSuche.Checked
    End Sub

    Private Sub mnuKartenleaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKartenleaut.Click
        frmKartendaten.ShowDialog()
    End Sub


    ''' <summary>
    ''' Sends one print job for each selected row that is not skipped, then reports the count in
    ''' lblLand.
    ''' </summary>
    Public Sub Kartedrucken()
        Dim zeile, von, bis As Integer
        Dim call1 As String
        Dim Z As Integer = 0
        Kartendruck.DefaultPageSettings.Landscape = True

        ' Orders the range so the ascending For loop runs; with Startwert above Endwert it would
        ' run zero times. The shared values stay swapped afterwards.
        If Endwert < Startwert Then
            von = Startwert
            bis = Endwert
            Startwert = bis
            Endwert = von
        End If
        For zeile = Startwert To Endwert
            ' Rows whose cell 16 or 17 is True are skipped. Cells are read by position, so
            ' changing the column order changes which values are used.
            If DaGrListe.Rows(zeile).Cells(16).Value = True Then Continue For
            If DaGrListe.Rows(zeile).Cells(17).Value = True Then Continue For

            Druckwerte.Rufzeichen = CStr(DaGrListe.Rows(zeile).Cells(1).Value)
            call1 = CStr(DaGrListe.Rows(zeile).Cells(2).Value)
            ' An extension is appended after a slash, for example "DL1ABC" and "P" give
            ' "DL1ABC/P".
            If call1 <> "" Then Druckwerte.Rufzeichen = Druckwerte.Rufzeichen & "/" & call1
            Druckwerte.Datum = CDate(DaGrListe.Rows(zeile).Cells(3).Value)
            Druckwerte.Zeit = CDate(DaGrListe.Rows(zeile).Cells(4).Value)
            Druckwerte.Frequenz = CStr(DaGrListe.Rows(zeile).Cells(8).Value)
            Druckwerte.Mode = CStr(DaGrListe.Rows(zeile).Cells(9).Value)
            Druckwerte.PSE = CBool(DaGrListe.Rows(zeile).Cells(15).Value)
            Druckwerte.RST = CStr(DaGrListe.Rows(zeile).Cells(13).Value)
            ' RowWert is set to the current row before DBWLaden and DBAndern are called for it.
            RowWert = zeile
            DBWLaden()
            DBAndern()

            ' Print raises PrintPage, which reads Druckwerte, so Druckwerte must be filled first.
            ' Z counts the jobs sent.
            Kartendruck.Print()
            Z = Z + 1
        Next
        lblLand.Text = Z & "  Druckaufträge  an Drucker gesendet"
    End Sub
    Private Sub Kartendruck_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Kartendruck.PrintPage
        ' Positions are millimetres and each Y is taken from 200, so a configured Y of 30 is
        ' drawn 170 mm from the top edge. Mono sets printed text in points whatever the page unit,
        ' so the millimetres are drawn as points.
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Point
        ' About 2.835 points per millimetre: a RfzX of 20 gives 56.7 pt, and a RfzY of 30 gives
        ' (200 - 30) * 2.835, about 481.9 pt.
        Dim mm As Single = 72 / 25.4F
        If KartenDat.RfzDr = True Then e.Graphics.DrawString(Druckwerte.Rufzeichen, KartenDat.RfzFond, New SolidBrush(KartenDat.RfzColor), KartenDat.RfzX * mm, (200 - KartenDat.RfzY) * mm)
        If KartenDat.DatDr = True Then e.Graphics.DrawString(Druckwerte.Datum, KartenDat.DatFond, New SolidBrush(KartenDat.DatColor), KartenDat.DatX * mm, (200 - KartenDat.DatY) * mm)
        If KartenDat.ZeitDr = True Then e.Graphics.DrawString(Druckwerte.Zeit, KartenDat.ZeitFond, New SolidBrush(KartenDat.ZeitColor), KartenDat.ZeitX * mm, (200 - KartenDat.ZeitY) * mm)
        If KartenDat.ModDr = True Then e.Graphics.DrawString(Druckwerte.Mode, KartenDat.ModFond, New SolidBrush(KartenDat.ModColor), KartenDat.ModX * mm, (200 - KartenDat.ModY) * mm)
        If KartenDat.FreqDr = True Then e.Graphics.DrawString(Druckwerte.Frequenz, KartenDat.FreqFond, New SolidBrush(KartenDat.FreqColor), KartenDat.FreqX * mm, (200 - KartenDat.FreqY) * mm)
        If KartenDat.RSTDr = True Then e.Graphics.DrawString(Druckwerte.RST, KartenDat.RSTFond, New SolidBrush(KartenDat.RSTColor), KartenDat.RSTX * mm, (200 - KartenDat.RSTY) * mm)
        ' QSO and SWL print a fixed "X" whenever they are enabled, whatever the row holds.
        If KartenDat.QSODr = True Then e.Graphics.DrawString("X", KartenDat.QSOFond, New SolidBrush(KartenDat.QSOColor), KartenDat.QSOX * mm, (200 - KartenDat.QSOY) * mm)
        If KartenDat.SWLDr = True Then e.Graphics.DrawString("X", KartenDat.SWLFond, New SolidBrush(KartenDat.SWLColor), KartenDat.SWLX * mm, (200 - KartenDat.SWLY) * mm)
        ' PSE and TNX are exclusive: Druckwerte.PSE False prints the PSE mark, True prints the TNX
        ' mark.
        If KartenDat.PSEDr = True Then If Druckwerte.PSE = False Then e.Graphics.DrawString("x", KartenDat.PSEFond, New SolidBrush(KartenDat.PSEColor), KartenDat.PSEX * mm, (200 - KartenDat.PSEY) * mm)
        If KartenDat.TNXDr = True Then If Druckwerte.PSE = True Then e.Graphics.DrawString("x", KartenDat.TNXFond, New SolidBrush(KartenDat.TNXColor), KartenDat.TNXX * mm, (200 - KartenDat.TNXY) * mm)
        ' The two free text fields print fixed text from KartenDat on every card.
        If KartenDat.Txt1Dr = True Then e.Graphics.DrawString(KartenDat.Txt1Txt, KartenDat.Txt1Fond, New SolidBrush(KartenDat.Txt1Color), KartenDat.Txt1X * mm, (200 - KartenDat.Txt1Y) * mm)
        If KartenDat.Txt2Dr = True Then e.Graphics.DrawString(KartenDat.Txt2Txt, KartenDat.Txt2Fond, New SolidBrush(KartenDat.Txt2Color), KartenDat.Txt2X * mm, (200 - KartenDat.Txt2Y) * mm)

    End Sub

#Region "Allgemeine Menüs"
    Private Sub mnuKarteAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKarteAlle.Click
        ' Starts the two-click selection with job 3, card printing, on the grid as it stands.
        Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 3
    End Sub

    Private Sub mnuKarteQSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKarteQSL.Click
        ' Sets Suchwert and calls Suchen before starting the same card job as mnuKarteAlle.
        Suchwert = "QSLan = True "
        Suchen()
        Druckauswahl = 1
        lblLand.Text = "Startdatensatz anklicken"
        DruckAuswa = 3
    End Sub

#End Region
End Class
