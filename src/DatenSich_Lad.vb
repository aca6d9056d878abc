''' <summary>
''' Keeps the settings, the grid widths, the DXCC/DOK statistics and the card layout between runs.
''' All files are plain text in Ort, one value a line.
''' </summary>
Module DatenSich_Lad

    ''' <summary>
    ''' Reads Werte.Einstellung from Einstellung.dat. Without the file (first start) the callsign
    ''' and logbook set by frmStart stay, and the main window keeps its designed size with the list.
    ''' </summary>
    Public Sub Laden()
        If Not System.IO.File.Exists(Ort & "\Einstellung.dat") Then
            Einstellung.Höhe = frmHaupt.Height
            Einstellung.Breite = frmHaupt.Width
            Einstellung.Resthöhe = frmHaupt.Height
            Einstellung.Grid = True
            Exit Sub
        End If
        Dim Z() As String = System.IO.File.ReadAllLines(Ort & "\Einstellung.dat")
        ' Same order as in Sichern.
        With Einstellung
            .Grid = Z(0) : .Echtzeit = Z(1) : .Rufzeichen = Z(2) : .Logbuch = Z(3)
            .Zohne = Z(4) : .Sommerzeit = Z(5)
            .üDatum = Z(6) : .üZeit = Z(7) : .üEndzeit = Z(8) : .üBetriebsart = Z(9)
            .üFrequenz = Z(10) : .üRSTan = Z(11) : .üRSTab = Z(12) : .üBemerkung = Z(13)
            .Locator = Z(14) : .Einsetzen = Z(15)
            .Höhe = Z(16) : .Breite = Z(17) : .Resthöhe = Z(18)
            .AutoSuche = Z(19) : .Kartenname = Z(20) : .DXCC = Z(21) : .DOK = Z(22) : .Stati = Z(23)
        End With
    End Sub

    Public Sub Sichern()
        With Einstellung
            System.IO.File.WriteAllLines(Ort & "\Einstellung.dat", New String() {
                .Grid, .Echtzeit, .Rufzeichen, .Logbuch, .Zohne, .Sommerzeit,
                .üDatum, .üZeit, .üEndzeit, .üBetriebsart, .üFrequenz, .üRSTan, .üRSTab, .üBemerkung,
                .Locator, .Einsetzen, .Höhe, .Breite, .Resthöhe,
                .AutoSuche, .Kartenname, .DXCC, .DOK, .Stati})
        End With
    End Sub

    ''' <summary>
    ''' Reads Werte.GridWerte from Grid.dat; without the file the default widths are taken.
    ''' </summary>
    Public Sub GridLaden()
        If Not System.IO.File.Exists(Ort & "\Grid.dat") Then
            Aufgaben.GridStandard()
            Exit Sub
        End If
        Dim Z() As String = System.IO.File.ReadAllLines(Ort & "\Grid.dat")
        With GridWerte
            .NR = Z(0) : .Ruf = Z(1) : .Erw = Z(2) : .Datum = Z(3) : .Zeit = Z(4) : .EZeit = Z(5)
            .Name = Z(6) : .QTH = Z(7) : .Freq = Z(8) : .Betr = Z(9) : .DOK = Z(10) : .Loc = Z(11)
            .RSTan = Z(12) : .RSTab = Z(13) : .Bem = Z(14) : .QSLan = Z(15) : .QSLab = Z(16) : .Keine = Z(17)
        End With
    End Sub

    Public Sub GridSichern()
        With GridWerte
            System.IO.File.WriteAllLines(Ort & "\Grid.dat", New String() {
                .NR, .Ruf, .Erw, .Datum, .Zeit, .EZeit, .Name, .QTH, .Freq, .Betr, .DOK, .Loc,
                .RSTan, .RSTab, .Bem, .QSLan, .QSLab, .Keine})
        End With
    End Sub

    ''' <summary>
    ''' DXCC and DOK statistics of the current callsign: Ort\callsignDXCC.dat and callsignDOK.dat.
    ''' A callsign without files starts with empty statistics.
    ''' </summary>
    Public Sub DXCCLaden()
        DXCCDAT = ""
        DOKDAT = ""
        If System.IO.File.Exists(Ort & "\" & Einstellung.Rufzeichen & "DXCC.dat") Then
            DXCCDAT = System.IO.File.ReadAllText(Ort & "\" & Einstellung.Rufzeichen & "DXCC.dat")
        End If
        If System.IO.File.Exists(Ort & "\" & Einstellung.Rufzeichen & "DOK.dat") Then
            DOKDAT = System.IO.File.ReadAllText(Ort & "\" & Einstellung.Rufzeichen & "DOK.dat")
        End If
    End Sub

    Public Sub DXCCSichern()
        System.IO.File.WriteAllText(Ort & "\" & Einstellung.Rufzeichen & "DXCC.dat", DXCCDAT)
        System.IO.File.WriteAllText(Ort & "\" & Einstellung.Rufzeichen & "DOK.dat", DOKDAT)
    End Sub

    ''' <summary>
    ''' Reads Werte.KartenDat from KartenOrt: per item draw flag, X, Y, font name, size, style and
    ''' colour, then the two texts. Without the file the default layout is set.
    ''' </summary>
    Public Sub KartenDatenLaden()
        If Not System.IO.File.Exists(KartenOrt) Then
            KartenStandard()
            Exit Sub
        End If
        Dim Z() As String = System.IO.File.ReadAllLines(KartenOrt)
        Dim i As Integer
        With KartenDat
            Lesen(Z, i, .RfzDr, .RfzX, .RfzY, .RfzFond, .RfzColor)
            Lesen(Z, i, .DatDr, .DatX, .DatY, .DatFond, .DatColor)
            Lesen(Z, i, .ZeitDr, .ZeitX, .ZeitY, .ZeitFond, .ZeitColor)
            Lesen(Z, i, .ModDr, .ModX, .ModY, .ModFond, .ModColor)
            Lesen(Z, i, .FreqDr, .FreqX, .FreqY, .FreqFond, .FreqColor)
            Lesen(Z, i, .RSTDr, .RSTX, .RSTY, .RSTFond, .RSTColor)
            Lesen(Z, i, .QSODr, .QSOX, .QSOY, .QSOFond, .QSOColor)
            Lesen(Z, i, .SWLDr, .SWLX, .SWLY, .SWLFond, .SWLColor)
            Lesen(Z, i, .PSEDr, .PSEX, .PSEY, .PSEFond, .PSEColor)
            Lesen(Z, i, .TNXDr, .TNXX, .TNXY, .TNXFond, .TNXColor)
            Lesen(Z, i, .Txt1Dr, .Txt1X, .Txt1Y, .Txt1Fond, .Txt1Color)
            Lesen(Z, i, .Txt2Dr, .Txt2X, .Txt2Y, .Txt2Fond, .Txt2Color)
            ' The text boxes are multiline; line breaks are kept as tabs in the file.
            .Txt1Txt = Z(i).Replace(vbTab, vbCrLf)
            .Txt2Txt = Z(i + 1).Replace(vbTab, vbCrLf)
        End With
    End Sub

    Public Sub KartenDatenSichern()
        Dim L As New List(Of String)
        With KartenDat
            Schreiben(L, .RfzDr, .RfzX, .RfzY, .RfzFond, .RfzColor)
            Schreiben(L, .DatDr, .DatX, .DatY, .DatFond, .DatColor)
            Schreiben(L, .ZeitDr, .ZeitX, .ZeitY, .ZeitFond, .ZeitColor)
            Schreiben(L, .ModDr, .ModX, .ModY, .ModFond, .ModColor)
            Schreiben(L, .FreqDr, .FreqX, .FreqY, .FreqFond, .FreqColor)
            Schreiben(L, .RSTDr, .RSTX, .RSTY, .RSTFond, .RSTColor)
            Schreiben(L, .QSODr, .QSOX, .QSOY, .QSOFond, .QSOColor)
            Schreiben(L, .SWLDr, .SWLX, .SWLY, .SWLFond, .SWLColor)
            Schreiben(L, .PSEDr, .PSEX, .PSEY, .PSEFond, .PSEColor)
            Schreiben(L, .TNXDr, .TNXX, .TNXY, .TNXFond, .TNXColor)
            Schreiben(L, .Txt1Dr, .Txt1X, .Txt1Y, .Txt1Fond, .Txt1Color)
            Schreiben(L, .Txt2Dr, .Txt2X, .Txt2Y, .Txt2Fond, .Txt2Color)
            L.Add(.Txt1Txt.Replace(vbCr, "").Replace(vbLf, vbTab))
            L.Add(.Txt2Txt.Replace(vbCr, "").Replace(vbLf, vbTab))
        End With
        System.IO.File.WriteAllLines(KartenOrt, L)
    End Sub

    Private Sub Lesen(ByVal Z() As String, ByRef i As Integer, ByRef Dr As Boolean, ByRef X As Integer,
                      ByRef Y As Integer, ByRef Schrift As Font, ByRef Farbe As Color)
        Dr = Z(i) : X = Z(i + 1) : Y = Z(i + 2)
        Schrift = New Font(Z(i + 3), Single.Parse(Z(i + 4), Globalization.CultureInfo.InvariantCulture), CType(Z(i + 5), FontStyle))
        Farbe = Color.FromArgb(Z(i + 6))
        i = i + 7
    End Sub

    Private Sub Schreiben(ByVal L As List(Of String), ByVal Dr As Boolean, ByVal X As Integer,
                          ByVal Y As Integer, ByVal Schrift As Font, ByVal Farbe As Color)
        L.Add(Dr) : L.Add(X) : L.Add(Y)
        L.Add(Schrift.Name)
        L.Add(Schrift.Size.ToString(Globalization.CultureInfo.InvariantCulture))
        L.Add(CInt(Schrift.Style))
        L.Add(Farbe.ToArgb)
    End Sub

    ''' <summary>
    ''' Default layout in millimetres (Y counted up from 200, see Kartendruck_PrintPage): callsign
    ''' above a line of date, time, frequency, mode and RST, below it the QSO/SWL/PSE/TNX marks.
    ''' </summary>
    Private Sub KartenStandard()
        Dim Schrift As New Font("Arial", 10)
        With KartenDat
            .RfzDr = True : .RfzX = 40 : .RfzY = 170 : .RfzFond = New Font("Arial", 16, FontStyle.Bold)
            .DatDr = True : .DatX = 10 : .DatY = 150 : .DatFond = Schrift
            .ZeitDr = True : .ZeitX = 35 : .ZeitY = 150 : .ZeitFond = Schrift
            .FreqDr = True : .FreqX = 55 : .FreqY = 150 : .FreqFond = Schrift
            .ModDr = True : .ModX = 75 : .ModY = 150 : .ModFond = Schrift
            .RSTDr = True : .RSTX = 95 : .RSTY = 150 : .RSTFond = Schrift
            .QSODr = True : .QSOX = 10 : .QSOY = 135 : .QSOFond = Schrift
            .SWLDr = False : .SWLX = 30 : .SWLY = 135 : .SWLFond = Schrift
            .PSEDr = True : .PSEX = 55 : .PSEY = 135 : .PSEFond = Schrift
            .TNXDr = True : .TNXX = 75 : .TNXY = 135 : .TNXFond = Schrift
            .Txt1Dr = False : .Txt1X = 10 : .Txt1Y = 125 : .Txt1Fond = Schrift : .Txt1Txt = ""
            .Txt2Dr = False : .Txt2X = 10 : .Txt2Y = 118 : .Txt2Fond = Schrift : .Txt2Txt = ""
            .RfzColor = Color.Black : .DatColor = Color.Black : .ZeitColor = Color.Black
            .ModColor = Color.Black : .FreqColor = Color.Black : .RSTColor = Color.Black
            .QSOColor = Color.Black : .SWLColor = Color.Black : .PSEColor = Color.Black
            .TNXColor = Color.Black : .Txt1Color = Color.Black : .Txt2Color = Color.Black
        End With
    End Sub
End Module
