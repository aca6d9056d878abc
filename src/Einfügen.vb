Module Einfügen
    Public Sub a()
    End Sub
End Module
