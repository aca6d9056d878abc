Module DXCC
    Public Kenner As String = ""
    Public Land As String = ""
    Public Sub KennerSuchen()
    End Sub
    Public Sub KennerLaden()
    End Sub
End Module
