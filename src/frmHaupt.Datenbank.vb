' Keeps the QSO log in the Daten table of a Jet database in step with the form. Anzeigen loads the
' whole table into LogDataSet and binds the grid to LogViev. Neu, DbLöschen, DBAndern and
' DBDrucken each open and close the shared LogCon around one Logcmd, and Neu and DbLöschen reload
' through Anzeigen afterwards. Editing takes two steps: Ändern copies the selected row into the
' fields and keeps its NR in DBWerte.SatzNr, and DBAndern later writes DBWerte back to that NR.
' Searches put a RowFilter on LogViev for the field named by Sel, while the load and close
' handlers restore and save settings, grid and window size.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class frmHaupt
    Inherits System.Windows.Forms.Form

    ''Druckbefehle

    Sub Neu()
        Überprüfen()
        ' When Fehler is set, Überprüfen has already shown its message and moved the focus, so the
        ' QSO is neither looked up nor written.
        If Fehler = True Then Exit Sub
        ' The prefix and DOK lookups read the form fields, so they run before the insert and
        ' before Löschen at the end.
        If Werte.Einstellung.Stati = False Then
            ' The first three characters of the call sign; a shorter call sign is taken whole.
            DXCC.Kenner = Mid(txtRufzeichen.Text, 1, 3) 'Rufzeichen 3 Stellig
            DXCC.KennerSuchen()
            Statistig.DXCCSuchen()
            ' An empty DOK field is not passed to the DOK statistics.
            If txtDok.Text <> "" Then
                Statistig.DOKNeu = txtDok.Text
                Statistig.DOKSuchen()
            End If
        End If
        ' Maxwert counts up from the current SatzNR, which the reset after each insert leaves at
        ' 0.
        Maxwert()
        Dim TBH As String
        Dim Daten As String

        TBH = "insert into Daten "
        ' NR goes into the SQL text as a number, and every other column gets a ? placeholder;
        ' OleDb binds these by position only, so the AddWithValue calls below must keep this
        ' column order exactly.
        Daten = "(NR, Rufzeichen, Erweiterung, Datum, Zeit, Endzeit, Name, QTH, " & _
            " Frequenz, Betriebsart, DOK, Locator, RST, RSTab, QSLan, QSLab, keineQSL, Bemerkung ) values (" & _
        SatzNR & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

        LogCon.Open()
        Logcmd.CommandText = TBH & Daten
        ' Clearing first drops parameters left over from an earlier command on the shared Logcmd.
        Logcmd.Parameters.Clear()
        Logcmd.Parameters.AddWithValue("?", txtRufzeichen.Text)
        Logcmd.Parameters.AddWithValue("?", txtErweiterung.Text)
        Logcmd.Parameters.AddWithValue("?", txtDatum.Text)
        Logcmd.Parameters.AddWithValue("?", txtZeit.Text)
        Logcmd.Parameters.AddWithValue("?", txtEndZeit.Text)
        Logcmd.Parameters.AddWithValue("?", txtName.Text)
        Logcmd.Parameters.AddWithValue("?", txtQTH.Text)
        Logcmd.Parameters.AddWithValue("?", cboFrequenz.Text)
        Logcmd.Parameters.AddWithValue("?", cboBetriebsart.Text)
        Logcmd.Parameters.AddWithValue("?", txtDok.Text)
        Logcmd.Parameters.AddWithValue("?", txtLocator.Text)
        Logcmd.Parameters.AddWithValue("?", txtRSTan.Text)
        Logcmd.Parameters.AddWithValue("?", txtRSTab.Text)
        ' The three check boxes go in as Booleans for QSLan, QSLab and keineQSL.
        Logcmd.Parameters.AddWithValue("?", chkan.Checked)
        Logcmd.Parameters.AddWithValue("?", chkab.Checked)
        Logcmd.Parameters.AddWithValue("?", chkkeine.Checked)
        Logcmd.Parameters.AddWithValue("?", txtBemerkung.Text)
        ' A failed insert still closes LogCon, so the next Open works.
        Try
            Anzahl = Logcmd.ExecuteNonQuery()
        Finally
            Logcmd.Parameters.Clear()
            LogCon.Close()
        End Try

        ' Resetting to 0 lets the next Maxwert start again from the table's highest NR; with NR
        ' values 3, 7 and 5, the next insert gets 8.
        SatzNR = 0 'Leerer Satz

        ' The reload shows the new row in the grid and puts its NR into Wertviev for the next
        ' Maxwert.
        Anzeigen()
        Aktualisieren()
        Löschen()
    End Sub

    ''' <summary>
    ''' Deletes the row under the grid's current cell after a Yes/No question. Cell 0 holds the
    ''' hidden NR, and the local SatzNR shadows the form field, so Maxwert's counter is left
    ''' untouched.
    ''' </summary>
    Sub DbLöschen()
        ''Zeile ist aktiv
        ''Zeile wird festgestellt
        Dim MessageBoxResult As DialogResult = MessageBox.Show("Das QSO  wirklich Löschen?", _
                       "Frage", MessageBoxButtons.YesNo)
        If MessageBoxResult = DialogResult.No Then Exit Sub
        Dim Zelle As DataGridViewCell = DaGrListe.CurrentCell
        ' An empty grid has no current cell, so nothing is deleted.
        If Zelle Is Nothing Then Exit Sub
        Dim Zeile As Integer = Zelle.RowIndex
        Dim SatzNR As Integer = CInt(DaGrListe.Rows(Zeile).Cells(0).Value)
        LogCon.Open()
        Logcmd.CommandText = "delete from Daten where NR =" & SatzNR
        Anzahl = Logcmd.ExecuteNonQuery()
        LogCon.Close()
        ' The reload also clears any search filter, so the full list comes back.
        Anzeigen()
        Aktualisieren()
    End Sub

    ''' <summary>
    ''' Starts an edit by copying the selected grid row into the entry fields. The clock timer is
    ''' stopped while editing, and DBAndern or cmdLöschen_Click starts it again.
    ''' </summary>
    Sub Ändern()
        ' An empty list has no current cell and nothing to change.
        If DaGrListe.CurrentCell Is Nothing Then Exit Sub
        Löschen()
        timZeit.Stop()
        Dim Zelle As Object = DaGrListe.CurrentCell
        Dim ZE As Integer = Zelle.RowIndex
        DBWerte.SatzNr = CInt(DaGrListe.Rows(ZE).Cells(0).Value)

        ' Cell indices follow the column order of SELECT * on Daten. Cells 1 to 13 match the
        ' insert list, then 14 is Bemerkung and 15 to 17 are the QSL flags, whereas Bemerkung
        ' comes last in the insert list.
        txtRufzeichen.Text = DaGrListe.Rows(ZE).Cells(1).Value
        txtErweiterung.Text = DaGrListe.Rows(ZE).Cells(2).Value
        txtDatum.Text = DaGrListe.Rows(ZE).Cells(3).Value
        txtZeit.Text = DaGrListe.Rows(ZE).Cells(4).Value
        txtEndZeit.Text = DaGrListe.Rows(ZE).Cells(5).Value
        txtName.Text = DaGrListe.Rows(ZE).Cells(6).Value
        txtQTH.Text = DaGrListe.Rows(ZE).Cells(7).Value
        cboBetriebsart.Text = DaGrListe.Rows(ZE).Cells(9).Value
        cboFrequenz.Text = DaGrListe.Rows(ZE).Cells(8).Value
        txtDok.Text = DaGrListe.Rows(ZE).Cells(10).Value
        txtLocator.Text = DaGrListe.Rows(ZE).Cells(11).Value
        txtRSTan.Text = DaGrListe.Rows(ZE).Cells(12).Value
        txtRSTab.Text = DaGrListe.Rows(ZE).Cells(13).Value
        txtBemerkung.Text = DaGrListe.Rows(ZE).Cells(14).Value
        chkkeine.Checked = CType(DaGrListe.Rows(ZE).Cells(17).Value, Boolean)
        chkan.Checked = CType(DaGrListe.Rows(ZE).Cells(15).Value, Boolean)
        chkab.Checked = CType(DaGrListe.Rows(ZE).Cells(16).Value, Boolean)
        ' These captions mark edit mode; cmdLöschen_Click checks Speichern and restores both
        ' captions when the edit is cancelled.
        cmdÜbernehmen.Text = "Speichern"
        cmdLöschen.Text = "Abbrechen"
    End Sub

    ''' <summary>
    ''' The database file is Einstellung.Logbuch in the folder Ort, which Load sets to the current
    ''' directory. Wertviev is rebuilt on each call over the same table, and Maxwert reads its rows.
    ''' </summary>
    Sub Anzeigen()
        LogCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & _
                               Ort & "\" & Einstellung.Logbuch

        Logcmd.Connection = LogCon
        ' Fill adds to the existing table, so clearing first keeps a reload from stacking the rows
        ' twice.
        LogDataSet.Clear()
        ' Monos DataGridView baut zu jeder neuen Datenquelle die Spalten neu auf (Breiten, Formate und
        ' die verborgene NR gingen verloren); LogViev wird daher nur einmal angelegt und sonst nur
        ' vom Suchfilter befreit.
        If LogViev IsNot Nothing Then LogViev.RowFilter = ""

        LogCon.Open()
        LogAdapter = New OleDbDataAdapter("SELECT * FROM Daten", LogCon)
        LogAdapter.Fill(LogDataSet, "Daten")
        If LogViev Is Nothing Then LogViev = New DataView(LogDataSet.Tables("Daten"))
        Wertviev = New DataView(LogDataSet.Tables("Daten"))
        LogCon.Close()
        ' The sort is set on LogViev before it becomes the DataSource, so the newest QSO is at the
        ' top as soon as the grid shows.
        Aktualisieren()
        DaGrListe.DataSource = LogViev
    End Sub

    ''' <summary>
    ''' Leaves SatzNR one above the largest NR of the loaded table; for an empty table, with SatzNR
    ''' at 0, the result is 1. A value already in SatzNR that is larger than every NR is kept and
    ''' only incremented.
    ''' </summary>
    Sub Maxwert()
        Dim a As Integer
        Dim m As Integer = Wertviev.Table.Rows.Count
        For i As Integer = 0 To m - 1
            ' Rows of the underlying Table are read, so a filter on a view hides no NR.
            a = CInt(Wertviev.Table.Rows(i)("NR"))

            If SatzNR < a Then SatzNR = a
        Next
        SatzNR = SatzNR + 1
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order: call sign, date, start time and frequency. The first
    ''' failure shows a message, sets Fehler, focuses that field and stops, so only one problem is
    ''' reported per attempt. Callers read Fehler afterwards.
    ''' </summary>
    Sub Überprüfen()
        Fehler = False
        'Rufzeichen
        If txtRufzeichen.Text = "" Then
            MessageBox.Show("Sie müssen ein Rufzeichen eingeben", _
                                    " Achtung", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            Fehler = True
            txtRufzeichen.Focus()
            Exit Sub
        End If

        ' IsDate accepts any text that converts to a date under the current culture.
        If IsDate(txtDatum.Text) = False Then
            MessageBox.Show("Sie müssen ein Datum eingeben", _
                                    " Achtung", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            Fehler = True
            txtDatum.Focus()
            Exit Sub
        End If
        ' IsDate also accepts a bare time such as 14:30, so a time alone passes.
        If IsDate(txtZeit.Text) = False Then
            MessageBox.Show("Sie müssen eine Zeit eingeben", _
                        " Achtung", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
            Fehler = True
            txtZeit.Focus()
            Exit Sub
        End If

        If cboFrequenz.Text = "" Then
            MessageBox.Show("Sie müssen eine Frequenz eingeben", _
                        " Achtung", MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
            Fehler = True
            cboFrequenz.Focus()
            Exit Sub
        End If
        ' A missing or invalid end time is not an error: it takes the start time, so both become
        ' 14:30, for example.
        If IsDate(txtEndZeit.Text) = False Then
            txtEndZeit.Text = txtZeit.Text
        End If

    End Sub

    ''' <summary>
    ''' Copies grid row RowWert into DBWerte with the same cell indices as Ändern; the date and time
    ''' cells go through CDate.
    ''' </summary>
    Sub DBWLaden()
        DBWerte.SatzNr = CInt(DaGrListe.Rows(RowWert).Cells(0).Value)
        DBWerte.Rufzeichen = DaGrListe.Rows(RowWert).Cells(1).Value
        DBWerte.Erweiterung = DaGrListe.Rows(RowWert).Cells(2).Value
        DBWerte.Datum = CDate(DaGrListe.Rows(RowWert).Cells(3).Value)
        DBWerte.Zeit = CDate(DaGrListe.Rows(RowWert).Cells(4).Value)
        DBWerte.Endzeit = CDate(DaGrListe.Rows(RowWert).Cells(5).Value)
        DBWerte.Name = DaGrListe.Rows(RowWert).Cells(6).Value
        DBWerte.QTH = DaGrListe.Rows(RowWert).Cells(7).Value
        DBWerte.Frequenz = DaGrListe.Rows(RowWert).Cells(8).Value
        DBWerte.Mode = DaGrListe.Rows(RowWert).Cells(9).Value
        DBWerte.DOK = DaGrListe.Rows(RowWert).Cells(10).Value
        DBWerte.Locator = DaGrListe.Rows(RowWert).Cells(11).Value
        DBWerte.RSTan = DaGrListe.Rows(RowWert).Cells(12).Value
        DBWerte.RSTab = DaGrListe.Rows(RowWert).Cells(13).Value
        DBWerte.Bemerkung = DaGrListe.Rows(RowWert).Cells(14).Value

        DBWerte.QSLan = CType(DaGrListe.Rows(RowWert).Cells(15).Value, Boolean)
        ' QSLab is read from the grid only when DruckAuswa is 1; for every other value it is set
        ' to True.
        DBWerte.QSLab = True
        If DruckAuswa = 1 Then
            DBWerte.QSLab = CType(DaGrListe.Rows(RowWert).Cells(16).Value, Boolean)
        End If
        DBWerte.KeineQSL = CType(DaGrListe.Rows(RowWert).Cells(17).Value, Boolean)
    End Sub

    ''' <summary>
    ''' Uses the form-level SatzNR, not DBWerte.SatzNr, so SatzNR must name the target row before
    ''' the call; both values are written straight into the SQL text.
    ''' </summary>
    Sub DBDrucken()
        LogCon.Open()
        Logcmd.CommandText = "UPDATE Daten SET  QSLab = " & DruckEintrag & " WHERE NR = " & SatzNR
        Anzahl = Logcmd.ExecuteNonQuery()
        LogCon.Close()
    End Sub

    ''' <summary>
    ''' Writes every DBWerte field back to the row whose NR is DBWerte.SatzNr. Text fields that are
    ''' Nothing are sent as empty strings, and the three dates go in as text through CStr in the
    ''' current culture's format. Afterwards the timer restarts if the menu reads Echtzeit aus.
    ''' </summary>
    Sub DBAndern()
        LogCon.Open()
        Dim TBH As String = "update Daten set "
        ' The SET list ends with a space that keeps the appended where clause apart. Betriebsart
        ' comes before Frequenz here, so Mode must be added before Frequenz below.
        Dim Daten As String = "Rufzeichen = ?, Erweiterung = ?" & _
              " , Datum = ? , Zeit = ?" & _
             ", Endzeit = ? , Name = ? , QTH = ?" & _
          " , Betriebsart = ? , Frequenz = ? , DOK = ?" & _
          " , Locator = ? , RST = ? , RSTab = ?" & _
          ", QSLan = ?, QSLab = ?, KeineQSL = ? , Bemerkung = ? "
        Dim Ende As String = "where NR =" & DBWerte.SatzNr
        Logcmd.CommandText = TBH & Daten & Ende
        Logcmd.Parameters.Clear()
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Rufzeichen, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Erweiterung, ""))
        Logcmd.Parameters.AddWithValue("?", CStr(DBWerte.Datum))
        Logcmd.Parameters.AddWithValue("?", CStr(DBWerte.Zeit))
        Logcmd.Parameters.AddWithValue("?", CStr(DBWerte.Endzeit))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Name, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.QTH, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Mode, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Frequenz, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.DOK, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Locator, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.RSTan, ""))
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.RSTab, ""))
        Logcmd.Parameters.AddWithValue("?", DBWerte.QSLan)
        Logcmd.Parameters.AddWithValue("?", DBWerte.QSLab)
        Logcmd.Parameters.AddWithValue("?", DBWerte.KeineQSL)
        Logcmd.Parameters.AddWithValue("?", If(DBWerte.Bemerkung, ""))
        Anzahl = Logcmd.ExecuteNonQuery()
        Logcmd.Parameters.Clear()
        LogCon.Close()
        If mnuEchtzeit.Text = "Echtzeit aus" Then timZeit.Start()
        cmdLöschen.Text = "Löschen"
        Löschen()
    End Sub

    ''' <summary>
    ''' The title counts only the rows LogViev shows, and the sort by date and then time, both
    ''' descending, puts the newest QSO first.
    ''' </summary>
    Sub Aktualisieren()
        'Anzahl der Datensätze Laden
        ' The count follows the current RowFilter, so after a search the title shows the matches
        ' only.
        Text = "Logbuch für " & Einstellung.Rufzeichen & " mit " & LogViev.Count & " QSO's"
        LogViev.Sort = "Datum DESC,Zeit DESC "
    End Sub

    ''' <summary>
    ''' Builds the filter expression Suchwert for the field numbered by Sel and runs Suchen; a Sel
    ''' value without a case does nothing.
    ''' </summary>
    Sub SuchEinstellung()
        ' Sel holds the number of the field that last had focus. F12 searches on that field.
        ' Apostrophes in the text are doubled, so they stay inside the filter's quotes.
        Select Case Sel
            Case 1
                Suchwert = "Rufzeichen = '" & Replace(txtRufzeichen.Text, "'", "''") & "'"
            Case 2
                Suchwert = "Erweiterung = '" & Replace(txtErweiterung.Text, "'", "''") & "'"
            Case 3
                ' Date text goes into the filter exactly as typed.
                Suchwert = "Datum = '" & txtDatum.Text & "'"
            Case 4
                ' The time is prefixed with 30.12.1899, the base date under which Jet keeps a time
                ' of day, so a typed 14:30 is compared as 30.12.1899 14:30.
                Suchwert = "Zeit = '30.12.1899 " & txtZeit.Text & "'"
            Case 5
                Suchwert = "Endzeit = '30.12.1899 " & txtEndZeit.Text & "'"
            Case 6
                Suchwert = "Name = '" & Replace(txtName.Text, "'", "''") & "'"
            Case 7
                Suchwert = "QTH = '" & Replace(txtQTH.Text, "'", "''") & "'"
            Case 8
                Suchwert = "Betriebsart = '" & Replace(cboBetriebsart.Text, "'", "''") & "'"
            Case 9
                Suchwert = "Frequenz = '" & Replace(cboFrequenz.Text, "'", "''") & "'"

            Case 10
                Suchwert = "DOK = '" & Replace(txtDok.Text, "'", "''") & "'"
            Case 11
                Suchwert = "Locator = '" & Replace(txtLocator.Text, "'", "''") & "'"
            Case 12
                Suchwert = "RST = '" & Replace(txtRSTan.Text, "'", "''") & "'"
            Case 13
                Suchwert = "RSTab = '" & Replace(txtRSTab.Text, "'", "''") & "'"
            Case 15
                ' CStr of a Boolean yields True or False, which the filter syntax reads as a
                ' literal, as in QSLan = True.
                Suchwert = "QSLan = " & CStr(chkan.Checked)
            Case 16
                Suchwert = "QSLab = " & CStr(chkab.Checked)
            ' Case 14 is KeineQSL and case 17 is Bemerkung, so this numbering does not follow the
            ' grid's cell order.
            Case 14
                Suchwert = "KeineQSL = " & CStr(chkkeine.Checked)

            Case 17
                Suchwert = "Bemerkung = '" & Replace(txtBemerkung.Text, "'", "''") & "'"

            Case Else
                Exit Sub
        End Select
        Suchen()
    End Sub

    Sub Suchen()
        ' The grid bound to LogViev shows only the matching rows.
        LogViev.RowFilter = Suchwert
        Aktualisieren()
        ' When no row matches, Anzeigen clears the filter, so the full list comes back. On the
        ' call sign auto search only Rufsu is set, and the caller shows its own message.
        If LogViev.Count = 0 Then
            ' ruf is True only during the auto search from txtRufzeichen_KeyDown, which reads
            ' Rufsu afterwards and resets it.
            If ruf = True Then
                Rufsu = True
            Else
                lblLand.ForeColor = Color.Blue
                lblLand.Text = "Kein Datensatz vorhanden"
            End If
            Anzeigen()
            Aktualisieren()
        End If
    End Sub

    ''' <summary>
    ''' Hides the list by shrinking the window to a height of 276 after saving the current height in
    ''' Einstellung.Resthöhe; showing it again restores that height. The menu caption holds the
    ''' toggle state, and Einstellung.Grid keeps the choice for the next start.
    ''' </summary>
    Private Sub mnuListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListe.Click
        If mnuListe.Text = "Liste ausblenden" Then
            mnuListe.Text = "Liste einblenden"
            Einstellung.Resthöhe = Height
            Height = 276
            Einstellung.Grid = False
        Else
            mnuListe.Text = "Liste ausblenden"
            Height = Einstellung.Resthöhe
            Einstellung.Grid = True
        End If
    End Sub

    Private Sub frmHaupt_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, the focus goes back to the call sign field.
        txtRufzeichen.Focus()
    End Sub

    Private Sub frmHaupt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        If Werte.Druckauswahl = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' The window size goes into Einstellung before Sichern is called, and frmStart, hidden at the
    ''' end of Load, is closed last.
    ''' </summary>
    Private Sub frmHaupt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Aufgaben.GridAuslesen()
        DatenSich_Lad.GridSichern()
        Einstellung.Breite = Width
        Einstellung.Höhe = Height
        DatenSich_Lad.DXCCSichern()
        DatenSich_Lad.Sichern()
        frmStart.Close()
    End Sub

    Private Sub frmHaupt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in Load, lets these keys reach the form from any field. F12 searches on
        ' the field named by Sel, and F11 puts LogZeit into the start time, as a double click on
        ' txtZeit does.
        If e.KeyCode = Keys.F12 Then
            SuchEinstellung()
        End If
        If e.KeyCode = Keys.F11 Then
            HaltZeit = LogZeit
            txtZeit.Text = HaltZeit.ToLongTimeString()
        End If
    End Sub

    Private Sub frmHaupt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Ort is the working directory at start; the log database and Karten.dat are both opened
        ' relative to it.
        Ort = System.Environment.CurrentDirectory
        Einstellung.Locator = ""
        DatenSich_Lad.Laden()
        Height = Einstellung.Höhe
        Width = Einstellung.Breite
        ' With Echtzeit off, the menu caption becomes Echtzeit aus and the timer runs; DBAndern
        ' and txtErweiterung_KeyDown test this caption rather than the setting.
        If Einstellung.Echtzeit = False Then
            mnuEchtzeit.Text = "Echtzeit aus"
            timZeit.Start()
        End If
        ' 276 is the same collapsed height that mnuListe_Click uses.
        If Einstellung.Grid = False Then
            mnuListe.Text = "Liste einblenden"
            Height = 276
        End If
        mnuSommerzeit.Checked = Einstellung.Sommerzeit
        mnuEinsetzen.Checked = Einstellung.Einsetzen
        mnuAutoSuche.Checked = Einstellung.AutoSuche
        mnuDXCCAn.Checked = Einstellung.DXCC
        mnuDOKAn.Checked = Einstellung.DOK
        If Einstellung.Stati = True Then
            mnuStatistik.Visible = False
        End If
        ' Anzeigen binds the grid first, so its columns exist when the formats and visibility are
        ' set below.
        Anzeigen()
        Aktualisieren()
        KeyPreview = True ' macht das Formular empfänglich

        Einstellung.Kartenname = "BELDAVAN.kar"

        DXCC.KennerLaden()
        DatenSich_Lad.DXCCLaden()

        ' Format t shows the time columns as short time without their date part.
        DaGrListe.Columns("Zeit").DefaultCellStyle.Format = "t"
        DaGrListe.Columns("Endzeit").DefaultCellStyle.Format = "t"
        ' Column 0 is NR: hidden, but still read by DbLöschen, Ändern and DBWLaden.
        DaGrListe.Columns(0).Visible = False
        If Werte.Start = True Then
            Aufgaben.GridRück()
        Else
            DatenSich_Lad.GridLaden()
            Aufgaben.GridEilesen()
        End If
        KartenOrt = Ort & "\Karten.dat"
        DatenSich_Lad.KartenDatenLaden()

        With cboBetriebsart.Items
            .Add("SSB")
            .Add("CW")
            .Add("FM")
            .Add("ROS")
            .Add("RTTY")
            .Add("BPSK31")
            .Add("BPSK63")
            .Add("BPSK125")
        End With

        ' The frequencies are added as integers; the combo's Text is what Neu stores and the
        ' search compares.
        With cboFrequenz.Items
            .Add(1810)
            .Add(3500)
            .Add(7000)
            .Add(10100)
            .Add(14000)
            .Add(18068)
            .Add(21000)
            .Add(24890)
            .Add(28000)
            .Add(50000)
            .Add(144000)
            .Add(430000)
            .Add(1240000)
        End With
        frmStart.Visible = False
    End Sub

    Private Sub cmdLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLöschen.Click
        ' In edit mode this button acts as Abbrechen: it restores both captions and resets the
        ' fields without writing anything.
        If cmdÜbernehmen.Text = "Speichern" Then
            cmdÜbernehmen.Text = "Übernehmen"
            cmdLöschen.Text = "Löschen"
        End If
        Löschen()

        If Einstellung.Echtzeit = False Then timZeit.Start()
        txtRufzeichen.Focus()
    End Sub

    Private Sub txtRufzeichen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRufzeichen.GotFocus
        ' Sel numbers the focused field for SuchEinstellung: 1 call sign, 2 extension, 3 date, 4
        ' start time.
        Sel = 1

    End Sub

    Private Sub txtRufzeichen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRufzeichen.KeyDown
        ' ruf is cleared on every key, so a later F12 search with no match writes its own message
        ' in lblLand.
        ruf = False

        If e.KeyCode = Keys.Enter Then
            txtErweiterung.Focus()

            If Einstellung.Einsetzen = True Then


                Einsetzen.Rufzeichen = txtRufzeichen.Text
                Einfügen.FrühereQSOsSuchen()
                ' With no earlier QSO found, the handler returns here and the auto search below is
                ' skipped too.
                If QSOAnzahl < 1 Then Exit Sub

                txtName.Text = Einsetzen.Name
                txtQTH.Text = Einsetzen.QTH
                txtDok.Text = Einsetzen.DOK
                txtLocator.Text = Einsetzen.Locator

            End If
            If Einstellung.AutoSuche = True Then
                ' ruf makes Suchen set Rufsu instead of writing its own message; when the call has
                ' no match, the list returns to all rows.
                ruf = True
                Suchwert = "Rufzeichen = '" & Replace(txtRufzeichen.Text, "'", "''") & "'"
                Suchen()
                If Rufsu = True Then
                    lblLand.ForeColor = Color.Red
                    lblLand.Text = txtRufzeichen.Text & " noch nicht gearbeitet !"
                End If
            End If
        End If
        ' Resetting Rufsu keeps a stale no-match flag out of the next search.
        Rufsu = False
    End Sub

    Private Sub txtErweiterung_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtErweiterung.GotFocus
        Sel = 2
    End Sub

    Private Sub txtErweiterung_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtErweiterung.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the menu reads Echtzeit aus, Enter skips the date and time fields and goes to
            ' the name.
            If mnuEchtzeit.Text = "Echtzeit aus" Then
                txtName.Focus()
            Else
                txtDatum.Focus()
            End If
        End If
    End Sub

    Private Sub txtDatum_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatum.DoubleClick
        ' Today's date is written in the current culture's short format, which IsDate in
        ' Überprüfen accepts.
        txtDatum.Text = Now.ToString("d")
    End Sub

    Private Sub txtDatum_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatum.GotFocus
        Sel = 3

    End Sub

    Private Sub txtDatum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDatum.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtZeit.Focus()
        End If
    End Sub

    Private Sub txtZeit_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZeit.DoubleClick
        ' HaltZeit keeps the moment taken from LogZeit, which is shown in long time format, the
        ' same as with F11.
        HaltZeit = LogZeit
        txtZeit.Text = HaltZeit.ToLongTimeString
    End Sub

    Private Sub txtZeit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZeit.GotFocus
        Sel = 4
    End Sub

End Class
