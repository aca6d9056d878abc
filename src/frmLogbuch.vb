' Manages the register of logbooks kept in the Daten table of the Jet database LOG.mdb in the
' folder Ort, shown in the grid DaGrLogbuch. Anzeigen reloads the table into a DataView bound to
' the grid, and it runs after every insert or delete. Neu takes the next number from Maxwert,
' inserts a row, then creates the logbook's .mdb from Leer.mdb and, if needed, a MixW log file.
' DbLöschen and the Übernehmen button both read the selected row and compare its stored password
' with the Passwort field after frmPasswort closes. The letzte flag, set when the active logbook
' is deleted, stops the cancel button from closing the form until another logbook is taken over.
Imports System.Data.OleDb
Imports System.IO
Public Class frmLogbuch

    ''' <summary>
    ''' Anzeigen, Neu and DbLöschen share this connection and command, and each opens and closes the
    ''' connection around a single operation.
    ''' </summary>
    Public BankCon As New OleDbConnection
    Public BankAdapter As OleDbDataAdapter
    Public BankDataSet As New DataSet
    Public BankViev As DataView
    Public Bankcmd As New OleDbCommand

    ''' <summary>
    ''' Set by Maxwert to one above the highest NR: for NR values 1 and 3 it becomes 4, and for an
    ''' empty table it becomes 1.
    ''' </summary>
    Public MaxNR As Integer
    ''' <summary>
    ''' Neu uses these values for the new row, storing Nothing as an empty string for the call sign
    ''' and password.
    ''' </summary>
    Public NeuRufzeichen As String
    Public NeuPasswort As String
    Public neuDatei As String
    ''' <summary>
    ''' When True, Neu also creates an empty MixW&lt;call sign&gt;.log file.
    ''' </summary>
    Public MixW As Boolean
    Public Passwort As String
    ''' <summary>
    ''' True after the active logbook is deleted, which blocks cmdAbbrechen. cmdÜbernehmen sets it
    ''' back to False.
    ''' </summary>
    Dim letzte As Boolean

    Public Sub Anzeigen()
        BankCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " + Ort + "\LOG.mdb"
        Bankcmd.Connection = BankCon
        ' Clearing first keeps repeated calls from piling up rows in the reused DataSet.
        BankDataSet.Clear()
        BankViev = Nothing
        BankCon.Open()
        BankAdapter = New OleDbDataAdapter("SELECT * FROM Daten", BankCon)
        BankAdapter.Fill(BankDataSet, "Daten")
        BankViev = New DataView(BankDataSet.Tables("Daten"))
        BankCon.Close()
        ' Binding after Close works because the DataSet holds its own copy of the rows.
        DaGrLogbuch.DataSource = BankViev

    End Sub
    ''' <summary>
    ''' Reads BankViev, so Anzeigen must have run first, and the result reflects only the rows
    ''' loaded at that point.
    ''' </summary>
    Public Sub Maxwert()
        Dim Zeilen As Integer, I As Integer, Nr As Integer
        MaxNR = 0
        Zeilen = BankViev.Table.Rows.Count
        For I = 0 To Zeilen - 1
            Nr = BankViev.Table.Rows(I).Item("NR")
            If MaxNR < Nr Then MaxNR = Nr
        Next I
        MaxNR = MaxNR + 1
    End Sub
    Public Sub DbLöschen()
        Dim Antwort, Zeile, Nr, Zeilen As Integer, Logbuch, Kennwort, Rufz As String
        Dim Merk As DataGridViewCell

        Antwort = MessageBox.Show("Das Logbuch  wirklich Löschen?", "Frage", MessageBoxButtons.YesNo)
        If Antwort = DialogResult.No Then Exit Sub
        Merk = DaGrLogbuch.CurrentCell
        ' An empty list has no current cell.
        If Merk Is Nothing Then Exit Sub
        Zeile = Merk.RowIndex
        ' The cell indexes follow the Daten column order: NR, Rufzeichen, Passwort, then Name,
        ' which holds the logbook file name.
        Nr = DaGrLogbuch.Rows(Zeile).Cells(0).Value
        Rufz = DaGrLogbuch.Rows(Zeile).Cells(1).Value
        Logbuch = DaGrLogbuch.Rows(Zeile).Cells(3).Value
        Kennwort = DaGrLogbuch.Rows(Zeile).Cells(2).Value
        Zeilen = DaGrLogbuch.Rows.Count
        frmPasswort.ShowDialog()
        If Passwort <> Kennwort Then
            MessageBox.Show("Das Passwort ist Falsch, Löschen wird abgebrochen !")
            Exit Sub
        End If
        ' With a single row left, Begin.dat is also deleted. Otherwise, deleting the active call
        ' sign sets letzte, which forces the user to take over another logbook.
        If Zeilen = 1 Then
            Select Case MessageBox.Show("Sie löschen das letzte Logbuch  wirklich Löschen?", "Achtung!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Yes
                    File.Delete(Ort + "\Begin.dat")
            End Select

        ElseIf Einstellung.Rufzeichen = Rufz Then
            Select Case MessageBox.Show("Sie löschen das aktuelle Logbuch  wirklich Löschen?", "Achtung!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Yes
                    MessageBox.Show("Sie müssen nach dem Löschen ein anderes Logbuch übernehmen!", "Achtung!")
                    letzte = True
            End Select
        End If

        BankCon.Open()
        Bankcmd.CommandText = "delete from Daten where NR =" & Nr
        Anzahl = Bankcmd.ExecuteNonQuery
        BankCon.Close()
        ' The row is already gone at this point, so answering No keeps the logbook files on disk.
        Antwort = MessageBox.Show("auch die Datenbanken Löschen?", "Frage", MessageBoxButtons.YesNo)
        If Antwort = DialogResult.Yes Then
            If File.Exists(Ort + "\" + Logbuch) Then File.Delete(Ort + "\" + Logbuch)
            File.Delete(Ort + "\" + Logbuch)
            If File.Exists(Ort + "\MixW" + Rufz + ".log") Then File.Delete(Ort + "\MixW" + Rufz + ".log")
            If File.Exists(Ort + "\" + Rufz + "DOK.dat") Then File.Delete(Ort + "\" + Rufz + "DOK.dat")
            If File.Exists(Ort + "\" + Rufz + "DXCC.dat") Then File.Delete(Ort + "\" + Rufz + "DXCC.dat")

        End If
        Anzeigen()

    End Sub
    Public Sub Neu()
        Dim sql1, sql2, sql3 As String

        ' The NR is written as a literal into the SQL, and the other values go in as parameters.
        Maxwert()
        sql1 = "insert into Daten "
        sql2 = "(NR, Rufzeichen, Passwort, Name ) values ("
        sql3 = MaxNR & ", ?, ?, ?)"
        BankCon.Open()
        Bankcmd.CommandText = sql1 & sql2 & sql3
        ' OleDb binds ? placeholders by position, so the order of AddWithValue must match the
        ' column list, and the names are ignored.
        Bankcmd.Parameters.Clear()
        Bankcmd.Parameters.AddWithValue("@Rufzeichen", If(NeuRufzeichen, ""))
        Bankcmd.Parameters.AddWithValue("@Passwort", If(NeuPasswort, ""))
        ' The stored name is the call sign plus .mdb, the same file that is copied from Leer.mdb
        ' below.
        Bankcmd.Parameters.AddWithValue("@Name", NeuRufzeichen & ".mdb")
        Anzahl = Bankcmd.ExecuteNonQuery
        Bankcmd.Parameters.Clear()
        BankCon.Close()
        Anzeigen()
        frmLogAuswahl.ShowDialog()
        ' The copy happens only when the file is missing, so an existing logbook database is never
        ' overwritten.
        If Not File.Exists(Ort + "\" + NeuRufzeichen + ".mdb") Then File.Copy(Ort + "\Leer.mdb", Ort + "\" + NeuRufzeichen + ".mdb")
        If MixW Then
            If Not File.Exists(Ort + "\MixW" + NeuRufzeichen + ".log") Then
                ' Close releases the handle that File.Create leaves open.
                File.Create(Ort + "\MixW" + NeuRufzeichen + ".log").Close()
            End If
        End If
    End Sub

    Private Sub frmLogbuch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Anzeigen()
        ' Hides the NR and Passwort columns. These indexes depend on the Daten column order.
        DaGrLogbuch.Columns(2).Visible = False
        DaGrLogbuch.Columns(0).Visible = False
        DaGrLogbuch.Columns(1).Width = 120
        DaGrLogbuch.Columns(3).Width = 250
    End Sub
    Private Sub cmdAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbrechen.Click

        If letzte Then
            MessageBox.Show("Sie müssen nach dem Löschen ein anderes Logbuch übernehmen!", "Achtung!")
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub cmdNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNeu.Click

        ' Neu runs however the dialog was closed.
        frmNeu.ShowDialog()
        Neu()
    End Sub

    Private Sub cmdLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLöschen.Click
        DbLöschen()

    End Sub

    Private Sub cmdÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdÜbernehmen.Click
        Dim Merk As DataGridViewCell
        Dim Zeile, Nr, Anzahl As Integer
        Dim Datei, Rufz, Kennwort As String

        Merk = DaGrLogbuch.CurrentCell
        If Merk Is Nothing Then Exit Sub
        Zeile = Merk.RowIndex
        Nr = DaGrLogbuch.Rows(Zeile).Cells(0).Value
        Rufz = DaGrLogbuch.Rows(Zeile).Cells(1).Value
        Datei = DaGrLogbuch.Rows(Zeile).Cells(3).Value
        Kennwort = DaGrLogbuch.Rows(Zeile).Cells(2).Value
        Anzahl = DaGrLogbuch.Rows.Count
        frmPasswort.ShowDialog()
        If Passwort <> Kennwort Then
            MessageBox.Show("Das Passwort ist Falsch, Übernehmen wird Abgebrochen !")
            Exit Sub
        End If
        ' The settings change before the main form refreshes, so the main form and the DXCC load
        ' use the chosen logbook.
        Einstellung.Rufzeichen = Rufz
        Einstellung.Logbuch = Datei
        letzte = False
        Me.Close()
        frmHaupt.Anzeigen()
        frmHaupt.Aktualisieren()
        DatenSich_Lad.DXCCLaden()

    End Sub
End Class
