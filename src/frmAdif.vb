Imports System.Text.RegularExpressions

Public Class frmAdif

    Private Daten As New List(Of String)
    Private Felder As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private Anzahl As Integer

    Private Sub frmAdif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdFehler.Visible = False
        OpenAdif.Filter = "ADIF(*.adi)|*.adi| Alle(*.*)|*.*"
        OpenAdif.FileName = ""
        OpenAdif.Title = "ADIF - Datei auswählen"
        If OpenAdif.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If
        ' The records follow the header's <EOH>, each one ends with <EOR>; ADIF tags ignore case.
        Dim Text As String = System.IO.File.ReadAllText(OpenAdif.FileName)
        Dim Kopfende As Integer = Text.IndexOf("<EOH>", StringComparison.OrdinalIgnoreCase)
        If Kopfende >= 0 Then Text = Text.Substring(Kopfende + 5)
        Daten = Regex.Split(Text, "<EOR>", RegexOptions.IgnoreCase).Where(Function(Satz) Satz.Contains("<")).ToList()
        If Daten.Count = 0 Then
            MessageBox.Show("Die ADIF-Datei enthält keine Datensätze", " Achtung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        End If
        proAdif.Value = 0
        proAdif.Maximum = Daten.Count
        cmdOK.Visible = True
        cmdAbbrechen.Text = "Abbrechen"
        Me.Text = "ADIF-Datei  " + OpenAdif.SafeFileName + "  mit " + CStr(Daten.Count) + "  Datensätzen kann angehängt werden"
        ' FehlerListe appends, so the old list goes and only this import's failures are collected.
        If System.IO.File.Exists(Ort + "\Fehler.log") = True Then
            System.IO.File.Delete(Ort + "\Fehler.log")
        End If
    End Sub

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Cursor = Cursors.WaitCursor
        cmdOK.Visible = False
        cmdAbbrechen.Visible = False
        Anzahl = 0
        Fehler = 0
        ' The new NR numbers follow the current highest one.
        SatzNR = 0
        frmHaupt.Maxwert()
        For i As Integer = 0 To Daten.Count - 1
            ' A record that cannot be read (a missing call, date or time, a tag without its
            ' value) goes into the error list as it stands in the file.
            Try
                Lesen(Daten(i))
                If frmAnhängen.Anhängen(ADIFDaten) Then Anzahl += 1
            Catch ex As SystemException
                frmAnhängen.FehlerListe(Daten(i).Trim)
            End Try
            proAdif.Value = i + 1
        Next i
        ' Left at 0, so the next Maxwert starts from the table again.
        SatzNR = 0
        frmHaupt.Anzeigen()
        If Fehler > 0 Then cmdFehler.Visible = True
        cmdAbbrechen.Text = "OK"
        cmdAbbrechen.Visible = True
        Me.Text = "Es wurden  " + CStr(Anzahl) + "  Datensätze übernommen"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills ADIFDaten from one record, the counterpart of frmADIFEx.cmdExport_Click. Each field is
    ''' &lt;TAG:length&gt;value (a type after a second colon is ignored); tags without a column are
    ''' skipped, missing ones give "".
    ''' </summary>
    Private Sub Lesen(ByVal Satz As String)
        Felder.Clear()
        Dim Pos As Integer = Satz.IndexOf("<")
        Do While Pos >= 0
            Dim Ende As Integer = Satz.IndexOf(">", Pos)
            Dim Tag As String() = Satz.Substring(Pos + 1, Ende - Pos - 1).Split(":"c)
            Dim Länge As Integer = 0
            If Tag.Length > 1 Then Länge = CInt(Tag(1))
            Felder(Tag(0)) = Satz.Substring(Ende + 1, Länge)
            Pos = Satz.IndexOf("<", Ende + 1 + Länge)
        Loop
        ADIFDaten.Rufzeichen = Feld("CALL")
        If ADIFDaten.Rufzeichen = "" Then Throw New FormatException("CALL fehlt")
        ' As in frmMixw.Umwandeln a last part shorter than three characters is the extension, e.g.
        ' "DL1ABC/P" gives "DL1ABC" and "P"; "F/DL1ABC" stays whole.
        ADIFDaten.Erweiterung = ""
        Dim Teile As String() = ADIFDaten.Rufzeichen.Split("/"c)
        If Teile.Length > 1 AndAlso Teile(Teile.Length - 1).Length < 3 Then
            ADIFDaten.Erweiterung = Teile(Teile.Length - 1)
            ADIFDaten.Rufzeichen = ADIFDaten.Rufzeichen.Substring(0, ADIFDaten.Rufzeichen.Length - ADIFDaten.Erweiterung.Length - 1)
        End If
        Dim Zeitformate As String() = {"HHmmss", "HHmm"}
        ADIFDaten.Datum = Date.ParseExact(Feld("QSO_DATE"), "yyyyMMdd", Nothing)
        ADIFDaten.Zeit = Date.ParseExact(Feld("TIME_ON"), Zeitformate, Nothing, Globalization.DateTimeStyles.None)
        ADIFDaten.Endzeit = ADIFDaten.Zeit
        If Feld("TIME_OFF") <> "" Then ADIFDaten.Endzeit = Date.ParseExact(Feld("TIME_OFF"), Zeitformate, Nothing, Globalization.DateTimeStyles.None)
        ADIFDaten.Name = Feld("NAME")
        ADIFDaten.QTH = Feld("QTH")
        ' FREQ is in MHz, the logbook keeps kHz: "14.070" gives "14070".
        ADIFDaten.Frequenz = CStr(Math.Round(Val(Feld("FREQ")) * 1000))
        ADIFDaten.Mode = Feld("MODE")
        If ADIFDaten.Mode = "PSK31" Or ADIFDaten.Mode = "PSK63" Or ADIFDaten.Mode = "PSK125" Then ADIFDaten.Mode = "B" & ADIFDaten.Mode
        ADIFDaten.DOK = Feld("STATE")
        ADIFDaten.Locator = Feld("GRIDSQUARE")
        ADIFDaten.RSTan = Feld("RST_RCVD")
        ADIFDaten.RSTab = Feld("RST_SENT")
        ADIFDaten.Bemerkung = Feld("COMMENT")
        ' frmADIFEx writes "y" or "N" received, and "Y", "N" or "I" (no QSL) sent.
        ADIFDaten.QSLan = Feld("QSL_RCVD").ToUpper = "Y"
        ADIFDaten.QSLab = Feld("QSL_SENT").ToUpper = "Y"
        ADIFDaten.KeineQSL = Feld("QSL_SENT").ToUpper = "I"
    End Sub

    Private Function Feld(ByVal Name As String) As String
        If Felder.ContainsKey(Name) Then Return Felder(Name)
        Return ""
    End Function

    Private Sub cmdFehler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFehler.Click
        frmfehlerliste.ShowDialog()
    End Sub
End Class
