''' <summary>
''' Keeps DOKDAT and DXCCDAT as semicolon-terminated lists of distinct values and reports values not
''' yet in them. The Start methods rebuild a list from every row of the main log table, and the
''' Suchen methods append a value only when it is absent. The Anzeige methods only check: a new DOK
''' is shown on a label and a new DXCC goes into Meldung.
''' </summary>
Module Statistig
    '-*- Statistig -*-

    Public DOKNeu, DXCCNeu, Meldung As String

    Public Sub DOKSuchen()
        Dim StrArr As String()
        Dim c As Integer
        ' Split keeps an empty last element after the final semicolon, so an empty DOKNeu always
        ' counts as present and is never appended.
        StrArr = DOKDAT.Split(";")
        Do While c < StrArr.Length
            If DOKNeu = StrArr(c) Then Exit Sub
            c = c + 1
        Loop
        DOKDAT = DOKDAT & DOKNeu & ";"
    End Sub

    Public Sub DXCCSuchen()
        Dim StrArr As String()
        Dim c As Integer
        ' DXCCDat is the same variable as DXCCDAT, since Visual Basic names are not
        ' case-sensitive.
        StrArr = DXCCDat.Split(";")
        Do While c < StrArr.Length
            If DXCCNeu = StrArr(c) Then Exit Sub
            c = c + 1
        Loop
        DXCCDat = DXCCDat & DXCCNeu & ";"
    End Sub

    Public Sub DOKStart()
        Dim c As Integer
        DOKDAT = ""
        Do While c <= frmHaupt.LogViev.Table.Rows.Count - 1
            DOKNeu = frmHaupt.LogViev.Table.Rows(c).Item("DOK")
            If DOKNeu = "" Then

            Else
                DOKSuchen()
            End If
            c = c + 1
        Loop
    End Sub

    Public Sub DXCCStart()
        DXCCDAT = ""
        Dim c As Integer
        Do While c < frmHaupt.LogViev.Table.Rows.Count
            ' A callsign shorter than three characters is taken whole.
            DXCC.Kenner = Mid(frmHaupt.LogViev.Table.Rows(c).Item("Rufzeichen").ToString, 1, 3)
            ' DXCCSuchen, next, adds whatever DXCCNeu holds once this call returns.
            DXCC.KennerSuchen()
            DXCCSuchen()
            c = c + 1
        Loop

    End Sub


    Public Sub DOKAnzeige()
        Dim c As Integer
        Meldung = ""
        Dim StrArr As String()
        StrArr = DOKDAT.Split(";")
        Do While c < StrArr.Length
            If DOKNeu = StrArr(c) Then Exit Sub
            c = c + 1
        Loop
        frmHaupt.lblLand.Text = " Neuer DOK"
    End Sub

    Public Sub DXCCAnzeige()
        Dim c As Integer
        Meldung = ""
        Dim StrArr As String()
        StrArr = DXCCDat.Split(";")
        Do While c < StrArr.Length
            If DXCCNeu = StrArr(c) Then Exit Sub
            c = c + 1
        Loop
        Meldung = " Neues DXCC   "
    End Sub

End Module
