''' <summary>
''' Turns the six-character locator in the shared Locator variable into longitude, latitude and a
''' map query address. Locatorauflößen splits it into W1 to W6, then calls Länge and Breite, which
''' turn each character into a number through Multi's shared Multip; Breite reads Lgrad, so it must
''' run after Länge.
''' </summary>
Module Standort
    '-*- Standort -*-

    Private W1, W2, W3, W4, W5, W6 As String
    Private Multip As Long
    Private LocWert, Lgrad, Bgrad As String
    Private Wert As Single
    Public WebName As String

    Public Sub Locatorauflößen()
        ' W1 to W6 are characters one to six of a six-character locator; W2 to W5 are counted from
        ' the right end.
        W1 = Left(Locator, 1)
        W6 = Right(Locator, 1)
        W2 = Right(Locator, 5)
        W2 = Left(W2, 1)
        W3 = Right(Locator, 4)
        W3 = Left(W3, 1)
        W4 = Right(Locator, 3)
        W4 = Left(W4, 1)
        W5 = Right(Locator, 2)
        W5 = Left(W5, 1)
        Länge()
        Breite()
    End Sub

    Public Sub Multi()
        ' Letters map to 0 to 25 and digits to 0 to 9; any other character, lowercase included,
        ' leaves Multip as the previous call set it.
        Select Case LocWert
            Case "A" : Multip = 0
            Case "B" : Multip = 1
            Case "C" : Multip = 2
            Case "D" : Multip = 3
            Case "E" : Multip = 4
            Case "F" : Multip = 5
            Case "G" : Multip = 6
            Case "H" : Multip = 7
            Case "I" : Multip = 8
            Case "J" : Multip = 9
            Case "K" : Multip = 10
            Case "L" : Multip = 11
            Case "M" : Multip = 12
            Case "N" : Multip = 13
            Case "O" : Multip = 14
            Case "P" : Multip = 15
            Case "Q" : Multip = 16
            Case "R" : Multip = 17
            Case "S" : Multip = 18
            Case "T" : Multip = 19
            Case "U" : Multip = 20
            Case "V" : Multip = 21
            Case "W" : Multip = 22
            Case "X" : Multip = 23
            Case "Y" : Multip = 24
            Case "Z" : Multip = 25
            Case "0" : Multip = 0
            Case "1" : Multip = 1
            Case "2" : Multip = 2
            Case "3" : Multip = 3
            Case "4" : Multip = 4
            Case "5" : Multip = 5
            Case "6" : Multip = 6
            Case "7" : Multip = 7
            Case "8" : Multip = 8
            Case "9" : Multip = 9
        End Select
    End Sub

    Public Sub Länge()
        LocWert = W1 : Multi()
        ' For JO62QM: J=9 gives 0, 6 adds 12, and Q=16 adds 16*0.084 plus the half step 0.042,
        ' about 13.386; Breite likewise gives about 52.513.
        Wert = (Multip * 20) - 180
        LocWert = W3 : Multi()
        Wert = Wert + (2 * Multip)
        LocWert = W5 : Multi()
        Wert = Wert + (Multip * 0.084) + 0.042
        Lgrad = Wert
        ' Turning the Single into text uses the current culture, so a decimal comma is swapped for
        ' the point the URL needs.
        Lgrad = Replace(Lgrad, ",", ".")
    End Sub

    Public Sub Breite()
        LocWert = W2 : Multi()
        Wert = (Multip * 10) - 90
        LocWert = W4 : Multi()
        Wert = Wert + (1 * Multip)
        LocWert = W6 : Multi()
        Wert = Wert + (Multip * 0.041) + 0.021
        Bgrad = Wert
        Bgrad = Replace(Bgrad, ",", ".")
        WebName = "Standort von " & Locator
        Webadresse = "http://maps.google.de/maps?q=" & Bgrad & "," & Lgrad
    End Sub

End Module
