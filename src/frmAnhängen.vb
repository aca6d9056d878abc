Imports System.Data.OleDb

Public Class frmAnhängen

    'Verbindung zum anzuhängenden Logbuch
    Dim AnCon As New OleDbConnection
    Dim AnAdapter As OleDbDataAdapter
    Dim AnDataSet As New DataSet
    Dim AnViev As DataView

    Private Anzahl As Integer

    Private Sub frmAnhängen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdFehler.Visible = False
        OpenLog.Filter = "Logbuch(*.mdb)|*.mdb|Logbuchsicherung(*.sic)|*.sic| Alle(*.*)|*.*"
        OpenLog.FileName = ""
        OpenLog.Title = "Logbuch zum Anhängen auswählen"
        If OpenLog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Close()
            Exit Sub
        End If
        AnCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & OpenLog.FileName
        AnDataSet.Clear()
        AnCon.Open()
        AnAdapter = New OleDbDataAdapter("SELECT * FROM Daten", AnCon)
        AnAdapter.Fill(AnDataSet, "Daten")
        AnViev = New DataView(AnDataSet.Tables("Daten"))
        AnCon.Close()
        proAnhängen.Value = 0
        proAnhängen.Maximum = AnViev.Count
        cmdOK.Visible = True
        cmdAbbrechen.Text = "Abbrechen"
        Me.Text = "Logbuch  " + OpenLog.SafeFileName + "  mit " + CStr(AnViev.Count) + "  Datensätzen kann angehängt werden"
        ' FehlerListe appends, so the old list goes and only this run's failures are collected.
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
        For i As Integer = 0 To AnViev.Count - 1
            Dim Zeile As DataRowView = AnViev(i)
            Dim Satz As DBW
            ' Text columns may be empty (DBNull), they become ""; a date or Yes/No column without a
            ' value cannot be taken and the record goes into the error list.
            Try
                Satz.Rufzeichen = Zeile(1).ToString
                Satz.Erweiterung = Zeile(2).ToString
                Satz.Datum = Zeile(3)
                Satz.Zeit = Zeile(4)
                Satz.Endzeit = Zeile(5)
                Satz.Name = Zeile(6).ToString
                Satz.QTH = Zeile(7).ToString
                Satz.Frequenz = Zeile(8).ToString
                Satz.Mode = Zeile(9).ToString
                Satz.DOK = Zeile(10).ToString
                Satz.Locator = Zeile(11).ToString
                Satz.RSTan = Zeile(12).ToString
                Satz.RSTab = Zeile(13).ToString
                Satz.Bemerkung = Zeile(14).ToString
                Satz.QSLan = Zeile(15)
                Satz.QSLab = Zeile(16)
                Satz.KeineQSL = Zeile(17)
                If Anhängen(Satz) Then Anzahl += 1
            Catch ex As InvalidCastException
                FehlerListe(String.Join(";", Zeile.Row.ItemArray))
            End Try
            proAnhängen.Value = i + 1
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
    ''' Writes Satz with NR SatzNR into the open logbook and raises SatzNR, unless a QSO with the
    ''' same callsign, date and start time is logged already. Also used by frmAdif. Returns True
    ''' when the record was written; a failed insert goes into the error list.
    ''' </summary>
    Friend Function Anhängen(ByVal Satz As DBW) As Boolean
        For Each Zeile As DataRow In frmHaupt.LogViev.Table.Rows
            If Zeile(1).ToString = Satz.Rufzeichen AndAlso CDate(Zeile(3)).Date = Satz.Datum.Date AndAlso CDate(Zeile(4)).TimeOfDay = Satz.Zeit.TimeOfDay Then Return False
        Next
        frmHaupt.LogCon.Open()
        frmHaupt.Logcmd.CommandText = "insert into Daten (NR, Rufzeichen, Erweiterung, Datum, Zeit, Endzeit, Name, QTH, Frequenz, Betriebsart, DOK, Locator, RST, RSTab, QSLan, QSLab, keineQSL, Bemerkung ) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"
        ' OLE DB binds by order, so the values follow the column list above.
        frmHaupt.Logcmd.Parameters.Clear()
        frmHaupt.Logcmd.Parameters.AddWithValue("?", SatzNR)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Rufzeichen)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Erweiterung)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Datum.ToString("d"))
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Zeit.ToString("T"))
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Endzeit.ToString("T"))
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Name)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.QTH)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Frequenz)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Mode)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.DOK)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Locator)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.RSTan)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.RSTab)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.QSLan)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.QSLab)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.KeineQSL)
        frmHaupt.Logcmd.Parameters.AddWithValue("?", Satz.Bemerkung)
        Try
            frmHaupt.Logcmd.ExecuteNonQuery()
        Catch ex As SystemException
            FehlerListe(Satz.Rufzeichen & ";" & Satz.Datum.ToString("d") & ";" & Satz.Zeit.ToString("T") & ";" & Satz.Endzeit.ToString("T") & ";" & Satz.Name & ";" & Satz.QTH & ";" & Satz.Frequenz & ";" & Satz.Mode)
            Return False
        Finally
            frmHaupt.Logcmd.Parameters.Clear()
            frmHaupt.LogCon.Close()
        End Try
        ' The row also goes into the loaded table, so the next record is checked against it; the
        ' caller reads the list again at the end.
        frmHaupt.LogViev.Table.Rows.Add(SatzNR, Satz.Rufzeichen, Satz.Erweiterung, Satz.Datum, Satz.Zeit, Satz.Endzeit, Satz.Name, Satz.QTH, Satz.Frequenz, Satz.Mode, Satz.DOK, Satz.Locator, Satz.RSTan, Satz.RSTab, Satz.Bemerkung, Satz.QSLan, Satz.QSLab, Satz.KeineQSL)
        SatzNR += 1
        Return True
    End Function

    ''' <summary>
    ''' Counts a failed record and appends its line to Fehler.log in Ort; also used by frmAdif.
    ''' </summary>
    Public Sub FehlerListe(ByVal Fehlertext As String)
        Fehler += 1
        Dim writeF As New System.IO.StreamWriter(Ort + "\Fehler.log", True)
        writeF.WriteLine(Fehlertext)
        writeF.Close()
    End Sub

    Private Sub cmdFehler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFehler.Click
        frmfehlerliste.ShowDialog()
    End Sub
End Class
