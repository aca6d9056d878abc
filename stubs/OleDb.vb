' Stand-in (stubs/) für den Jet-OLE-DB-Provider "Microsoft.Jet.OLEDB.4.0" aus System.Data.OleDb.
' Jet gibt es nur unter Windows, und Monos System.Data.OleDb ist nicht umgesetzt. Diese Klassen
' tragen dieselben vollen Namen und ersetzen deshalb im Projekt die aus System.Data; sie legen die
' Logbücher (.mdb) als SQLite-Dateien über Mono.Data.Sqlite ab. Nur die Glieder, die AfuLog aufruft.
' Wie Jet: "?" werden nach ihrer Stelle belegt, Text in Datumsspalten wird nach der aktuellen Kultur
' gelesen (reine Uhrzeiten auf den 30.12.1899), True/False in Ja/Nein-Spalten, Text nur bis zur
' Feldgröße, und eine Anweisung, die nicht passt, wirft eine Ausnahme.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend Verbindung As SqliteConnection

        ''' <summary>
        ''' Öffnet die Datei hinter "Data Source=", so wie das Programm den Pfad schreibt (Ort &amp; "\" &amp; Datei).
        ''' </summary>
        Public Sub Open()
            If Verbindung IsNot Nothing Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
            Dim Datei As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim().Replace("\", "/")
            Dim Neu As New SqliteConnection("Data Source=" & Datei & ";FailIfMissing=True")
            Neu.Open()
            Verbindung = Neu
        End Sub

        Public Sub Close()
            If Verbindung IsNot Nothing Then Verbindung.Dispose()
            Verbindung = Nothing
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Werte As New List(Of Object)

        ''' <summary>
        ''' Der Name zählt nicht: wie bei Jet wird nach der Reihenfolge belegt.
        ''' </summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Werte.Add(value)
        End Sub

        Public Sub Clear()
            Werte.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        ' Zeichenketten in '...', Fragezeichen, Zahlen, Wörter und einzelne Zeichen
        Private Shared ReadOnly Zerlegen As New Regex("'(?:[^']|'')*'|\?|\d+(?:\.\d+)?|\w+|\S")

        ''' <summary>
        ''' Jeder Wert der Anweisung (Literal oder "?") wird nach dem Typ seiner Spalte gewandelt und als
        ''' Parameter an SQLite gegeben. Die Spalte ist in einer Werteliste die an gleicher Stelle der
        ''' Spaltenliste, sonst die links vom "=".
        ''' </summary>
        Public Function ExecuteNonQuery() As Integer
            Dim Teile As New List(Of String)
            For Each Treffer As Match In Zerlegen.Matches(CommandText)
                Teile.Add(Treffer.Value)
            Next
            Using Befehl As New SqliteCommand(Connection.Verbindung)
                Dim Typen As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim Tabelle As Integer = Teile.FindIndex(Function(t) t.Equals("into", StringComparison.OrdinalIgnoreCase) OrElse t.Equals("update", StringComparison.OrdinalIgnoreCase) OrElse t.Equals("from", StringComparison.OrdinalIgnoreCase))
                Befehl.CommandText = "PRAGMA table_info(" & Teile(Tabelle + 1) & ")"
                Using Leser As SqliteDataReader = Befehl.ExecuteReader()
                    Do While Leser.Read()
                        Typen(Leser.GetString(1)) = Leser.GetString(2).ToUpperInvariant()
                    Loop
                End Using

                Dim Spalten As New List(Of String)
                Dim InWerten As Boolean = False
                Dim Stelle As Integer = 0
                Dim Frage As Integer = 0
                Dim Text As New Text.StringBuilder
                For i As Integer = 0 To Teile.Count - 1
                    Dim Teil As String = Teile(i)
                    Dim Wert As Object = Nothing
                    Dim IstWert As Boolean = True
                    If Teil = "?" Then
                        Wert = Parameters.Werte(Frage)
                        Frage += 1
                    ElseIf Teil.StartsWith("'") Then
                        Wert = Teil.Substring(1, Teil.Length - 2).Replace("''", "'")
                    ElseIf Char.IsDigit(Teil(0)) OrElse Regex.IsMatch(Teil, "^(true|false)$", RegexOptions.IgnoreCase) Then
                        Wert = Teil
                    Else
                        IstWert = False
                        If Teil.Equals("values", StringComparison.OrdinalIgnoreCase) Then InWerten = True
                        If Typen.ContainsKey(Teil) AndAlso Not InWerten Then Spalten.Add(Teil)
                    End If
                    If IstWert Then
                        Dim Spalte As String
                        If InWerten Then
                            Spalte = Spalten(Stelle)
                            Stelle += 1
                        Else
                            Spalte = Teile(i - 2)
                        End If
                        Befehl.Parameters.Add(New SqliteParameter With {.Value = Wandeln(Wert, Typen(Spalte))})
                        Teil = "?"
                    End If
                    Text.Append(Teil).Append(" ")
                Next
                Befehl.CommandText = Text.ToString()
                Return Befehl.ExecuteNonQuery()
            End Using
        End Function

        Private Shared Function Wandeln(ByVal Wert As Object, ByVal Typ As String) As Object
            If Wert Is Nothing OrElse IsDBNull(Wert) Then Return DBNull.Value
            Select Case Typ
                Case "DATETIME"
                    Dim Zeitpunkt As DateTime
                    If TypeOf Wert Is DateTime Then
                        Zeitpunkt = CDate(Wert)
                    ElseIf Not DateTime.TryParse(CStr(Wert), CultureInfo.CurrentCulture, DateTimeStyles.NoCurrentDateDefault, Zeitpunkt) Then
                        Throw New InvalidCastException("Datentypen im Kriterienausdruck unverträglich: '" & CStr(Wert) & "'")
                    End If
                    ' Eine reine Uhrzeit legt Jet auf den 30.12.1899.
                    If Zeitpunkt.Date = DateTime.MinValue Then Zeitpunkt = New DateTime(1899, 12, 30) + Zeitpunkt.TimeOfDay
                    Return Zeitpunkt
                Case "YESNO"
                    Return CBool(Wert)
                Case "LONG"
                    Return CLng(Wert)
                Case Else
                    ' Text(n): wie bei Jet passt ein längerer Text nicht in das Feld.
                    Dim Größe As Match = Regex.Match(Typ, "\((\d+)\)")
                    If Größe.Success AndAlso Wert.ToString().Length > CInt(Größe.Groups(1).Value) Then Throw New InvalidOperationException("Die Feldgröße ist zu klein für den Wert '" & Wert.ToString() & "'.")
                    Return Wert.ToString()
            End Select
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Abfrage As String
        Private ReadOnly Verbindung As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Abfrage = selectCommandText
            Verbindung = selectConnection
        End Sub

        ''' <summary>
        ''' Die Spalten kommen nach ihrem Typ in der Datei: DATETIME als DateTime, YESNO als Boolean,
        ''' LONG als Zahl, Text als String, NULL als DBNull.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using Adapter As New SqliteDataAdapter(Abfrage, Verbindung.Verbindung)
                Return Adapter.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

End Namespace
