''' <summary>
''' Acts as the launch window, and a Begin.dat marker file decides which way the program starts. If
''' the marker exists, the call-sign input is hidden and a timer opens frmHaupt after 1400 ms.
''' Otherwise the typed call sign first creates a logbook through frmLogbuch, and then the timer
''' opens frmHaupt.
''' </summary>
Public Class frmStart

    Private Sub frmStart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Begin.dat is a relative path, so it is resolved against this same directory.
        Ort = System.Environment.CurrentDirectory
        If System.IO.File.Exists("Begin.dat") Then
            txtNeustart.Visible = False
            Label4.Visible = False
            TimerStart.Interval = 1400
            TimerStart.Enabled = True
            Start = False
        Else
            Label3.Visible = False
        End If
    End Sub

    Private Sub TimerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStart.Tick
        ' The timer is disabled first so it fires only once, and ShowDialog blocks here until
        ' frmHaupt closes.
        TimerStart.Enabled = False
        frmHaupt.ShowDialog()
        ' Mono schließt ein Fenster nicht, solange ein modaler Dialog es sperrt: frmHaupt_FormClosed
        ' erreicht das Startfenster dort nicht, also schließt es sich nach dem Hauptfenster selbst.
        Close()
    End Sub
    Private Sub frmStart_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim Grafik As Graphics = Me.CreateGraphics
        Grafik.FillEllipse(Brushes.Yellow, 0, 0, 600, 300)
        ' CreateGraphics returns a new object on each paint, so it is released right away.
        Grafik.Dispose()
    End Sub

    Private Sub txtNeustart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNeustart.KeyDown
        If e.KeyCode = Keys.Enter Then
            Einstellung.Rufzeichen = txtNeustart.Text
            Start = True
            ' Close releases the new empty file at once, because only its existence matters: later
            ' starts take the timer path.
            System.IO.File.Create("Begin.dat").Close()
            ' A call sign of ABC gives the logbook file ABC.mdb, which is created by Neu with an
            ' empty password.
            Einstellung.Logbuch = txtNeustart.Text + ".mdb"
            frmLogbuch.Show()
            frmLogbuch.NeuRufzeichen = Einstellung.Rufzeichen
            frmLogbuch.neuDatei = Einstellung.Logbuch
            frmLogbuch.NeuPasswort = ""
            frmLogbuch.Neu()
            frmLogbuch.Close()
            TimerStart.Enabled = True
        End If
    End Sub

End Class
