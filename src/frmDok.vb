''' <summary>
''' Same display as frmDXCC but for DOK codes: worked codes come from the semicolon-separated
''' Werte.DOKDAT, confirmed ones straight from the DOK column of frmHaupt.LogViev rows whose QSLan
''' is set. Handlers set Bestätigt and Inh before calling Anzeigen, which fills ListBox1 from one of
''' them. Here Bestätigt is private.
''' </summary>
Public Class frmDOK

    Dim A() As String
    Dim B() As String
    Dim Bestätigt As Boolean
    Dim Inh As String = ""

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()

    End Sub

    Private Sub cmdGearbeitet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGearbeitet.Click

        Me.Cursor = Cursors.WaitCursor
        ListBox1.Items.Clear()
        Bestätigt = False
        A = Werte.DOKDAT.Split(";")
        Label1.ForeColor = Color.Black
        ' Count is the number of parts minus the empty one after the final ';'.
        Label1.Text = A.Length - 1 & "  gearbeitet"
        Call Anzeigen()
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub cmdBestätigt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBestätigt.Click

        ' Cleared so every click rebuilds the confirmed list.
        Inh = ""
        Me.Cursor = Cursors.WaitCursor
        ListBox1.Items.Clear()
        Bestätigt = True

        For N As Integer = 0 To frmHaupt.LogViev.Table.Rows.Count - 1


            ' Unconfirmed rows skip to WT and are ignored.
            If frmHaupt.LogViev.Table.Rows(N).Item("QSLan") = False Then
                GoTo WT
            End If

            ' The DOK is taken as stored with no lookup, kept in Statistig.DOKNeu and compared
            ' from there.
            Statistig.DOKNeu = frmHaupt.LogViev.Table.Rows(N).Item("DOK")

            ' Rows with no DOK are skipped, so no empty entry is added or counted.
            If Statistig.DOKNeu = "" Then GoTo WT12

            ' B serves as scratch for the duplicate check and is reassigned from the finished list
            ' after the loop.
            B = Inh.Split(";")
            For X As Integer = 0 To B.Length - 1

                If Statistig.DOKNeu = B(X) Then GoTo WT12

            Next

            ' Each new code is appended with its separator; adding P01 to "A01;" gives "A01;P01;".
            Inh = Inh & Statistig.DOKNeu & ";"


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

        Dim X As Integer
        Dim t As Integer

        ListBox1.Items.Clear()

        ' Bestätigt picks the source: false lists DOKDAT, true lists Inh; the loop stops before the empty
        ' last part.
        If Bestätigt = False Then

            A = Werte.DOKDAT.Split(";")
            X = 0
            Do While X < A.Length - 1
                ListBox1.Items.Add(A(X))
                X = X + 1
            Loop

        Else

            ' A is reused for the confirmed list, so after this branch it no longer holds the
            ' DOKDAT parts.
            A = Inh.Split(";")
            t = 0
            Do While t < A.Length - 1
                ListBox1.Items.Add(A(t))
                t = t + 1
            Loop
        End If

        ListBox1.Sorted = True

    End Sub

    Private Sub frmDOK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ListBox1.Items.Clear()
        Label1.Text = ""

    End Sub

    Private Sub cmdAktu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAktu.Click

        Me.Cursor = Cursors.WaitCursor
        ' Refresh order here is DOK first, then DXCC; only the label reports it, and the list is
        ' left unchanged.
        Statistig.DOKStart()
        Statistig.DXCCStart()
        Label1.ForeColor = Color.Red
        Label1.Text = "Daten aktualisiert"
        Me.Cursor = Cursors.Default

    End Sub
End Class
