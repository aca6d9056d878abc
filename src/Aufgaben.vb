''' <summary>
''' Column widths of frmHaupt.DaGrListe (Werte.GridWerte) and the text of a card font.
''' Columns("name") is case-sensitive under Mono, so the exact column names of table Daten are used.
''' </summary>
Module Aufgaben

    ''' <summary>
    ''' Reads the column widths of the list into GridWerte.
    ''' </summary>
    Public Sub GridAuslesen()
        With frmHaupt.DaGrListe.Columns
            GridWerte.NR = .Item("NR").Width
            GridWerte.Ruf = .Item("Rufzeichen").Width
            GridWerte.Erw = .Item("Erweiterung").Width
            GridWerte.Datum = .Item("Datum").Width
            GridWerte.Zeit = .Item("Zeit").Width
            GridWerte.EZeit = .Item("Endzeit").Width
            GridWerte.Name = .Item("Name").Width
            GridWerte.QTH = .Item("QTH").Width
            GridWerte.Freq = .Item("Frequenz").Width
            GridWerte.Betr = .Item("Betriebsart").Width
            GridWerte.DOK = .Item("DOK").Width
            GridWerte.Loc = .Item("Locator").Width
            GridWerte.RSTan = .Item("RST").Width
            GridWerte.RSTab = .Item("RSTab").Width
            GridWerte.Bem = .Item("Bemerkung").Width
            GridWerte.QSLan = .Item("QSLan").Width
            GridWerte.QSLab = .Item("QSLab").Width
            GridWerte.Keine = .Item("keineQSL").Width
        End With
    End Sub

    ''' <summary>
    ''' Puts the widths in GridWerte back into the list.
    ''' </summary>
    Public Sub GridEilesen()
        With frmHaupt.DaGrListe.Columns
            .Item("NR").Width = GridWerte.NR
            .Item("Rufzeichen").Width = GridWerte.Ruf
            .Item("Erweiterung").Width = GridWerte.Erw
            .Item("Datum").Width = GridWerte.Datum
            .Item("Zeit").Width = GridWerte.Zeit
            .Item("Endzeit").Width = GridWerte.EZeit
            .Item("Name").Width = GridWerte.Name
            .Item("QTH").Width = GridWerte.QTH
            .Item("Frequenz").Width = GridWerte.Freq
            .Item("Betriebsart").Width = GridWerte.Betr
            .Item("DOK").Width = GridWerte.DOK
            .Item("Locator").Width = GridWerte.Loc
            .Item("RST").Width = GridWerte.RSTan
            .Item("RSTab").Width = GridWerte.RSTab
            .Item("Bemerkung").Width = GridWerte.Bem
            .Item("QSLan").Width = GridWerte.QSLan
            .Item("QSLab").Width = GridWerte.QSLab
            .Item("keineQSL").Width = GridWerte.Keine
        End With
    End Sub

    ''' <summary>
    ''' Default widths (first start and "Gitter Rücksetzen"), put into the list at once.
    ''' </summary>
    Public Sub GridRück()
        GridStandard()
        GridEilesen()
    End Sub

    ''' <summary>
    ''' Default widths into GridWerte; with them the list fits the designed main window.
    ''' </summary>
    Public Sub GridStandard()
        With GridWerte
            .NR = 40 : .Ruf = 70 : .Erw = 30 : .Datum = 70 : .Zeit = 40 : .EZeit = 40
            .Name = 55 : .QTH = 60 : .Freq = 45 : .Betr = 45 : .DOK = 30 : .Loc = 45
            .RSTan = 30 : .RSTab = 30 : .Bem = 82 : .QSLan = 25 : .QSLab = 25 : .Keine = 25
        End With
    End Sub

    ''' <summary>
    ''' Text of a font for the font boxes of frmKartendaten, e.g. "Arial, 10, Bold".
    ''' </summary>
    Public Function ZuString(ByVal Schrift As Font) As String
        Return Schrift.Name & ", " & Schrift.Size & ", " & Schrift.Style.ToString
    End Function

    ''' <summary>
    ''' Mono sets printed text in points whatever the page unit, so a page is laid out in points:
    ''' the page unit is switched and the margins (1/100 inch) come back in points.
    ''' </summary>
    Public Function RandInPunkten(ByVal e As Printing.PrintPageEventArgs) As RectangleF
        e.Graphics.PageUnit = GraphicsUnit.Point
        Return New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
    End Function
End Module
