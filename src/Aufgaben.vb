Module Aufgaben
    Public Sub GridAuslesen()
    End Sub
    Public Sub GridEilesen()
    End Sub
    Public Sub GridRück()
    End Sub
    Public Function ZuString(ByVal Schrift As Font) As String
        Return ""
    End Function
End Module
