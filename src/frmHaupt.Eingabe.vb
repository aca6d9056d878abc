' Handles input on the main logging form: Enter-key focus chains, per-field key filters, the
' accept/save button, a clock timer, a locator distance calculation, menu toggles and copying log
' backups. Each field's GotFocus handler writes a fixed number into the shared field Sel, and
' Enter moves focus to the next field in a fixed order. The accept button's caption picks its
' mode: "Übernehmen" starts a new entry through Neu, while "Speichern" checks the fields through
' Überprüfen and Fehler, copies them into DBWerte and writes them through DBAndern before Anzeigen
' and Aktualisieren run. While Einstellung.Echtzeit is False, timZeit keeps the date and time
' boxes filled from LogZeit. The restore and backup menus copy log files between the program
' folder Ort and a path chosen in a file dialog, deleting the target first.
Partial Public Class frmHaupt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enter in the start time jumps to the end time. Together with the KeyDown handlers below,
    ''' Enter walks through end time, name, QTH, mode, frequency, DOK, locator and both RST fields,
    ''' and then through the three QSL boxes to the remark.
    ''' </summary>
    Private Sub txtZeit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZeit.KeyDown
        If e.KeyCode = Keys.Enter Then

            txtEndZeit.Focus()

        End If
    End Sub

    Private Sub txtEndZeit_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndZeit.DoubleClick

    End Sub

    ''' <summary>
    ''' Each GotFocus handler stores a fixed number in Sel, from 5 for the end time up to 17 for the
    ''' remark. Sel therefore holds the number of the input that last received focus.
    ''' </summary>
    Private Sub txtEndZeit_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndZeit.GotFocus
        Sel = 5
    End Sub

    Private Sub txtEndZeit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEndZeit.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtName.Focus()
        End If
    End Sub

    Private Sub txtName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        Sel = 6
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtQTH.Focus()
        End If
    End Sub

    Private Sub cboBetriebsart_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBetriebsart.GotFocus
        Sel = 8
    End Sub

    Private Sub cboBetriebsart_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboBetriebsart.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboFrequenz.Focus()
        End If
    End Sub

    Private Sub txtQTH_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQTH.GotFocus
        Sel = 7
    End Sub

    Private Sub txtQTH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQTH.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboBetriebsart.Focus()
        End If
    End Sub

    Private Sub cboFrequenz_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFrequenz.GotFocus
        Sel = 9
    End Sub

    Private Sub cboFrequenz_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFrequenz.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDok.Focus()
        End If
    End Sub

    Private Sub txtDok_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDok.GotFocus
        Sel = 10
    End Sub

    ''' <summary>
    ''' Enter in the DOK field can trigger a lookup before focus moves on to the locator.
    ''' </summary>
    Private Sub txtDok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDok.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only when the DOK option in Einstellung is on is the text put into DOKNeu.
            ' DOKAnzeige runs only for non-empty text, and focus moves to the locator in every
            ' case.
            If Einstellung.DOK Then

                DOKNeu = txtDok.Text

                If DOKNeu <> "" Then
                    DOKAnzeige()
                End If
            End If
            txtLocator.Focus()
        End If
    End Sub

    Private Sub txtLocator_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocator.GotFocus
        Sel = 11
    End Sub

    Private Sub txtLocator_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocator.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRSTan.Focus()
        End If
    End Sub


    Private Sub txtRSTan_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRSTan.GotFocus
        Sel = 12
    End Sub

    Private Sub txtRSTan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRSTan.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRSTab.Focus()
        End If
    End Sub

    Private Sub txtRSTab_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRSTab.GotFocus
        Sel = 13
    End Sub

    ''' <summary>
    ''' Enter is turned into a simulated Tab keystroke rather than focusing a named control. The
    ''' next stop is therefore whichever control follows in the form's tab order.
    ''' </summary>
    Private Sub txtRSTab_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRSTab.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(ChrW(Keys.Tab))
        End If
    End Sub

    Private Sub chkkeine_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkkeine.GotFocus
        Sel = 14
    End Sub

    Private Sub chkkeine_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkkeine.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkan.Focus()
        End If
    End Sub

    Private Sub chkan_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkan.GotFocus
        Sel = 15
    End Sub

    Private Sub chkan_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkan.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkab.Focus()
        End If
    End Sub

    Private Sub chkab_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkab.GotFocus
        Sel = 16
    End Sub

    Private Sub chkab_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkab.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBemerkung.Focus()
        End If
    End Sub

    Private Sub txtBemerkung_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBemerkung.GotFocus
        Sel = 17
    End Sub

    ''' <summary>
    ''' As in the report field, Enter becomes a Tab keystroke, so the tab order decides where focus
    ''' goes after the remark.
    ''' </summary>
    Private Sub txtBemerkung_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBemerkung.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(ChrW(Keys.Tab))
        End If
    End Sub

    ''' <summary>
    ''' The button caption doubles as a mode flag: "Übernehmen" begins a new entry and "Speichern"
    ''' stores the edited one.
    ''' </summary>
    Private Sub cmdÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdÜbernehmen.Click

        ' Focus returns to the callsign first, so the next entry starts there whichever branch
        ' runs.
        txtRufzeichen.Focus()

        If cmdÜbernehmen.Text = "Übernehmen" Then
            Neu()
        End If
        ' This is a separate If, not an ElseIf, so it tests the caption as Neu() may have left it.
        If cmdÜbernehmen.Text = "Speichern" Then
            Überprüfen()
            If Fehler = True Then
                Exit Sub
            End If

            DBWerte.Rufzeichen = txtRufzeichen.Text
            DBWerte.Erweiterung = txtErweiterung.Text
            ' CDate parses the date and both times with the current culture settings. Text it
            ' cannot convert raises an InvalidCastException here, so these boxes must hold valid
            ' values once Überprüfen passes.
            DBWerte.Datum = CDate(txtDatum.Text)
            DBWerte.Zeit = CDate(txtZeit.Text)
            DBWerte.Endzeit = CDate(txtEndZeit.Text)
            DBWerte.Name = txtName.Text
            DBWerte.QTH = txtQTH.Text
            DBWerte.Frequenz = cboFrequenz.Text
            DBWerte.Mode = cboBetriebsart.Text
            DBWerte.DOK = txtDok.Text
            DBWerte.Locator = txtLocator.Text
            DBWerte.RSTan = txtRSTan.Text
            DBWerte.RSTab = txtRSTab.Text
            DBWerte.Bemerkung = txtBemerkung.Text
            DBWerte.QSLan = chkan.Checked
            DBWerte.QSLab = chkab.Checked
            DBWerte.KeineQSL = chkkeine.Checked

            ' DBAndern is called only after every DBWerte member above has been filled from the
            ' form. Anzeigen and Aktualisieren follow in that order.
            DBAndern()

            Anzeigen()
            Aktualisieren()
            ' While Einstellung.Echtzeit is False, the clock timer is started again so the time
            ' boxes resume updating after the save.
            If Einstellung.Echtzeit = False Then

                timZeit.Start()
            End If
            If Fehler = True Then
                Exit Sub
            End If
        End If
        ' Reached after a new entry or a save without error, this puts the button back into its
        ' first mode.
        cmdÜbernehmen.Text = "Übernehmen"

    End Sub


    ''' <summary>
    ''' Only digits and Backspace pass; every other key, a decimal separator included, is swallowed
    ''' by setting Handled. Keys.Back has the value 8, the same code as the backspace character,
    ''' which is why it can be compared with AsciiCode.
    ''' </summary>
    Private Sub cboFrequenz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFrequenz.KeyPress


        Dim AsciiCode As Integer = Asc(e.KeyChar)

        Select Case AsciiCode
            Case Asc("0") To Asc("9")
                Exit Sub
            Case Keys.Back
                Exit Sub
        End Select
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Capitals, digits and Backspace pass unchanged. Characters from ` up to y are moved down 32
    ''' code points into the capital range, so "u" (117) becomes "U" (85). Anything else is
    ''' discarded.
    ''' </summary>
    Private Sub cboBetriebsart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBetriebsart.KeyPress
        Dim AsciiCode As Integer
        AsciiCode = Asc(e.KeyChar)
        Select Case AsciiCode
            Case Asc("A") To Asc("Z")
                Exit Sub
            Case Asc("`") To Asc("y")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("0") To Asc("9")
                Exit Sub
            Case Keys.Back
                Exit Sub
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' The extension accepts only M, A and P. Lower-case m, a and p are replaced by their capitals,
    ''' Backspace passes, and every other key is dropped.
    ''' </summary>
    Private Sub txtErweiterung_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtErweiterung.KeyPress
        Dim AsciiCode As Char
        AsciiCode = e.KeyChar
        Select Case AsciiCode
            Case "m"c
                e.KeyChar = "M"c
            Case "a"c
                e.KeyChar = "A"c
            Case "p"c
                e.KeyChar = "P"c
            Case "M"c
                Exit Sub
            Case "A"c
                Exit Sub
            Case "P"c
                Exit Sub
            Case ChrW(Keys.Back)
                Exit Sub
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Callsign letters are forced to upper case by subtracting 32, so "d" (100) arrives as "D"
    ''' (68). Slash, digits and Backspace pass, and all other characters are dropped.
    ''' </summary>
    Private Sub txtRufzeichen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRufzeichen.KeyPress

        Dim AsciiCode As Integer = Asc(e.KeyChar)
        Select Case AsciiCode
            Case Asc("A") To Asc("Z")
                Exit Sub
            Case Asc("`") To Asc("z")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("/")
                Exit Sub
            Case Asc("0") To Asc("9")
                Exit Sub
            Case Keys.Back
                Exit Sub
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' The report accepts digits, plus, space, Backspace and the letters Q, S and B; lower-case q,
    ''' s and b are raised to capitals by subtracting 32.
    ''' </summary>
    Private Sub txtRSTab_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRSTab.KeyPress
        Dim AsciiCode As Integer
        AsciiCode = Asc(e.KeyChar)
        Select Case AsciiCode
            Case Asc("0") To Asc("9")
                Exit Sub
            Case Asc("+")
                Exit Sub
            Case Asc("q")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("Q")
                Exit Sub
            Case Asc("s")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("S")
                Exit Sub
            Case Asc("b")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("B")
                Exit Sub
            Case Asc(" ")
                Exit Sub
            Case Keys.Back
                Exit Sub
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same filter as txtRSTab_KeyPress, so a change to the accepted characters has to be made in
    ''' both handlers.
    ''' </summary>
    Private Sub txtRSTan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRSTan.KeyPress
        Dim AsciiCode As Integer
        AsciiCode = Asc(e.KeyChar)
        Select Case AsciiCode
            Case Asc("0") To Asc("9")
                Exit Sub
            Case Asc("+")
                Exit Sub
            Case Asc("q")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("Q")
                Exit Sub
            Case Asc("s")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("S")
                Exit Sub
            Case Asc("b")
                e.KeyChar = ChrW(AsciiCode - 32)
            Case Asc("B")
                Exit Sub
            Case Asc(" ")
                Exit Sub
            Case Keys.Back
                Exit Sub
            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Zeit() runs first so LogZeit is current before it is shown. The date and end time always
    ''' follow LogZeit; the start time follows it too, unless Zeitstop is set, in which case it
    ''' shows HaltZeit.
    ''' </summary>
    Private Sub timZeit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timZeit.Tick

        Zeit()
        txtDatum.Text = LogZeit.ToShortDateString

        If Zeitstop = False Then
            txtZeit.Text = LogZeit.ToLongTimeString
        End If

        If Zeitstop = True Then
            txtZeit.Text = HaltZeit.ToLongTimeString
        End If


        txtEndZeit.Text = LogZeit.ToLongTimeString
    End Sub

    ''' <summary>
    ''' The menu caption holds the state. Choosing "Echtzeit ein" sets Einstellung.Echtzeit to False
    ''' and starts the timer. The other choice sets it True, stops the timer and empties the date
    ''' and both time boxes.
    ''' </summary>
    Private Sub mnuEchtzeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEchtzeit.Click
        If mnuEchtzeit.Text = "Echtzeit ein" Then
            mnuEchtzeit.Text = "Echtzeit aus"
            Einstellung.Echtzeit = False
            timZeit.Start()
        Else
            mnuEchtzeit.Text = "Echtzeit ein"
            Einstellung.Echtzeit = True
            timZeit.Stop()
            txtDatum.Text = ""
            txtZeit.Text = ""
            txtEndZeit.Text = ""
        End If
    End Sub


    Private Sub mnuRücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRücksetzen.Click

        GridRück()

    End Sub

    Private Sub mnuNeuLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNeuLaden.Click
        Anzeigen()
    End Sub

    ''' <summary>
    ''' Computes the distance between the own locator in Einstellung.Locator and the one in
    ''' txtLocator. Error messages and the result both go to lblLand.
    ''' </summary>
    Private Sub cmdEntfernung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntfernung.Click

        Dim Lat1, Lon1, Lat2, Lon2 As Single
        Dim Entfernung As Integer
        Dim count As Integer
        Dim Wert As Integer = 0
        If Einstellung.Locator = "" Then
            lblLand.Text = " Eigener Locator nicht eingegeben"
            Exit Sub
        End If
        If txtLocator.Text = "" Then
            lblLand.Text = " keinen Locator ausgewählt"
            Exit Sub
        End If
        ' Identical texts return 0 km at once without being parsed.
        If txtLocator.Text = Einstellung.Locator Then
            lblLand.Text = "Entfernung = 0 Km"
            Exit Sub
        End If

        ' X and Z are form-level arrays shared by both parsing passes. Z is filled for the own
        ' locator first.
        X = (Einstellung.Locator & "MM").ToCharArray
        ' Reads exactly six characters; a four-character locator gets the subsquare MM, the middle
        ' of its square. Letters map A=1 … X=24 either case and digits map to their value. Wert is not
        ' reset per character, so an unmatched character repeats the previous value.
        For count = 0 To 5
            Select Case X(count)
                Case "A"c, "a"c
                    Wert = 1
                Case "B"c, "b"c
                    Wert = 2
                Case "C"c, "c"c
                    Wert = 3
                Case "D"c, "d"c
                    Wert = 4
                Case "E"c, "e"c
                    Wert = 5
                Case "F"c, "f"c
                    Wert = 6
                Case "G"c, "g"c
                    Wert = 7
                Case "H"c, "h"c
                    Wert = 8
                Case "I"c, "i"c
                    Wert = 9
                Case "J"c, "j"c
                    Wert = 10
                Case "K"c, "k"c
                    Wert = 11
                Case "L"c, "l"c
                    Wert = 12
                Case "M"c, "m"c
                    Wert = 13
                Case "N"c, "n"c
                    Wert = 14
                Case "O"c, "o"c
                    Wert = 15
                Case "P"c, "p"c
                    Wert = 16
                Case "Q"c, "q"c
                    Wert = 17
                Case "R"c, "r"c
                    Wert = 18
                Case "S"c, "s"c
                    Wert = 19
                Case "T"c, "t"c
                    Wert = 20
                Case "U"c, "u"c
                    Wert = 21
                Case "V"c, "v"c
                    Wert = 22
                Case "W"c, "w"c
                    Wert = 23
                Case "X"c, "x"c
                    Wert = 24

                Case "0"c
                    Wert = 0
                Case "1"c
                    Wert = 1
                Case "2"c
                    Wert = 2
                Case "3"c
                    Wert = 3
                Case "4"c
                    Wert = 4
                Case "5"c
                    Wert = 5
                Case "6"c
                    Wert = 6
                Case "7"c
                    Wert = 7
                Case "8"c
                    Wert = 8
                Case "9"c
                    Wert = 9

            End Select

            Z(count) = Wert

        Next
        ' Maidenhead field letters step 20 degrees of longitude and 10 of latitude, square digits
        ' step 2 and 1, and subsquare letters step 1/12 and 1/24. For example, JO31 padded to
        ' JO31MM gives Z = 10, 15, 3, 1, 13, 13, so Lon1 = -180+180+6+1 = 7 and Lat1 =
        ' -90+140+1+0.5 = 51.5 degrees.
        Lon1 = CSng(-180 + 20 * (Z(0) - 1) + 2 * Z(2) + (Z(4) - 1) / 12)
        Lat1 = CSng(-90 + 10 * (Z(1) - 1) + Z(3) + (Z(5) - 1) / 24)

        ' Lon1 and Lat1 must already be computed here, because this second pass overwrites Z with
        ' the other locator's values.
        X = (txtLocator.Text & "MM").ToCharArray

        For count = 0 To 5
            Select Case X(count)
                Case "A"c, "a"c
                    Wert = 1
                Case "B"c, "b"c
                    Wert = 2
                Case "C"c, "c"c
                    Wert = 3
                Case "D"c, "d"c
                    Wert = 4
                Case "E"c, "e"c
                    Wert = 5
                Case "F"c, "f"c
                    Wert = 6
                Case "G"c, "g"c
                    Wert = 7
                Case "H"c, "h"c
                    Wert = 8
                Case "I"c, "i"c
                    Wert = 9
                Case "J"c, "j"c
                    Wert = 10
                Case "K"c, "k"c
                    Wert = 11
                Case "L"c, "l"c
                    Wert = 12
                Case "M"c, "m"c
                    Wert = 13
                Case "N"c, "n"c
                    Wert = 14
                Case "O"c, "o"c
                    Wert = 15
                Case "P"c, "p"c
                    Wert = 16
                Case "Q"c, "q"c
                    Wert = 17
                Case "R"c, "r"c
                    Wert = 18
                Case "S"c, "s"c
                    Wert = 19
                Case "T"c, "t"c
                    Wert = 20
                Case "U"c, "u"c
                    Wert = 21
                Case "V"c, "v"c
                    Wert = 22
                Case "W"c, "w"c
                    Wert = 23
                Case "X"c, "x"c
                    Wert = 24
                Case "0"c
                    Wert = 0
                Case "1"c
                    Wert = 1
                Case "2"c
                    Wert = 2
                Case "3"c
                    Wert = 3
                Case "4"c
                    Wert = 4
                Case "5"c
                    Wert = 5
                Case "6"c
                    Wert = 6
                Case "7"c
                    Wert = 7
                Case "8"c
                    Wert = 8
                Case "9"c
                    Wert = 9

            End Select

            Z(count) = Wert
        Next

        ' Same grid formula for the other station. For example, JO31AB gives A=1 and B=2, so Lon2
        ' = 6 and Lat2 = 51 + 1/24 ≈ 51.04.
        Lon2 = CSng(-180 + 20 * (Z(0) - 1) + 2 * Z(2) + (Z(4) - 1) / 12)
        Lat2 = CSng(-90 + 10 * (Z(1) - 1) + Z(3) + (Z(5) - 1) / 24)

        ' Degrees are turned into radians for the trigonometric functions, and each result is
        ' stored back as Single.
        Lat1 = CSng((Lat1 * Math.PI) / 180)
        Lat2 = CSng((Lat2 * Math.PI) / 180)
        Lon1 = CSng((Lon1 * Math.PI) / 180)
        Lon2 = CSng((Lon2 * Math.PI) / 180)

        ' Uses the spherical law of cosines with an Earth radius of 6371 km, rounded to whole
        ' kilometres. For example, two points on one meridian one degree of latitude apart give
        ' 6371·π/180 ≈ 111 km.
        Entfernung = CInt(Math.Round(6371 * (Math.Acos(Math.Sin(Lat1) * Math.Sin(Lat2) + Math.Cos(Lat1) * Math.Cos(Lat2) * Math.Cos(Lon1 - Lon2))), 0))
        lblLand.Text = "Entfernung = " + Entfernung.ToString + " Km"

    End Sub

    ''' <summary>
    ''' The shared Locator is set from the text box before Locatorauflößen runs. frmStandort is then
    ''' shown modeless, so the main form stays usable.
    ''' </summary>
    Private Sub cmdQTHAnzeige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQTHAnzeige.Click

        Locator = txtLocator.Text
        Locatorauflößen()
        frmStandort.Show()

    End Sub

    ''' <summary>
    ''' The logbook form opens modally, so this handler returns only when it is closed.
    ''' </summary>
    Private Sub mnuLogbuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogbuch.Click
        frmLogbuch.ShowDialog()
    End Sub

    Private Sub mnuLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLöschen.Click

        DbLöschen()

    End Sub

    Private Sub mnuÄndern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuÄndern.Click
        Ändern()
    End Sub

    Private Sub mnuSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSuchen.Click
        Suchen()
    End Sub

    Private Sub mnuEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnde.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Flips the check mark and copies the new state into Einstellung.Sommerzeit.
    ''' </summary>
    Private Sub mnuSommerzeit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSommerzeit.Click
        If mnuSommerzeit.Checked = False Then
            mnuSommerzeit.Checked = True
        Else : mnuSommerzeit.Checked = False
        End If
        Einstellung.Sommerzeit = mnuSommerzeit.Checked
    End Sub

    Private Sub mnuUTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUTC.Click
        frmZohne.ShowDialog()
    End Sub

    ''' <summary>
    ''' Flips the check mark and copies the new state into Einstellung.Einsetzen, following the same
    ''' pattern as the daylight-saving item.
    ''' </summary>
    Private Sub mnuEinsetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEinsetzen.Click
        If mnuEinsetzen.Checked = True Then
            mnuEinsetzen.Checked = False
        Else : mnuEinsetzen.Checked = True
        End If
        Einstellung.Einsetzen = mnuEinsetzen.Checked
    End Sub

    Private Sub mnuÜbername_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuÜbername.Click
        frmÜbernahme.ShowDialog()
    End Sub

    Private Sub mnuLocator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocator.Click
        frmLocator.ShowDialog()
    End Sub

    ''' <summary>
    ''' Restores a backup over the current log file Ort\Einstellung.Logbuch. The dialog suggests the
    ''' callsign with .sic as the file name.
    ''' </summary>
    Private Sub mnuAfuLogL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAfuLogL.Click

        Dim Abfrage As DialogResult
        opendialog.Filter = "AfuLog-Sicherung(*.sic)|*.sic| Alle(*.*)|*.*"
        opendialog.FileName = Einstellung.Rufzeichen + ".sic"
        Abfrage = opendialog.ShowDialog

        ' Only Cancel stops the restore; any other dialog result continues.
        Select Case Abfrage
            Case DialogResult.Cancel
                Exit Sub
        End Select
        Pfad = opendialog.FileName
        Abfrage = MessageBox.Show("Das aktuelle Logbuch wird Überschrieben!", "Achtung", MessageBoxButtons.YesNo)
        Select Case Abfrage

            Case DialogResult.No
                Exit Sub
            Case DialogResult.Yes

                ' The old log is deleted first, because File.Copy without the overwrite flag
                ' throws when the target already exists. Anzeigen then runs against the copied
                ' file.
                If System.IO.File.Exists(Ort & "\" & Einstellung.Logbuch) = True Then
                    System.IO.File.Delete(Ort & "\" & Einstellung.Logbuch)
                End If

                System.IO.File.Copy(Pfad, Ort & "\" & Einstellung.Logbuch)
        End Select
        Anzeigen()
    End Sub

    ''' <summary>
    ''' Same restore steps for the MixW log, whose name is built as MixW plus the callsign plus .log
    ''' inside Ort. Unlike the AfuLog restore, no Anzeigen call follows.
    ''' </summary>
    Private Sub mnuMixWL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMixWL.Click

        Dim Abfrage As DialogResult
        opendialog.Filter = "MixWLog-Sicherung(*.sic)|*.sic| Alle(*.*)|*.*"
        opendialog.FileName = "MixW" + Einstellung.Rufzeichen + ".sic"

        Abfrage = opendialog.ShowDialog

        Select Case Abfrage
            Case DialogResult.Cancel
                Exit Sub
        End Select

        Pfad = opendialog.FileName

        Abfrage = MessageBox.Show("Das Logbuch  wirklich Löschen?", "Frage", MessageBoxButtons.YesNo)
        Select Case Abfrage

            Case DialogResult.No
                Exit Sub
            Case DialogResult.Yes

                If System.IO.File.Exists(Ort & "\" & "MixW" + Einstellung.Rufzeichen & ".log") = True Then
                    System.IO.File.Delete(Ort & "\" & "MixW" + Einstellung.Rufzeichen & ".log")
                End If

                System.IO.File.Copy(Pfad, Ort & "\" & "MixW" + Einstellung.Rufzeichen & ".log")
        End Select


    End Sub

    ''' <summary>
    ''' Saves the current log file to a chosen backup path. OverwritePrompt is switched off so the
    ''' code asks its own question.
    ''' </summary>
    Private Sub mnuafuLogS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuafuLogS.Click
        Dim Abfrage As DialogResult

        SaveDialog.Filter = "AfuLog-Sicherung(*.sic)|*.sic"
        SaveDialog.FileName = Einstellung.Rufzeichen + ".sic"

        SaveDialog.OverwritePrompt = False

        Abfrage = SaveDialog.ShowDialog
        Select Case Abfrage

            Case DialogResult.Cancel
                Exit Sub
        End Select

        Pfad = SaveDialog.FileName

        ' On Yes an existing backup is deleted so that File.Copy, which does not overwrite, can
        ' succeed; on No nothing is written.
        If System.IO.File.Exists(Pfad) = True Then
            Abfrage = MessageBox.Show("Die Logbuchsicherung exsistiert schon  überschreiben?", "Frage", MessageBoxButtons.YesNo)
            Select Case Abfrage
                Case DialogResult.Yes
                    System.IO.File.Delete(Pfad)
                Case DialogResult.No
                    Exit Sub
            End Select
        End If

        System.IO.File.Copy(Ort & "\" & Einstellung.Logbuch, Pfad)


    End Sub

    ''' <summary>
    ''' Same backup steps as mnuafuLogS_Click, but the source is MixW plus the callsign plus .log in
    ''' Ort.
    ''' </summary>
    Private Sub mnuMixWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMixWS.Click
        Dim Abfrage As DialogResult

        SaveDialog.Filter = "MixWLog-Sicherung(*.sic)|*.sic"
        SaveDialog.FileName = "MixW" + Einstellung.Rufzeichen + ".sic"

        SaveDialog.OverwritePrompt = False

        Abfrage = SaveDialog.ShowDialog
        Select Case Abfrage

            Case DialogResult.Cancel
                Exit Sub
        End Select

        Pfad = SaveDialog.FileName

        If System.IO.File.Exists(Pfad) = True Then
            Abfrage = MessageBox.Show("Die MixW-Logbuchsicherung exsistiert schon  überschreiben?", "Frage", MessageBoxButtons.YesNo)
            Select Case Abfrage
                Case DialogResult.Yes
                    System.IO.File.Delete(Pfad)
                Case DialogResult.No
                    Exit Sub
            End Select
        End If

        System.IO.File.Copy(Ort & "\" & "MixW" + Einstellung.Rufzeichen + ".log", Pfad)


    End Sub

    Private Sub mnuAlt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlt.Click
        frmAlt.ShowDialog()
    End Sub

    Private Sub mnuMixw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMixw.Click

    End Sub

    ''' <summary>
    ''' Clicking the status label clears the distance or error message shown there.
    ''' </summary>
    Private Sub lblLand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLand.Click
        lblLand.Text = ""
    End Sub

    Private Sub mnuEntfernung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEntfernung.Click
        ' Without a current cell (empty list) nothing happens. Column 11 of that row is taken as
        ' the locator for the distance and map buttons.
        Dim c As Object = DaGrListe.CurrentCell
        If c Is Nothing Then Exit Sub
        Dim row As Integer = c.RowIndex
        txtLocator.Text = CStr(DaGrListe.Rows(row).Cells(11).Value)

    End Sub


    ''' <summary>
    ''' Stretches the grid and group box with the form and spreads the buttons and panels across the
    ''' added width.
    ''' </summary>
    Private Sub frmHaupt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Rand, Rand1 As Integer
        DaGrListe.Width = Me.Width - 35
        GroupBox1.Width = Me.Width - 35
        DaGrListe.Height = Me.Height - 283
        ' Rand is a quarter of GroupBox1's width beyond 766, and the k-th button is moved right by
        ' k·Rand. For example, a form 1001 wide gives a group box of 966 and Rand 50, so
        ' cmdLöschen sits at 142 and cmdQTHAnzeige at 547.
        Rand = CInt((Me.GroupBox1.Width - 766) / 4)
        ' Rand1 is a third of the form width beyond 947, added once, twice and three times to the
        ' three panels; width 1001 gives 18. On narrower forms Rand and Rand1 turn negative and
        ' shift the controls left.
        Rand1 = CInt((Me.Width - 947) / 3)

        cmdLöschen.Location = New Point(92 + Rand, 164)
        cmdSuchen.Location = New Point(178 + Rand * 2, 164)
        cmdEntfernung.Location = New Point(263 + 3 * Rand, 164)
        cmdQTHAnzeige.Location = New Point(347 + 4 * Rand, 164)

        Panel2.Location = New Point(273 + Rand1, 16)
        Panel3.Location = New Point(542 + 2 * Rand1, 16)
        Panel4.Location = New Point(780 + 3 * Rand1, 16)
        ' Panel5 keeps a fixed 310-pixel distance from the right edge of the form.
        Panel5.Location = New Point(Me.Width - 310, 130)

    End Sub


End Class
