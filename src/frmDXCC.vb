''' <summary>
''' Shows in ListBox1 either the DXCC entries worked, read from the semicolon-separated
''' Werte.DXCCDAT, or the confirmed ones, collected from rows of frmHaupt.LogViev whose QSLan is
''' set. The two list buttons set Bestätigt, and for confirmed entries also Inh, before calling
''' Anzeigen, which reads both to fill the list box, so both must be set first. cmdAktu reruns
''' Statistig's DXCC and DOK start routines and only reports this in Label1.
''' </summary>
Public Class frmDXCC

    Dim A() As String
    Dim B() As String
    Public Bestätigt As Boolean
    ''' <summary>
    ''' Confirmed entries, each followed by ';', built by cmdBestätigt_Click and read by Anzeigen.
    ''' </summary>
    Dim Inh As String = ""

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()

    End Sub

    Private Sub frmDXCC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ListBox1.Items.Clear()
        Label1.Text = ""

    End Sub

    Private Sub cmdGearbeitet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGearbeitet.Click

        Me.Cursor = Cursors.WaitCursor
        ListBox1.Items.Clear()

        Bestätigt = False

        A = Werte.DXCCDAT.Split(";")
        Label1.ForeColor = Color.Black
        ' The list ends with ';', so Split yields one empty trailing part: "A;B;" gives 3 parts
        ' and shows 2, and an empty DXCCDAT shows 0.
        Label1.Text = A.Length - 1 & "  gearbeitet"
        Call Anzeigen()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdBestätigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBestätigt.Click

        Dim Teile() As String

        ' Cleared so each click rebuilds the confirmed list instead of adding to the last one.
        Inh = ""
        Me.Cursor = Cursors.WaitCursor
        ListBox1.Items.Clear()
        Label1.Text = ""

        Bestätigt = True

        For N As Integer = 0 To frmHaupt.LogViev.Table.Rows.Count - 1


            ' Rows not marked confirmed jump to WT, the end of the loop body, and are not counted.
            If frmHaupt.LogViev.Table.Rows(N).Item("QSLan") = False Then
                GoTo WT
            End If

            ' The first three characters of the callsign are the lookup key, so the callsign needs
            ' at least three characters for Substring. After DXCC.KennerSuchen the code collects
            ' whatever is in Statistig.DXCCNeu.
            DXCC.Kenner = frmHaupt.LogViev.Table.Rows(N).Item("Rufzeichen").ToString.Substring(0, 3)
            Call DXCC.KennerSuchen()

            ' Linear duplicate check against the entries gathered so far. A match jumps to WT12,
            ' so each entry is added once. On the first row Inh is empty and splits into one empty
            ' part.
            Teile = Inh.Split(";")
            For X As Integer = 0 To Teile.Length - 1

                If Statistig.DXCCNeu = Teile(X) Then GoTo WT12

            Next

            Inh = Inh & Statistig.DXCCNeu & ";"

WT12:


WT:


        Next

        B = Inh.Split(";")
        Label1.ForeColor = Color.Black
        Label1.Text = B.Length - 1 & "  bestätigt"
        Call Anzeigen()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Anzeigen()

        Dim N As Integer
        Dim X As Integer

        ListBox1.Items.Clear()

        ' Bestätigt picks the source: false lists DXCCDAT, true lists Inh; the loop stops before the
        ' empty last part.
        If Bestätigt = False Then

            A = Werte.DXCCDAT.Split(";")
            N = 0
            Do While N < A.Length - 1
                ListBox1.Items.Add(A(N))
                N = N + 1
            Loop

        Else

            B = Inh.Split(";")
            X = 0
            Do While X < B.Length - 1
                ListBox1.Items.Add(B(X))
                X = X + 1
            Loop
        End If

        ' Sorting is switched on after filling, so entries appear in order regardless of log
        ' order.
        ListBox1.Sorted = True

    End Sub

    Private Sub cmdAktu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAktu.Click

        Me.Cursor = Cursors.WaitCursor
        ' Both DXCC and DOK statistics are rebuilt, but ListBox1 is not refilled here; a list
        ' button must be pressed again to show the new data.
        Statistig.DXCCStart()
        Statistig.DOKStart()
        Label1.ForeColor = Color.Red
        Label1.Text = "Daten aktualisiert"
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
