Module DatenSich_Lad
    Public Sub Laden()
    End Sub
    Public Sub Sichern()
    End Sub
    Public Sub GridLaden()
    End Sub
    Public Sub GridSichern()
    End Sub
    Public Sub DXCCLaden()
    End Sub
    Public Sub DXCCSichern()
    End Sub
    Public Sub KartenDatenLaden()
    End Sub
    Public Sub KartenDatenSichern()
    End Sub
End Module
