' Exports the rows from Startwert to Endwert of the main form's grid into an ADIF text file. The
' load handler asks for the target path with a save dialog and sizes the progress bar. The export
' handler deletes any existing file, writes the header through Kopf, then builds one record per
' row and appends it through Speichern. Zeile and Pfat are shared between these methods, and Kopf
' and Speichern need Pfat to have been set by the load handler first. Each field is written as
' "<TAG:length>value", so every length must match its value text.
Imports System.IO
Public Class frmADIFEx
    ''' <summary>
    ''' Holds the single line that the next Speichern call appends; it must be set before every
    ''' call.
    ''' </summary>
    Dim Zeile As String
    ''' <summary>
    ''' These tag prefixes lack the length and the closing "&gt;", which the export appends from
    ''' each value's length.
    ''' </summary>
    Const Rufzeichen As String = "<CALL:"
    Const Datum As String = "<QSO_DATE:"
    Const Zeit As String = "<TIME_ON:"
    Const Endzeit As String = "<TIME_OFF:"
    Const Nam As String = "<NAME:"
    Const QTH As String = "<QTH:"
    Const Freq As String = "<FREQ:"
    Const Mode As String = "<MODE:"
    Const DOK As String = "<STATE:"
    Const Loc As String = "<GRIDSQUARE:"
    Const RSTan As String = "<RST_RCVD:"
    Const RSTab As String = "<RST_SENT:"
    Const Bem As String = "<COMMENT:"
    Const QSLan As String = "<QSL_RCVD:"
    Const QSLab As String = "<QSL_SENT:"
    Const EOH As String = "<EOH>"
    Const EOR As String = "<EOR>"
    ''' <summary>
    ''' Header lines written by Kopf; the last three already contain their fixed length tags.
    ''' </summary>
    Const Afu As String = "Afulog file exported To ADFI"
    Const Pro As String = "<PROGRAMID:6>AfuLog"
    Const Ver As String = "<PROGRAMVERSION:4>10.0"
    Const ADIF As String = "<ADIF_VER:4>1.00"
    ''' <summary>
    ''' Target path chosen in the load handler; it is used for the delete and for every append.
    ''' </summary>
    Dim Pfat As String

    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub frmADIFEx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Anzahl As Integer
        Dim erg As DialogResult
        cmdExport.Visible = True
        cmdAbbrechen.Text = "Abbrechen"
        ' Counts the rows inclusively, e.g. Startwert 5 and Endwert 9 give 5 records.
        Anzahl = frmHaupt.Endwert - frmHaupt.Startwert + 1
        If frmHaupt.Startwert = frmHaupt.Endwert Then Anzahl = 1
        Me.Text = CStr(Anzahl) & "  Datensätze sollen in ADIF exportiert werden"
        SaveADFI.DefaultExt = ".adi"
        SaveADFI.FileName = Einstellung.Rufzeichen & ".adi"
        ' No overwrite prompt is shown, because the export deletes an existing file before
        ' writing.
        SaveADFI.OverwritePrompt = False
        SaveADFI.Title = "MixW - Logbuch auswählen"
        erg = SaveADFI.ShowDialog()
        If erg = Windows.Forms.DialogResult.Cancel Then Me.Close()

        Pfat = SaveADFI.FileName

        ' AnzaPunkte rises by one per exported row, so the bar reaches its maximum on the last
        ' row.
        ProgressBar1.Maximum = Anzahl

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim AnzaPunkte As Integer

        Dim XFReq As String
        Dim I As Integer
        Dim FL As Integer

        Dim EndH As String
        Dim EndMin As String
        Dim EndSek As String

        Dim ZeitH As String
        Dim ZeitMin As String
        Dim ZeitSek As String

        Dim ZeitText As String
        Dim EndzeitText As String
        Dim QSLan As String
        Dim QSLab As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdAbbrechen.Visible = False
        cmdExport.Visible = False
        cmdAbbrechen.Text = "OK"
        AnzaPunkte = 0

        ' Speichern opens the file in append mode, so without this delete the new records would
        ' follow an earlier export.
        If (System.IO.File.Exists(Pfat)) Then
            System.IO.File.Delete(Pfat)
        End If
        'Schreibt den Kopf in die ADIF Datei
        Kopf()
        ' The loop is inclusive and uses the numbers directly as grid row indices.
        For I = frmHaupt.Startwert To frmHaupt.Endwert Step 1
            ADIFDaten.Rufzeichen = ""
            ADIFDaten.Erweiterung = ""
            ADIFDaten.Bemerkung = ""
            ADIFDaten.Datum = Nothing
            ADIFDaten.Zeit = Nothing
            ADIFDaten.Endzeit = Nothing
            ADIFDaten.Name = ""
            ADIFDaten.QTH = ""
            ADIFDaten.Frequenz = ""
            ADIFDaten.Mode = ""
            ADIFDaten.DOK = ""
            ADIFDaten.Locator = ""
            ADIFDaten.RSTab = ""
            ADIFDaten.RSTan = ""
            ADIFDaten.QSLab = False
            ADIFDaten.QSLan = False
            ADIFDaten.KeineQSL = False
            ADIFDaten.Rufzeichen = frmHaupt.DaGrListe.Rows(I).Cells(1).Value
            ADIFDaten.Erweiterung = frmHaupt.DaGrListe.Rows(I).Cells(2).Value
            ' Adds the suffix to the call, e.g. "DL1ABC" and "P" become "DL1ABC/P", and the CALL
            ' length is then 8.
            If ADIFDaten.Erweiterung <> "" Then ADIFDaten.Rufzeichen = ADIFDaten.Rufzeichen & "/" & ADIFDaten.Erweiterung

            ADIFDaten.Datum = frmHaupt.DaGrListe.Rows(I).Cells(3).Value
            ADIFDaten.Zeit = frmHaupt.DaGrListe.Rows(I).Cells(4).Value
            ADIFDaten.Endzeit = frmHaupt.DaGrListe.Rows(I).Cells(5).Value

            ' Each part is padded to two digits, e.g. 7:05:09 becomes "070509", giving the six
            ' characters that the TIME_ON:6 tag declares.
            ZeitH = ADIFDaten.Zeit.Hour
            If ZeitH.Length < 2 Then ZeitH = "0" & ZeitH

            ZeitMin = ADIFDaten.Zeit.Minute
            If ZeitMin.Length < 2 Then ZeitMin = "0" & ZeitMin

            ZeitSek = ADIFDaten.Zeit.Second
            If ZeitSek.Length < 2 Then ZeitSek = "0" & ZeitSek

            ZeitText = ZeitH & ZeitMin & ZeitSek

            EndH = ADIFDaten.Endzeit.Hour
            If EndH.Length < 2 Then EndH = "0" & EndH

            EndMin = ADIFDaten.Endzeit.Minute
            If EndMin.Length < 2 Then EndMin = "0" & EndMin

            EndSek = ADIFDaten.Endzeit.Second
            If EndSek.Length < 2 Then EndSek = "0" & EndSek

            EndzeitText = EndH & EndMin & EndSek

            ADIFDaten.Name = frmHaupt.DaGrListe.Rows(I).Cells(6).Value
            ADIFDaten.QTH = frmHaupt.DaGrListe.Rows(I).Cells(7).Value

            ADIFDaten.Frequenz = frmHaupt.DaGrListe.Rows(I).Cells(8).Value
            FL = ADIFDaten.Frequenz.Length
            ' Inserts a dot before the last three digits, e.g. "14074000" becomes "14074.000". A
            ' value shorter than three characters makes Substring throw.
            XFReq = ADIFDaten.Frequenz.Substring(0, FL - 3) & "." & ADIFDaten.Frequenz.Substring(FL - 3, 3)

            ADIFDaten.Mode = frmHaupt.DaGrListe.Rows(I).Cells(9).Value
            ' Only these three BPSK names are renamed; any other mode is written unchanged.
            If ADIFDaten.Mode = "BPSK31" Then ADIFDaten.Mode = "PSK31"
            If ADIFDaten.Mode = "BPSK63" Then ADIFDaten.Mode = "PSK63"
            If ADIFDaten.Mode = "BPSK125" Then ADIFDaten.Mode = "PSK125"

            ADIFDaten.DOK = frmHaupt.DaGrListe.Rows(I).Cells(10).Value
            ADIFDaten.Locator = frmHaupt.DaGrListe.Rows(I).Cells(11).Value
            ADIFDaten.RSTan = frmHaupt.DaGrListe.Rows(I).Cells(12).Value
            ADIFDaten.RSTab = frmHaupt.DaGrListe.Rows(I).Cells(13).Value
            ADIFDaten.Bemerkung = frmHaupt.DaGrListe.Rows(I).Cells(14).Value
            ADIFDaten.QSLan = frmHaupt.DaGrListe.Rows(I).Cells(15).Value
            ADIFDaten.QSLab = frmHaupt.DaGrListe.Rows(I).Cells(16).Value
            ADIFDaten.KeineQSL = frmHaupt.DaGrListe.Rows(I).Cells(17).Value
            'QSL-Status
            QSLan = ""
            QSLab = ""
            ' Received status is "y" or "N". Sent status is "Y" or "N", but KeineQSL overrides it
            ' with "I".
            If ADIFDaten.QSLan = True Then
                QSLan = "y"
            End If
            If ADIFDaten.QSLan = False Then
                QSLan = "N"
            End If
            If ADIFDaten.QSLab = True Then
                QSLab = "Y"
            End If
            If ADIFDaten.QSLab = False Then
                QSLab = "N"
            End If
            If ADIFDaten.KeineQSL = True Then
                QSLab = "I"
            End If

            ' The date is written as yyyyMMdd, eight characters as QSO_DATE:8 declares. Every
            ' other length is the character count of the value, and the line ends with <EOR>.
            Zeile = Rufzeichen & ADIFDaten.Rufzeichen.Length & ">" & ADIFDaten.Rufzeichen & "<QSO_DATE:8>" & ADIFDaten.Datum.ToString("yyyy") & ADIFDaten.Datum.ToString("MM") & ADIFDaten.Datum.ToString("dd") & "<TIME_ON:6>" & ZeitText & "<TIME_OFF:6>" & EndzeitText & Nam & ADIFDaten.Name.Length & ">" & ADIFDaten.Name & QTH & ADIFDaten.QTH.Length & ">" & ADIFDaten.QTH & Freq & XFReq.Length & ">" & XFReq & Mode & ADIFDaten.Mode.Length & ">" & ADIFDaten.Mode & DOK & ADIFDaten.DOK.Length & ">" & ADIFDaten.DOK & Loc & ADIFDaten.Locator.Length & ">" & ADIFDaten.Locator & RSTan & ADIFDaten.RSTan.Length & ">" & ADIFDaten.RSTan & RSTab & ADIFDaten.RSTab.Length & ">" & ADIFDaten.RSTab & Bem & ADIFDaten.Bemerkung.Length & ">" & ADIFDaten.Bemerkung & "<QSL_RCVD:1>" & QSLan & "<QSL_SENT:1>" & QSLab & EOR
            AnzaPunkte = AnzaPunkte + 1
            Speichern()

            ProgressBar1.Value() = AnzaPunkte
        Next
        cmdAbbrechen.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the file, appends one line and closes it on each call, so every line is on disk once
    ''' the call returns.
    ''' </summary>
    Sub Speichern()
        Dim Datei As StreamWriter

        Datei = New StreamWriter(Pfat, True)
        Datei.WriteLine(Zeile)
        Datei.Close()

    End Sub
    ''' <summary>
    ''' Writes the five header lines ending with &lt;EOH&gt;; it must run before any record is
    ''' appended.
    ''' </summary>
    Sub Kopf()
        Zeile = Afu
        Speichern()
        Zeile = Pro
        Speichern()
        Zeile = Ver
        Speichern()
        Zeile = ADIF
        Speichern()
        Zeile = EOH
        Speichern()

    End Sub

End Class
