''' <summary>
''' Logbuch wählen: neu anlegen (mit Passwort), wechseln nur mit dem richtigen Passwort.
''' </summary>
Public Class LogbuchTests
    <Fact>
    Public Sub NeuesLogbuchAnlegenUndWechseln()
        Dim Haupt As frmHaupt = Anmelden()
        Dann(Sub(f)
                 Forms.frmLogbuch.cmdNeu.PerformClick()
             End Sub)
        Dann(Sub(f)
                 Forms.frmNeu.txtNeuRufzeichen.Text = "DL2NEU"
                 Forms.frmNeu.txtPasswort.Text = "geheim"
                 Forms.frmNeu.txtNeuPasswort.Text = "geheim"
                 Forms.frmNeu.cmdAnlegen.PerformClick()
             End Sub)
        Antworten(DialogResult.OK)
        ' Falsches Passwort: Meldung, das Logbuch bleibt.
        Dann(Sub(f)
                 ' Row 0 is the starting logbook DL1TST; row 1 selects the newly created DL2NEU.
                 Forms.frmLogbuch.DaGrLogbuch.CurrentCell = Forms.frmLogbuch.DaGrLogbuch.Rows(1).Cells(1)
                 Forms.frmLogbuch.cmdÜbernehmen.PerformClick()
             End Sub)
        Dann(Sub(f)
                 Forms.frmPasswort.txtPasswort.Text = "falsch"
                 Forms.frmPasswort.Button1.PerformClick()
             End Sub)
        ' OK only closes the wrong-password message. The list stays open, so the next step clicks
        ' "Übernehmen" again.
        Antworten(DialogResult.OK)
        Dann(Sub(f)
                 Forms.frmLogbuch.cmdÜbernehmen.PerformClick()
             End Sub)
        Dann(Sub(f)
                 Forms.frmPasswort.txtPasswort.Text = "geheim"
                 Forms.frmPasswort.Button1.PerformClick()
             End Sub)
        ' Each step queued above waits for a modal dialog. All of them run, in queue order, inside
        ' this one modal call: the logbook list, the new-logbook form, the message, the password
        ' prompts and the list again.
        Haupt.mnuLogbuch.PerformClick()

        Assert.True(IO.File.Exists(IO.Path.Combine(Werte.Ort, "DL2NEU.mdb")))
        Assert.Equal("Logbuch für DL2NEU mit 0 QSO's", Haupt.Text)

        ' Das alte Logbuch löschen (ohne Passwort angelegt), mit seinen Dateien.
        Dann(Sub(f)
                 Forms.frmLogbuch.DaGrLogbuch.CurrentCell = Forms.frmLogbuch.DaGrLogbuch.Rows(0).Cells(1)
                 Forms.frmLogbuch.cmdLöschen.PerformClick()
             End Sub)
        ' These answers are used in order: confirm deletion, an empty password (DL1TST has none),
        ' then confirm again.
        Antworten(DialogResult.Yes)
        Dann(Sub(f)
                 Forms.frmPasswort.txtPasswort.Text = ""
                 Forms.frmPasswort.Button1.PerformClick()
             End Sub)
        Antworten(DialogResult.Yes)
        Dim Zeilen As Integer
        Dann(Sub(f)
                 ' The row count is read while the list is still open, before cancelling closes
                 ' it.
                 Zeilen = Forms.frmLogbuch.DaGrLogbuch.Rows.Count
                 Forms.frmLogbuch.cmdAbbrechen.PerformClick()
             End Sub)
        Haupt.mnuLogbuch.PerformClick()
        Assert.Equal(1, Zeilen)
        Assert.False(IO.File.Exists(IO.Path.Combine(Werte.Ort, "DL1TST.mdb")))

        ' Auch das letzte Logbuch gelöscht: "Übernehmen" in der leeren Liste tut nichts.
        Dim Auswahl As frmLogbuch = Forms.frmLogbuch
        ' Shown non-modally, so this test clicks the buttons directly. Only the confirmations and
        ' the password prompt that follow are modal, so their answers are queued before the click.
        Auswahl.Show()
        Auswahl.DaGrLogbuch.CurrentCell = Auswahl.DaGrLogbuch.Rows(0).Cells(1)
        Antworten(DialogResult.Yes)
        Dann(Sub(f)
                 Forms.frmPasswort.txtPasswort.Text = "geheim"
                 Forms.frmPasswort.Button1.PerformClick()
             End Sub)
        Antworten(DialogResult.Yes, DialogResult.No)
        ' This one click consumes the queued Yes, password, Yes and No, and deletes DL2NEU.
        Auswahl.cmdLöschen.PerformClick()
        Assert.Equal(0, Auswahl.DaGrLogbuch.Rows.Count)
        Auswahl.cmdÜbernehmen.PerformClick()
        Auswahl.Close()
        Beenden()
    End Sub
End Class
