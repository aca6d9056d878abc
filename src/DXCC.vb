Imports System.IO

''' <summary>
''' The country of a callsign, from the prefix table Kenner.dat beside the program
''' (one line "Prefix;Land" per prefix).
''' </summary>
Module DXCC
    Public Kenner As String = ""
    Public Land As String = ""
    Dim Tabelle As New Dictionary(Of String, String)

    ''' <summary>
    ''' Finds the country of Kenner by its longest prefix in the table (3, 2, then 1 characters).
    ''' An unknown prefix gives "", which DXCCSuchen and DXCCAnzeige find as the empty last entry,
    ''' so it is neither counted nor announced.
    ''' </summary>
    Public Sub KennerSuchen()
        Land = ""
        For L As Integer = Kenner.Length To 1 Step -1
            If Tabelle.ContainsKey(Kenner.Substring(0, L)) Then
                Land = Tabelle(Kenner.Substring(0, L))
                Exit For
            End If
        Next
        Statistig.DXCCNeu = Land
    End Sub

    Public Sub KennerLaden()
        Tabelle.Clear()
        For Each Zeile As String In File.ReadAllLines(Ort & "\Kenner.dat")
            Dim Teile() As String = Zeile.Split(";")
            Tabelle(Teile(0)) = Teile(1)
        Next
    End Sub
End Module
