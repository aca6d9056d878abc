Public Class StartTests
    Private Titel As String

    ''' <summary>
    ''' Wartet, bis frmStart das Hauptfenster (modal) geöffnet hat; es wird gelesen und geschlossen.
    ''' </summary>
    Private Sub HauptfensterAbwarten()
        Titel = ""
        Dann(Sub(f)
                 Titel = f.Text
                 f.Close()
             End Sub)
        Dim Ende As Date = Now.AddSeconds(20)
        Do While Titel = "" AndAlso Now < Ende
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Public Sub ErsterUndZweiterStart()
        Dim Ordner As String = NeuerOrdner()
        Dim Start As frmStart = Forms.frmStart
        Start.Show()
        Start.txtNeustart.Text = "DL1TST"
        Dann(Sub(f) CType(f, frmLogAuswahl).cmdOK.PerformClick())
        Taste(Start.txtNeustart, Keys.Enter)
        HauptfensterAbwarten()
        Assert.Equal("Logbuch für DL1TST mit 0 QSO's", Titel)
        ' Mit dem Hauptfenster endet das Programm.
        Assert.True(Start.IsDisposed)
        Assert.True(IO.File.Exists(IO.Path.Combine(Ordner, "DL1TST.mdb")))
        Forms.frmLogbuch.Anzeigen()
        Assert.Equal("DL1TST", Forms.frmLogbuch.BankViev(0)("Rufzeichen"))

        ' Der zweite Start (Begin.dat ist da) öffnet gleich das Hauptfenster mit demselben Logbuch.
        Werte.Einstellung = Nothing
        Forms.frmStart.Show()
        Assert.False(Forms.frmStart.txtNeustart.Visible)
        HauptfensterAbwarten()
        Assert.Equal("Logbuch für DL1TST mit 0 QSO's", Titel)
    End Sub
End Class
