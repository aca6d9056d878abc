Imports System.Data.OleDb

Public Class frmAlt

    'Verbindung zur alten Datenbank Open oder append
    Dim AltCon As New OleDbConnection
    Dim AltAdapter As OleDbDataAdapter
    Dim AltDataSet As New DataSet
    Dim AltViev As DataView

    Dim Altcmd As New OleDbCommand

    'Wert für Value Datenbank einlesen
    Public Wert As Integer

    'Variablen aus fremder Datenbank
    Dim Rufzeichen As String
    Dim Erweiterung As String
    Dim Datum As Date
    Dim Zeit As Date
    Dim Endzeit As Date
    Dim Name As String
    Dim QTH As String
    Dim Betriebsart As String
    Dim Frequenz As Integer
    Dim DOK As String
    Dim Locator As String
    Dim RSTan As String
    Dim RSTab As String
    Dim keineQSL As Boolean
    Dim QSLab As Boolean
    Dim qslan As Boolean
    Dim Bemerkung As String
    Dim W As Object

    Dim Zeile As String

    Public Sub Altöffnen()

        AltCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & Werte.Pfad

        Altcmd.Connection = AltCon

        AltDataSet.Clear()
        AltViev = Nothing

        AltCon.Open()

        AltAdapter = New OleDbDataAdapter("SELECT * FROM Daten", AltCon)
        ' A file without a Daten table makes Fill throw; AltCon is closed first, so the next Open works.
        Try
            AltAdapter.Fill(AltDataSet, "Daten")
        Catch
            AltCon.Close()
            Throw
        End Try
        AltViev = New DataView(AltDataSet.Tables("Daten"))
        ' The rows stay in AltDataSet after closing, and AltLaden reads them through AltViev.
        AltCon.Close()

        Werte.Anzahl = AltViev.Count() 'Anzahl der Datensätze

    End Sub

    Private Sub frmAlt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmdAnsicht.Visible = False '    button fehlerliste anzeigen freigeben

        Label1.Text = "" 'Label löschen
        Label2.Text = ""

        cmdOK.Visible = True 'Freigabe Button einlesen
        ProgressBar1.Value = 0
        cndAbbrechen.Text = "Abbrechen"

        openalt.Filter = "Logbuchsicherung(*.sic)|*.sic|Logbuch(*.mdb)|*.mdb| Alle(*.*)|*.*"

        openalt.FileName = ""
        openalt.Title = "altes Logbuch auswählen"

        ' Cancel closes the form, as there is no logbook to read.
        If openalt.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If

        Werte.Pfad = openalt.FileName

        'einlese Werte Nullen
        Werte.Fehler = 0
        Werte.SatzNR = 0

        Max() 'Maximalen Wert für neues Logbuch finden

        Altöffnen() ' alte Datenbank öffnen

        ProgressBar1.Maximum = Werte.Anzahl 'Anzahl der Sätze als Maximalwert für ProgressBar übernehmen

        Label2.Text = "Das alte Logbuch " & Werte.Pfad & "  mit " & Werte.Anzahl & " Datensetzen wurde Ausgewählt "

    End Sub

    Public Sub Max()
        ' Starting from 0 makes an empty logbook yield 0. Every NR must convert to Integer.
        Werte.SatzNR = 0  'Wert für Value auf Null dann Maximalen Wert für Value einlesen

        Dim Wert As Integer
        Dim Z As Integer
        For Z = 0 To My.Forms.frmHaupt.Wertviev.Table.Rows.Count - 1

            Wert = My.Forms.frmHaupt.Wertviev.Table.Rows(Z)("NR")
            If Werte.SatzNR < Wert Then Werte.SatzNR = Wert
        Next

    End Sub

    ''' <summary>
    ''' Copies every record of the old logbook into the new one, turning DBNull into empty text, 0
    ''' or a default date.
    ''' </summary>
    Public Sub AltLaden()

        Dim I As Integer
        Dim Fehlerhaft As Integer
        Dim Zeilefremd As DataRowView

        For I = 1 To Werte.Anzahl
            Fehlerhaft = 0
            Zeilefremd = AltViev(I - 1)

            W = Zeilefremd(0)
            Rufzeichen = W.ToString
            Rufzeichen = Trim(Rufzeichen)

            W = Zeilefremd(1)
            If IsDBNull(W) = True Then
                Erweiterung = ""
            Else
                W = Trim(W)
                Erweiterung = W
            End If

            W = Zeilefremd(2)
            If IsDBNull(W) = True Then
                ' Day and month are both 1, so the date order of the culture does not change this
                ' value.
                Datum = "01.01.1900"
            Else
                Datum = CDate(W)

            End If

            W = Zeilefremd(3)
            If IsDBNull(W) = True Then
                Zeit = "00:00:00"
            Else
                Zeit = CDate(W)
            End If

            W = Zeilefremd(4)
            If IsDBNull(W) = True Then
                ' A missing end time takes the start time, giving the contact no duration.
                Endzeit = Zeit
            Else
                Endzeit = CDate(W)
            End If

            W = Zeilefremd(5)
            If IsDBNull(W) = True Then
                Name = ""
            Else
                W = Trim(W)

                Name = W
            End If

            W = Zeilefremd(6)
            If IsDBNull(W) = True Then
                QTH = ""
            Else
                W = Trim(W)
                QTH = W
            End If

            W = Zeilefremd(7)
            If IsDBNull(W) = True Then
                Betriebsart = ""
            Else
                W = Trim(W)
                Betriebsart = W
            End If

            ' Frequency text that does not convert with CInt marks the record as faulty (Fehlerhaft = 1).
            W = Zeilefremd(8)
            If IsDBNull(W) = True Then
                Frequenz = 0
            Else
                W = Trim(W)
                Try
                    W = CInt(W)
                    Frequenz = W
                Catch ex As SystemException
                    Frequenz = 0
                    Fehlerhaft = 1
                End Try
            End If

            W = Zeilefremd(9)
            If IsDBNull(W) = True Then
                DOK = ""
            Else
                W = Trim(W)
                DOK = W
            End If

            W = Zeilefremd(10)
            If IsDBNull(W) = True Then
                Locator = ""
            Else
                W = Trim(W)
                Locator = W
            End If

            W = Zeilefremd(11)
            If IsDBNull(W) = True Then
                RSTan = ""
            Else
                W = Trim(W)
                RSTan = W
            End If

            W = Zeilefremd(12)
            If IsDBNull(W) = True Then
                RSTab = ""
            Else
                W = Trim(W)
                RSTab = W
            End If

            W = Zeilefremd(13)
            If IsDBNull(W) = True Then
                Bemerkung = ""
            Else
                W = Trim(W)
                Bemerkung = W
            End If

            ' Columns 14 to 16 are assigned without a DBNull check, so they must hold a value in
            ' every record.
            QSLab = Zeilefremd(14)
            qslan = Zeilefremd(15)
            keineQSL = Zeilefremd(16)

            If Fehlerhaft = 1 Then
                FehlerListe()
            Else
                Übernehmen()
            End If

            ProgressBar1.Value = I

        Next I

    End Sub

    ''' <summary>
    ''' Counts a failed record and appends it to Fehler.log in Werte.Ort.
    ''' </summary>
    Public Sub FehlerListe()
        Werte.Fehler = Werte.Fehler + 1
        My.Forms.frmHaupt.LogCon.Close()
        ' One semicolon-separated line per failed record: call sign, date, time, end time, name,
        ' QTH, frequency, mode.
        Zeile = Rufzeichen & ";" & Datum & ";" & Zeit & ";" & Endzeit & ";" & Name & ";" & QTH & ";" & Frequenz & ";" & Betriebsart
        Dim Schreiben As New System.IO.StreamWriter(Werte.Ort & "\Fehler.log", True)
        Schreiben.WriteLine(Zeile)
        Schreiben.Close()
    End Sub

    Public Sub Übernehmen()

        Dim text1 As String
        Dim text2 As String
        Dim text3 As String

        text1 = "insert into Daten "
        ' The column order here must match the value order in text3. RSTan goes into column RST,
        ' and QSLan comes before QSLab.
        text2 = "(NR, Rufzeichen, Erweiterung, Datum, Zeit, Endzeit, Name, QTH,  Frequenz, Betriebsart, DOK, Locator, RST, RSTab, QSLan, QSLab, keineQSL, Bemerkung " & _
        ") values ("
        ' Single quotes are doubled to escape them inside Jet text literals. Dates are joined in
        ' as text using the current culture, and Booleans become True or False.
        text3 = Werte.SatzNR & ", '" & Replace(Rufzeichen, "'", "''") & "', '" & Replace(Erweiterung, "'", "''") & "', '" & Datum & " ', '" & Zeit & "', '" & Endzeit & "', '" & _
            Replace(Name, "'", "''") & "', '" & Replace(QTH, "'", "''") & "'," & Frequenz & ", '" & Replace(Betriebsart, "'", "''") & "', '" & Replace(DOK, "'", "''") & "', '" & Replace(Locator, "'", "''") & "', '" & _
            Replace(RSTan, "'", "''") & "', '" & Replace(RSTab, "'", "''") & "'," & qslan & "," & QSLab & "," & keineQSL & ", '" & Replace(Bemerkung, "'", "''") & "' )"

        My.Forms.frmHaupt.LogCon.Open()
        My.Forms.frmHaupt.Logcmd.CommandText = text1 & text2 & text3
        Try
            Wert = My.Forms.frmHaupt.Logcmd.ExecuteNonQuery()
        Catch ex As SystemException
            ' Übernehmen opened LogCon and leaves early here, so FehlerListe must close it or the
            ' next Open fails on an already open connection.
            FehlerListe()
            Exit Sub
        End Try

        ' SatzNR grows only after a successful insert, so a failed record uses up no number and
        ' the new NR values stay without gaps.
        Werte.SatzNR = Werte.SatzNR + 1
        My.Forms.frmHaupt.LogCon.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.Cursor = Cursors.WaitCursor

        Werte.Fehler = 0

        cmdOK.Visible = False 'Button zum Start worden nicht mehr gebraucht

        Label1.Text = "Das alte logbuch wird eingelesen dies kann einige Minuten dauern!"

        ' Any row in the table means the logbook already has entries, also a single one with NR 0.
        If My.Forms.frmHaupt.Wertviev.Table.Rows.Count > 0 Then 'Abfrage ob das Logbuch schon Datensetze enthält
            MessageBox.Show("Sie können nur in eine leere Datenbank laden", " Achtung")

            Me.Close() 'Fenster zu

        Else

            ' The error file is opened for appending, so it is deleted here to hold only this
            ' run's failures.
            If System.IO.File.Exists(Werte.Ort & "\Fehler.log") = True Then 'Begin löschen der Datei Fehler.log wen vorhanden

                System.IO.File.Delete(Werte.Ort & "\Fehler.log") 'Ende löschen der ensprechenden Datei

            End If

            ' Numbering restarts at 0, so the imported records get NR 0, 1, 2 and so on.
            Werte.SatzNR = 0 'Wert Nullen CounterWert in LogbuchAllgemein

            AltLaden() 'Neues Logbuc anlegen

            Select Case Werte.Fehler 'Anzahl fehlerhafter datensätze anzeigen

                Case 0
                    Label1.Text = "alle  " & Werte.Anzahl & " eingelesen"

                Case 1
                    Label1.Text = Werte.Fehler & "  fehlerhafter Datensatz wurde ausgelassen !"

                    cmdAnsicht.Visible = True 'Button für Fehlerliste freigeben

                Case Else
                    Label1.Text = Werte.Fehler & "  fehlerhafte Datensätze wurde ausgelassen !"

                    cmdAnsicht.Visible = True
            End Select

            ' After the import the same button closes the form and refreshes the main window
            ' through Anzeigen.
            cndAbbrechen.Text = "Anzeigen" 'Button Abbrechne in Anzeigen ändern
            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub cndAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cndAbbrechen.Click
        Me.Close()

        My.Forms.frmHaupt.Anzeigen()

    End Sub

    Private Sub cmdAnsicht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnsicht.Click
        frmfehlerliste.Show()
    End Sub

End Class
