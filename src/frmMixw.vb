''' <summary>
''' Imports the contacts of a semicolon-separated MixW log file into the Daten table behind the main
''' form. On load the form picks the file: a fixed name under Ort when MixwAusw is 1, or a file
''' dialog when it is 2. It then reads every line into Daten and calls Max to find the next free NR.
''' cmdOK_Click splits each line, normalises call, date and time through Umwandeln, and truncates
''' the other fields. It skips records whose call, date and start time already exist in LogViev and
''' inserts the rest through Anhängen, which numbers them from SatzNR. Failed inserts raise Fehler
''' and are appended to Fehler.log by FehlerListe; loading deletes that file first, so each import
''' starts with an empty error list.
''' </summary>
Public Class frmMixw

    ''' <summary>
    ''' One raw log line per record; Datenanz holds how many of them cmdOK_Click walks.
    ''' </summary>
    Private Daten As New List(Of String)
    Private Datenanz As Integer
    ''' <summary>
    ''' Raw text of the current record, filled by cmdOK_Click and converted by Umwandeln into
    ''' MixwDaten.
    ''' </summary>
    Private Rufzeichen As String
    Private DatumWert As String
    Private ZeitDifferenz As String
    Private QSLab As String
    Private QSLan As String
    ''' <summary>
    ''' Number of records actually inserted, shown in the caption when the import ends.
    ''' </summary>
    Private Anzahl As Integer


    Private Sub frmMixw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdFehler.Visible = False
        ' If MixwAusw is neither 1 nor 2, Pfad keeps whatever value it already had.
        If MixwAusw = 2 Then
            OpenMixw.Filter = " MixWlogbuch(*.log)|*.log|MixWLogbuchsicherung(*.sic)|*.sic| Alle(*.*)|*.*"
            OpenMixw.FileName = ""
            OpenMixw.Title = "MixW - Logbuch auswählen"
            Dim be As DialogResult = OpenMixw.ShowDialog()
            If be = Windows.Forms.DialogResult.Cancel Then
                Me.Close()
                Exit Sub
            End If
            Pfad = OpenMixw.FileName
        End If
        If MixwAusw = 1 Then
            Dim Datei As String = "\MixW" + Einstellung.Rufzeichen + ".log"
            Pfad = Ort + Datei
        End If
        Daten.Clear()
        proMixw.Value = 0
        Using MyReader As New System.IO.StreamReader(Pfad)
            ' The loop reads one line before it checks Peek, so an empty file still yields a
            ' single Nothing entry, which the next check catches.
            Do
                Daten.Add(MyReader.ReadLine())
            Loop While MyReader.Peek() >= 0

        End Using
        Datenanz = Daten.Count
        ' In VB a string compared with Nothing using = is also true for "", so an empty first line
        ' likewise counts as an empty log.
        If Daten(0) = Nothing Then
            Datenanz = 0
        End If
        If Datenanz = 0 Then
            MessageBox.Show("Das MixWlogbuch enthält keine Datensätze", " Achtung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        End If
        ' Must run before any insert, because Anhängen uses SatzNR and increments it.
        Max()
        ' The maximum equals the last loop index, so the bar is full when the final record has
        ' been handled.
        proMixw.Maximum = Datenanz - 1
        cmdOK.Visible = True
        cmdAbbrechen.Text = "Abbrechen"
        If MixwAusw = 1 Then
            Me.Text = "Logbuch  \MixW" + Einstellung.Rufzeichen + ".log" + "  mit " + CStr(Datenanz) + "  Datensätzen kann angehängt werden"
        End If
        If MixwAusw = 2 Then
            Me.Text = "Logbuch  " + OpenMixw.SafeFileName + "  mit " + CStr(Datenanz) + "  Datensätzen kann angehängt werden"
        End If
        ' FehlerListe opens Fehler.log in append mode, so deleting it here keeps earlier imports
        ' out of the error list.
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
        Dim Datum As Date
        Dim Ruf As String
        For i As Integer = 0 To Datenanz - 1
            Dim Satz As String = Daten(i)
            ' Fields are read by fixed position up to index 21, so each line needs at least 22
            ' semicolon-separated fields.
            Dim mixwwerte As String() = Satz.Split(";")
            Rufzeichen = mixwwerte(1)
            DatumWert = mixwwerte(2)
            ZeitDifferenz = mixwwerte(3)
            QSLan = mixwwerte(5)
            QSLab = mixwwerte(4)
            ' Must come before the duplicate check, which compares the MixwDaten call, date and
            ' time that Umwandeln sets.
            Call Umwandeln()
            MixwDaten.Frequenz = mixwwerte(6)
            Dim laenge As Integer = MixwDaten.Frequenz.Length
            ' Drops the last three characters and then keeps at most seven, e.g. "14074000" gives
            ' "14074"; the field needs at least three characters.
            MixwDaten.Frequenz = MixwDaten.Frequenz.Substring(0, laenge - 3)
            If MixwDaten.Frequenz.Length > 7 Then
                MixwDaten.Frequenz = MixwDaten.Frequenz.Substring(0, 7)
            End If
            MixwDaten.Mode = mixwwerte(9)
            If MixwDaten.Mode.Length > 10 Then
                MixwDaten.Mode = MixwDaten.Mode.Substring(0, 10)
            End If
            MixwDaten.RSTab = mixwwerte(10)
            If MixwDaten.RSTab.Length > 6 Then
                MixwDaten.RSTab = MixwDaten.RSTab.Substring(0, 6)
            End If
            MixwDaten.RSTan = mixwwerte(11)
            If MixwDaten.RSTan.Length > 6 Then
                MixwDaten.RSTan = MixwDaten.RSTan.Substring(0, 6)
            End If
            MixwDaten.Name = mixwwerte(14)
            If MixwDaten.Name.Length > 15 Then
                MixwDaten.Name = MixwDaten.Name.Substring(0, 15)
            End If
            MixwDaten.QTH = mixwwerte(15)
            If MixwDaten.QTH.Length > 30 Then
                MixwDaten.QTH = MixwDaten.QTH.Substring(0, 30)
            End If
            MixwDaten.DOK = mixwwerte(17)
            If MixwDaten.DOK.Length > 15 Then
                MixwDaten.DOK = MixwDaten.DOK.Substring(0, 15)
            End If
            MixwDaten.Bemerkung = mixwwerte(16)
            If MixwDaten.Bemerkung.Length > 200 Then
                MixwDaten.Bemerkung = MixwDaten.Bemerkung.Substring(0, 200)
            End If
            MixwDaten.Locator = mixwwerte(21)
            If MixwDaten.Locator.Length > 6 Then
                MixwDaten.Locator = MixwDaten.Locator.Substring(0, 6)
            End If

            ' A record counts as already present when the call (column 1), date (column 3) and
            ' start time (column 4, as long time text of the current culture) all match a row;
            ' GoTo 20 skips the insert but still advances the progress bar.
            If frmHaupt.LogViev.Count = 0 Then
            Else
                ' Walks every row of the view's underlying table, not only the rows the view
                ' currently shows.
                For d As Integer = 0 To frmHaupt.LogViev.Table.Rows.Count - 1
                    Ruf = frmHaupt.LogViev.Table.Rows(d)(1)
                    Datum = frmHaupt.LogViev.Table.Rows(d)(3)
                    Dim Startzeit As Date = frmHaupt.LogViev.Table.Rows(d)(4)
                    If MixwDaten.Rufzeichen = Ruf Then
                        If MixwDaten.Datum = Datum Then
                            If MixwDaten.Zeit = Startzeit.ToString("T") Then
                                GoTo 20
                            End If
                        End If
                    End If
                Next d
            End If
            Call Anhängen()
20:
            proMixw.Value = i

        Next i
        ' Also shown when the last records failed.
        If Fehler > 0 Then cmdFehler.Visible = True
        cmdAbbrechen.Text = "OK"
        cmdAbbrechen.Visible = True
        Me.Text = "Es wurden  " + CStr(Anzahl) + "  Datensätze übernommen"
        Me.Cursor = Cursors.Default


    End Sub
    Public Sub Umwandeln()
        MixwDaten.Erweiterung = ""
        ' A suffix shorter than three characters becomes the Erweiterung, e.g. "DL1ABC/P" gives
        ' call "DL1ABC" and extension "P". A prefix shorter than three characters stays part of
        ' the call, e.g. "F/DL1ABC" stays whole. A part of three or more characters is the call,
        ' the later one if both are, e.g. "K1A/P" gives "K1A" and "EA8/K1A" gives "K1A".
        Dim res As String() = Rufzeichen.Split("/")
        If res.Length = 1 Then
            MixwDaten.Rufzeichen = Rufzeichen
        End If
        If res.Length = 2 Then
            If res(0).Length >= 3 Then
                MixwDaten.Rufzeichen = res(0)
            End If
            If res(1).Length >= 3 Then
                MixwDaten.Rufzeichen = res(1)
            End If
            If res(1).Length < 3 Then
                MixwDaten.Erweiterung = res(1)
            End If
            If res(0).Length < 3 Then
                MixwDaten.Rufzeichen = res(0) + "/" + res(1)
            End If
        End If
        If res.Length = 3 Then
            MixwDaten.Rufzeichen = res(0) + "/" + res(1)
            MixwDaten.Erweiterung = res(2)
        End If
        If MixwDaten.Rufzeichen.Length > 20 Then
            MixwDaten.Rufzeichen = MixwDaten.Rufzeichen.Substring(0, 20)
        End If
        ' DatumWert is read by position: characters 0-3 year, 4-5 month, 6-7 day and 8-13 hour,
        ' minute and second, giving "dd.MM.yyyy" and "HH:mm:ss".
        MixwDaten.Datum = DatumWert.Substring(6, 2) + "." + DatumWert.Substring(4, 2) + "." + DatumWert.Substring(0, 4)
        MixwDaten.Zeit = DatumWert.Substring(8, 2) + ":" + DatumWert.Substring(10, 2) + ":" + DatumWert.Substring(12, 2)
        ' The duration field holds seconds, e.g. "90" puts the end time 90 seconds after the
        ' start; an empty field makes end equal start.
        If ZeitDifferenz = "" Then
            MixwDaten.Endzeit = MixwDaten.Zeit
        Else
            MixwDaten.Endzeit = MixwDaten.Zeit.AddSeconds(ZeitDifferenz)
        End If
        ' Any non-empty QSL field sets its flag, and KeineQSL is always cleared for imported
        ' records.
        MixwDaten.QSLab = True
        MixwDaten.QSLan = True
        MixwDaten.KeineQSL = False
        If QSLab = "" Then
            MixwDaten.QSLab = False
        End If
        If QSLan = "" Then
            MixwDaten.QSLan = False
        End If

    End Sub

    Public Sub Max()
        Dim Wert As Integer
        ' SatzNR becomes the highest existing NR plus one; a logbook without rows starts at 0.
        SatzNR = 0
        For S As Integer = 0 To frmHaupt.Wertviev.Table.Rows.Count() - 1    'Bestimmung der Maximalen Anzahl von Datensätzen
            Wert = frmHaupt.Wertviev.Table.Rows(S).Item("NR")
            If SatzNR < Wert Then
                SatzNR = Wert
            End If
        Next S
        SatzNR = SatzNR + 1
        ' A table without rows skips the loop, so the +1 above is undone to start at 0.
        If frmHaupt.Wertviev.Table.Rows.Count() = 0 Then
            SatzNR = 0
        End If
    End Sub
    ''' <summary>
    ''' Builds one INSERT per record with the values inlined; text fields pass through SqlText, and
    ''' the frequency goes through Val and the invariant culture so the decimal separator is always
    ''' ".".
    ''' </summary>
    Public Sub Anhängen()
        Dim zahl1 As Integer
        Dim cmdtext2 As String = "insert into Daten "
        Dim cmdtext3 As String = "(NR, Rufzeichen, Erweiterung, Datum, Zeit, Endzeit, Name, QTH,  Frequenz, Betriebsart, DOK, Locator, RST, RSTab, QSLan, QSLab, keineQSL, Bemerkung ) values ("
        Dim Ladetext As String = CStr(SatzNR) & ", '" & SqlText(MixwDaten.Rufzeichen) & "', '" & SqlText(MixwDaten.Erweiterung) & "', '" & MixwDaten.Datum & " ', '" & MixwDaten.Zeit & "', '" & MixwDaten.Endzeit & "', '" & SqlText(MixwDaten.Name) & "', '" & SqlText(MixwDaten.QTH) & "'," & Val(MixwDaten.Frequenz).ToString(Globalization.CultureInfo.InvariantCulture) & ", '" & SqlText(MixwDaten.Mode) & "', '" & SqlText(MixwDaten.DOK) & "', '" & SqlText(MixwDaten.Locator) & "', '" & SqlText(MixwDaten.RSTan) & "', '" & SqlText(MixwDaten.RSTab) & "'," & MixwDaten.QSLan & "," & MixwDaten.QSLab & "," & MixwDaten.KeineQSL & ", '" & SqlText(MixwDaten.Bemerkung) & "' )"

        ' The connection is opened and closed around each single record, and Anzeigen refreshes
        ' the main view after every attempt.
        frmHaupt.LogCon.Open()
        frmHaupt.Logcmd.CommandText = cmdtext2 + cmdtext3 + Ladetext
        Try
            zahl1 = frmHaupt.Logcmd.ExecuteNonQuery
        Catch ex As SystemException
            ' On failure neither Anzahl nor SatzNR advances, so the next record reuses the same
            ' NR.
            Call FehlerListe()
            frmHaupt.LogCon.Close()
            frmHaupt.Anzeigen()
            Exit Sub
        End Try

        Anzahl += 1
        SatzNR += 1
        frmHaupt.LogCon.Close()
        frmHaupt.Anzeigen()
        If Fehler > 0 Then
            cmdFehler.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value stays inside its SQL literal, e.g. "it's" becomes
    ''' "it''s".
    ''' </summary>
    Private Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Records one failed insert: raises the Fehler count, closes the connection and appends call,
    ''' date, start and end time, name, QTH, frequency and mode as one semicolon-separated line to
    ''' Fehler.log under Ort.
    ''' </summary>
    Public Sub FehlerListe()
        Dim Fehlertext As String
        Dim writeF As System.IO.StreamWriter
        Fehler += 1
        frmHaupt.LogCon.Close()
        Fehlertext = MixwDaten.Rufzeichen & ";" & MixwDaten.Datum & ";" & MixwDaten.Zeit & ";" & MixwDaten.Endzeit & ";" & MixwDaten.Name & ";" & MixwDaten.QTH & ";" & MixwDaten.Frequenz & ";" & MixwDaten.Mode
        writeF = New System.IO.StreamWriter(Ort + "\Fehler.log", True)
        writeF.WriteLine(Fehlertext)
        writeF.Close()
    End Sub

    ''' <summary>
    ''' The button only becomes visible once Fehler is above zero.
    ''' </summary>
    Private Sub cmdFehler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFehler.Click
        frmfehlerliste.ShowDialog()
    End Sub
End Class
