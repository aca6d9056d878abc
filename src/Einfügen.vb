Module Einfügen
    '-*- Einfügen -*-

    ''' <summary>
    ''' Counts the QSOs with Einsetzen.Rufzeichen in the loaded logbook into QSOAnzahl and copies
    ''' name, QTH, DOK and locator of the latest one into Einsetzen. With no QSO found Einsetzen
    ''' keeps its old values. The compare ignores case, like the auto search's RowFilter.
    ''' </summary>
    Public Sub FrühereQSOsSuchen()
        ' A view of its own: LogViev may carry the filter of a search. Newest first, as the list.
        Dim Ansicht As New DataView(frmHaupt.LogDataSet.Tables("Daten"), "", "Datum DESC, Zeit DESC", _
                                    DataViewRowState.CurrentRows)
        QSOAnzahl = 0
        For Each Zeile As DataRowView In Ansicht
            If String.Compare(Zeile("Rufzeichen").ToString, Einsetzen.Rufzeichen, True) = 0 Then
                QSOAnzahl = QSOAnzahl + 1
                If QSOAnzahl = 1 Then
                    Einsetzen.Name = Zeile("Name").ToString
                    Einsetzen.QTH = Zeile("QTH").ToString
                    Einsetzen.DOK = Zeile("DOK").ToString
                    Einsetzen.Locator = Zeile("Locator").ToString
                End If
            End If
        Next
    End Sub
End Module
