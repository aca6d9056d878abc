Public Class StartTests
    <Fact>
    Public Sub ErsterStartLegtLogbuchAnUndZeigtEs()
        Dim Ordner As String = NeuerOrdner()
        Dim Titel As String = ""
        Forms.frmStart.Show()
        Forms.frmStart.txtNeustart.Text = "DL1TST"
        Dann(Sub(f) CType(f, frmLogAuswahl).cmdOK.PerformClick())
        ' frmStart öffnet das Hauptfenster modal; es wird gelesen und wieder geschlossen.
        Dann(Sub(f)
                 Titel = f.Text
                 f.Close()
             End Sub)
        Taste(Forms.frmStart.txtNeustart, Keys.Enter)
        Dim Ende As Date = Now.AddSeconds(20)
        Do While Titel = "" AndAlso Now < Ende
            Application.DoEvents()
        Loop
        Assert.Equal("Logbuch für DL1TST mit 0 QSO's", Titel)
        Assert.True(IO.File.Exists(IO.Path.Combine(Ordner, "DL1TST.mdb")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Ordner, "Begin.dat")))
        Forms.frmLogbuch.Anzeigen()
        Assert.Equal("DL1TST", Forms.frmLogbuch.BankViev(0)("Rufzeichen"))
    End Sub
End Class
