' Hilfen für die Tests: ein frischer Programmordner, der erste Start, Tasten wie vom Benutzer und
' Antworten auf modale Dialoge (MessageBox, ShowDialog), die sonst den Test anhalten würden.
Imports System.Reflection

' Die Formulare und Module sind programmweit geteilt, also laufen die Tests nacheinander.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Umgebung
    Private Schritte As New Queue(Of Action(Of Form))
    Private WithEvents Uhr As New Timer With {.Interval = 50}

    ''' <summary>
    ''' Die Standardinstanzen der Formulare des Programms (dort My.Forms).
    ''' </summary>
    ReadOnly Property Forms As AfuLog.My.MyProject.MyForms
        Get
            Return AfuLog.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Ein leerer Programmordner mit den Dateien, die neben AfuLog.exe liegen; er wird der aktuelle
    ''' Ordner (Ort). Die programmweiten Werte beginnen leer.
    ''' </summary>
    Function NeuerOrdner() As String
        ' Was ein fehlgeschlagener Test offen ließ, wird geschlossen.
        For Each Fenster As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Fenster.Close()
        Next
        Dim Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "AfuLogTest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Ordner)
        For Each Datei As String In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            If {".mdb", ".dat"}.Contains(IO.Path.GetExtension(Datei)) Then IO.File.Copy(Datei, IO.Path.Combine(Ordner, IO.Path.GetFileName(Datei)))
        Next
        Environment.CurrentDirectory = Ordner
        Werte.Ort = Ordner
        Werte.Einstellung = Nothing
        Werte.DXCCDAT = ""
        Werte.DOKDAT = ""
        Schritte.Clear()
        Return Ordner
    End Function

    ''' <summary>
    ''' Der erste Start wie beim Benutzer: Rufzeichen in frmStart, Enter, Logbuch anlegen; dann öffnet
    ''' das Hauptfenster, hier nicht modal, damit der Test weiterläuft.
    ''' </summary>
    Function Anmelden(Optional ByVal Rufzeichen As String = "DL1TST") As frmHaupt
        NeuerOrdner()
        Forms.frmStart.Show()
        Forms.frmStart.txtNeustart.Text = Rufzeichen
        Dann(Sub(f) CType(f, frmLogAuswahl).cmdOK.PerformClick())
        Taste(Forms.frmStart.txtNeustart, Keys.Enter)
        Forms.frmStart.TimerStart.Enabled = False
        Forms.frmHaupt.Show()
        Application.DoEvents()
        Return Forms.frmHaupt
    End Function

    ''' <summary>
    ''' Trägt ein QSO im Hauptfenster ein wie der Benutzer: Felder füllen, dann "Übernehmen".
    ''' </summary>
    Sub Eintragen(ByVal Rufzeichen As String, Optional ByVal Datum As String = "15.12.2026", Optional ByVal Zeit As String = "14:30:00", Optional ByVal Frequenz As String = "14070")
        With Forms.frmHaupt
            .txtRufzeichen.Text = Rufzeichen
            .txtDatum.Text = Datum
            .txtZeit.Text = Zeit
            .cboFrequenz.Text = Frequenz
            .cmdÜbernehmen.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Schließt das Hauptfenster wie der Benutzer (Einstellungen werden gesichert).
    ''' </summary>
    Sub Beenden()
        Forms.frmHaupt.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Der nächste modale Dialog, der aufgeht, bekommt diesen Schritt (z. B. f.DialogResult = ...).
    ''' </summary>
    Sub Dann(ByVal Schritt As Action(Of Form))
        Schritte.Enqueue(Schritt)
        Uhr.Start()
    End Sub

    ''' <summary>
    ''' Im nächsten Dateidialog wird diese Datei gewählt wie vom Benutzer: Name eintippen, dann
    ''' "Öffnen" bzw. "Speichern".
    ''' </summary>
    Sub Datei(ByVal Dialog As FileDialog, ByVal Pfad As String)
        Dann(Sub(f)
                 Dim Art As Type = GetType(FileDialog)
                 CType(Art.GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Dialog), ComboBox).Text = Pfad
                 CType(Art.GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Dialog), Button).PerformClick()
             End Sub)
    End Sub

    ''' <summary>
    ''' Beantwortet die nächsten modalen Dialoge der Reihe nach mit diesen Ergebnissen.
    ''' </summary>
    Sub Antworten(ByVal ParamArray Ergebnisse() As DialogResult)
        For Each Ergebnis As DialogResult In Ergebnisse
            Dann(Sub(f) f.DialogResult = Ergebnis)
        Next
    End Sub

    Private Sub Uhr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Uhr.Tick
        If Schritte.Count = 0 Then Uhr.Stop() : Exit Sub
        Dim Dialog As Form = Nothing
        For Each Fenster As Form In Application.OpenForms
            If Fenster.Modal AndAlso Fenster.Visible Then Dialog = Fenster
        Next
        If Dialog Is Nothing Then Exit Sub
        ' Der Schritt läuft nach dem Tick, damit die Uhr auch in einem Dialog tickt, den er öffnet.
        Dim Schritt As Action(Of Form) = Schritte.Dequeue()
        Uhr.Stop()
        Dialog.BeginInvoke(Sub()
                               Uhr.Start()
                               Schritt(Dialog)
                           End Sub)
    End Sub

    ''' <summary>Ein Klick in die Liste auf diese Zeile.</summary>
    Sub Klick(ByVal Haupt As frmHaupt, ByVal Zeile As Integer)
        Haupt.DaGrListe.CurrentCell = Haupt.DaGrListe.Rows(Zeile).Cells(1)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Haupt.DaGrListe, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Eine Taste in einem Feld, wie getippt: löst dessen KeyDown aus.
    ''' </summary>
    Sub Taste(ByVal Feld As Control, ByVal Knopf As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Feld, {New KeyEventArgs(Knopf)})
    End Sub
End Module
