''' <summary>
''' Lets the user edit the card layout held in Werte.KartenDat, and save or load it as a file. For
''' each printable field (call sign, date, time, mode, frequency, RST, QSO, SWL, PSE, TNX and two
''' free texts) the layout holds a print flag, X and Y positions, a color and a font. Laden copies
''' KartenDat into the controls when the form loads. The color and font handlers write each choice
''' into KartenDat at once, and Sichern copies the rest back on OK. Werte.KartenDat and
''' Werte.KartenOrt are shared with DatenSich_Lad, whose save and load calls take no path, so
''' KartenOrt must be set before each call.
''' </summary>
Public Class frmKartendaten


    ''' <summary>
    ''' The order matters: Sichern first moves the control values into KartenDat, then KartenOrt is
    ''' reset to Karten.dat under Werte.Ort (for example C:\Log becomes C:\Log\Karten.dat), and only
    ''' then is the data written. OK therefore always writes the default file, even after another
    ''' .kar file was chosen with Speichern or Laden.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Sichern()
        Werte.KartenOrt = Werte.Ort & "\Karten.dat" ' Standard beim starten
        DatenSich_Lad.KartenDatenSichern()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each color handler follows the same pattern. The dialog opens preset to the stored color,
    ''' and Cancel leaves both the button and KartenDat unchanged. OK paints the button and stores
    ''' the color in KartenDat straight away. Both must be updated because Sichern later reads every
    ''' color back from the button BackColor, so a button left out of step would overwrite the
    ''' stored color.
    ''' </summary>
    Private Sub cmdRfzColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRfzColor.Click
        ColorDialog1.Color = Werte.KartenDat.RfzColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdRfzColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.RfzColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the call sign color: the button BackColor and KartenDat.PSEColor are kept
    ''' equal so that Sichern writes back the chosen value.
    ''' </summary>
    Private Sub cmdPSEColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPSEColor.Click
        ColorDialog1.Color = Werte.KartenDat.PSEColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdPSEColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.PSEColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the TNX field color; Cancel keeps the previous color in both places.
    ''' </summary>
    Private Sub cmdTNXColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTNXColor.Click
        ColorDialog1.Color = Werte.KartenDat.TNXColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdTNXColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.TNXColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Besides the button and KartenDat, the chosen color is also applied as the ForeColor of
    ''' txtText1 to preview the free text. Laden does not set this ForeColor, so the preview shows
    ''' only a color picked while the form is open.
    ''' </summary>
    Private Sub cmdTxt1Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTxt1Color.Click
        ColorDialog1.Color = Werte.KartenDat.Txt1Color
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdTxt1Color.BackColor = ColorDialog1.Color
            Werte.KartenDat.Txt1Color = ColorDialog1.Color
            txtText1.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same as the first free text color, with txtText2 as the preview box.
    ''' </summary>
    Private Sub cmdTxt2Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTxt2Color.Click
        ColorDialog1.Color = Werte.KartenDat.Txt2Color
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdTxt2Color.BackColor = ColorDialog1.Color
            Werte.KartenDat.Txt2Color = ColorDialog1.Color
            txtText2.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the SWL field color.
    ''' </summary>
    Private Sub cmdSWLColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSWLColor.Click
        ColorDialog1.Color = Werte.KartenDat.SWLColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdSWLColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.SWLColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for the QSO field color.
    ''' </summary>
    Private Sub cmdQSOColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQSOColor.Click
        ColorDialog1.Color = Werte.KartenDat.QSOColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdQSOColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.QSOColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for the frequency color. The button is named Frq while the KartenDat member is
    ''' FreqColor.
    ''' </summary>
    Private Sub cmdFrqColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFrqColor.Click
        ColorDialog1.Color = Werte.KartenDat.FreqColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdFrqColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.FreqColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for the mode color.
    ''' </summary>
    Private Sub cmdModColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModColor.Click
        ColorDialog1.Color = Werte.KartenDat.ModColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdModColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.ModColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for the date color.
    ''' </summary>
    Private Sub cmdDatColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDatColor.Click
        ColorDialog1.Color = Werte.KartenDat.DatColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdDatColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.DatColor = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for the time color.
    ''' </summary>
    Private Sub cmdZeitColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZeitColor.Click
        ColorDialog1.Color = Werte.KartenDat.ZeitColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdZeitColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.ZeitColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Copies every editable control into Werte.KartenDat, in the same field order Laden uses to
    ''' fill them, so a new field must be added to both methods. Fonts are not copied here because
    ''' the font handlers already store them in KartenDat when chosen.
    ''' </summary>
    Sub Sichern()
        ' Each check box decides whether its field is printed at all; the *Dr flags hold that
        ' choice.
        Werte.KartenDat.RfzDr = chkRfz.Checked
        Werte.KartenDat.DatDr = chkDat.Checked
        Werte.KartenDat.ZeitDr = chkZeit.Checked
        Werte.KartenDat.ModDr = chkMod.Checked
        Werte.KartenDat.FreqDr = chkFrq.Checked
        Werte.KartenDat.RSTDr = chkRST.Checked
        Werte.KartenDat.QSODr = chkQSO.Checked
        Werte.KartenDat.SWLDr = chkSWL.Checked
        Werte.KartenDat.PSEDr = chkPSE.Checked
        Werte.KartenDat.TNXDr = chkTNX.Checked
        Werte.KartenDat.Txt1Dr = chkTxt1.Checked
        Werte.KartenDat.Txt2Dr = chkTxt2.Checked
        ' Positions are assigned straight from the text boxes with no checks here, so whatever the
        ' user typed reaches KartenDat as entered.
        Werte.KartenDat.RfzX = txtRfzX.Text
        Werte.KartenDat.DatX = txtDatX.Text
        Werte.KartenDat.ZeitX = txtZeitX.Text
        Werte.KartenDat.ModX = txtModX.Text
        Werte.KartenDat.FreqX = txtFrqX.Text
        Werte.KartenDat.RSTX = txtRSTX.Text
        Werte.KartenDat.QSOX = txtQSOX.Text
        Werte.KartenDat.SWLX = txtSWLX.Text
        Werte.KartenDat.PSEX = txtPSEX.Text
        Werte.KartenDat.TNXX = txtTNXX.Text
        ' The control names txtTex1X and txtTXt2Y are spelled differently from their neighbours
        ' and must match the designer names as they stand.
        Werte.KartenDat.Txt1X = txtTex1X.Text
        Werte.KartenDat.Txt2X = txtTxt2X.Text
        Werte.KartenDat.RfzY = txtRfzY.Text
        Werte.KartenDat.DatY = txtDatY.Text
        Werte.KartenDat.ZeitY = txtZeitY.Text
        Werte.KartenDat.ModY = txtModY.Text
        Werte.KartenDat.FreqY = txtFrqY.Text
        Werte.KartenDat.RSTY = txtRSTY.Text
        Werte.KartenDat.QSOY = txtQSOY.Text
        Werte.KartenDat.SWLY = txtSWLY.Text
        Werte.KartenDat.PSEY = txtPSEY.Text
        Werte.KartenDat.TNXY = txtTNXY.Text
        Werte.KartenDat.Txt1Y = txtTxt1Y.Text
        Werte.KartenDat.Txt2Y = txtTXt2Y.Text
        ' Colors are read from the button BackColor, which the color handlers and Laden keep equal
        ' to the stored color.
        Werte.KartenDat.RfzColor = cmdRfzColor.BackColor
        Werte.KartenDat.DatColor = cmdDatColor.BackColor
        Werte.KartenDat.ZeitColor = cmdZeitColor.BackColor
        Werte.KartenDat.ModColor = cmdModColor.BackColor
        Werte.KartenDat.FreqColor = cmdFrqColor.BackColor
        Werte.KartenDat.RSTColor = cmdRSTColor.BackColor
        Werte.KartenDat.QSOColor = cmdQSOColor.BackColor
        Werte.KartenDat.SWLColor = cmdSWLColor.BackColor
        Werte.KartenDat.PSEColor = cmdPSEColor.BackColor
        Werte.KartenDat.TNXColor = cmdTNXColor.BackColor
        Werte.KartenDat.Txt1Color = cmdTxt1Color.BackColor
        Werte.KartenDat.Txt2Color = cmdTxt2Color.BackColor
        ' The two free texts are stored as typed, alongside their own flags, positions, colors and
        ' fonts.
        Werte.KartenDat.Txt1Txt = txtText1.Text
        Werte.KartenDat.Txt2Txt = txtText2.Text


    End Sub
    ''' <summary>
    ''' Bereitet die Werte zum Laden Vor
    ''' </summary>
    Sub Laden()
        ' Mirror of Sichern, filling the controls from KartenDat. It is called on form load and
        ' again after a file is loaded, so the form always shows what KartenDat holds at that
        ' moment.
        chkRfz.Checked = Werte.KartenDat.RfzDr
        chkDat.Checked = Werte.KartenDat.DatDr
        chkZeit.Checked = Werte.KartenDat.ZeitDr
        chkMod.Checked = Werte.KartenDat.ModDr
        chkFrq.Checked = Werte.KartenDat.FreqDr
        chkRST.Checked = Werte.KartenDat.RSTDr
        chkQSO.Checked = Werte.KartenDat.QSODr
        chkSWL.Checked = Werte.KartenDat.SWLDr
        chkPSE.Checked = Werte.KartenDat.PSEDr
        chkTNX.Checked = Werte.KartenDat.TNXDr
        chkTxt1.Checked = Werte.KartenDat.Txt1Dr
        chkTxt2.Checked = Werte.KartenDat.Txt2Dr
        txtRfzX.Text = Werte.KartenDat.RfzX
        txtDatX.Text = Werte.KartenDat.DatX
        txtZeitX.Text = Werte.KartenDat.ZeitX
        txtModX.Text = Werte.KartenDat.ModX
        txtFrqX.Text = Werte.KartenDat.FreqX
        txtRSTX.Text = Werte.KartenDat.RSTX
        txtQSOX.Text = Werte.KartenDat.QSOX
        txtSWLX.Text = Werte.KartenDat.SWLX
        txtPSEX.Text = Werte.KartenDat.PSEX
        txtTNXX.Text = Werte.KartenDat.TNXX
        txtTex1X.Text = Werte.KartenDat.Txt1X
        txtTxt2X.Text = Werte.KartenDat.Txt2X
        txtRfzY.Text = Werte.KartenDat.RfzY
        txtDatY.Text = Werte.KartenDat.DatY
        txtZeitY.Text = Werte.KartenDat.ZeitY
        txtModY.Text = Werte.KartenDat.ModY
        txtFrqY.Text = Werte.KartenDat.FreqY
        txtRSTY.Text = Werte.KartenDat.RSTY
        txtQSOY.Text = Werte.KartenDat.QSOY
        txtSWLY.Text = Werte.KartenDat.SWLY
        txtPSEY.Text = Werte.KartenDat.PSEY
        txtTNXY.Text = Werte.KartenDat.TNXY
        txtTxt1Y.Text = Werte.KartenDat.Txt1Y
        txtTXt2Y.Text = Werte.KartenDat.Txt2Y
        ' Colors are shown as button BackColor; Sichern reads them back from there.
        cmdRfzColor.BackColor = Werte.KartenDat.RfzColor
        cmdDatColor.BackColor = Werte.KartenDat.DatColor
        cmdZeitColor.BackColor = Werte.KartenDat.ZeitColor
        cmdModColor.BackColor = Werte.KartenDat.ModColor
        cmdFrqColor.BackColor = Werte.KartenDat.FreqColor
        cmdRSTColor.BackColor = Werte.KartenDat.RSTColor
        cmdQSOColor.BackColor = Werte.KartenDat.QSOColor
        cmdSWLColor.BackColor = Werte.KartenDat.SWLColor
        cmdPSEColor.BackColor = Werte.KartenDat.PSEColor
        cmdTNXColor.BackColor = Werte.KartenDat.TNXColor
        cmdTxt1Color.BackColor = Werte.KartenDat.Txt1Color
        cmdTxt2Color.BackColor = Werte.KartenDat.Txt2Color
        ' Fonts are shown only as text made by ZuString. These boxes act as clickable displays
        ' that open the font dialog.
        txtRfzFont.Text = ZuString(Werte.KartenDat.RfzFond)
        txtDatFont.Text = ZuString(Werte.KartenDat.DatFond)
        txtZeitFont.Text = ZuString(Werte.KartenDat.ZeitFond)
        txtModFont.Text = ZuString(Werte.KartenDat.ModFond)
        txtFrqFont.Text = ZuString(Werte.KartenDat.FreqFond)
        txtRSTFont.Text = ZuString(Werte.KartenDat.RSTFond)
        txtQSOFont.Text = ZuString(Werte.KartenDat.QSOFond)
        txtSWLFont.Text = ZuString(Werte.KartenDat.SWLFond)
        txtPSEFont.Text = ZuString(Werte.KartenDat.PSEFond)
        txtTNXFont.Text = ZuString(Werte.KartenDat.TNXFond)
        txtText1Font.Text = ZuString(Werte.KartenDat.Txt1Fond)
        txtText2Font.Text = ZuString(Werte.KartenDat.Txt2Fond)
        txtText1.Text = Werte.KartenDat.Txt1Txt
        txtText2.Text = Werte.KartenDat.Txt2Txt

    End Sub

    ''' <summary>
    ''' Fills the controls from KartenDat before the form is shown, so every edit starts from the
    ''' current layout.
    ''' </summary>
    Private Sub frmKartendaten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Laden()
    End Sub

    ''' <summary>
    ''' Each font handler follows the same pattern. The dialog opens preset to the stored font, and
    ''' Cancel changes nothing. OK stores the font in KartenDat at once and refreshes the display
    ''' text. This is the only path by which fonts change on this form, since Sichern copies no
    ''' fonts.
    ''' </summary>
    Private Sub txtRfzFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRfzFont.Click
        FontDialog1.Font = Werte.KartenDat.RfzFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.RfzFond = FontDialog1.Font
            txtRfzFont.Text = Aufgaben.ZuString(Werte.KartenDat.RfzFond)
        End If
    End Sub


    ''' <summary>
    ''' Same font pattern for the date field.
    ''' </summary>
    Private Sub txtDatFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatFont.Click
        FontDialog1.Font = Werte.KartenDat.DatFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.DatFond = FontDialog1.Font
            txtDatFont.Text = Aufgaben.ZuString(Werte.KartenDat.DatFond)
        End If
    End Sub


    ''' <summary>
    ''' Same font pattern for the time field.
    ''' </summary>
    Private Sub txtZeitFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZeitFont.Click
        FontDialog1.Font = Werte.KartenDat.ZeitFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.ZeitFond = FontDialog1.Font
            txtZeitFont.Text = Aufgaben.ZuString(Werte.KartenDat.ZeitFond)
        End If
    End Sub

    ''' <summary>
    ''' Same font pattern for the mode field.
    ''' </summary>
    Private Sub txtModFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModFont.Click
        FontDialog1.Font = Werte.KartenDat.ModFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.ModFond = FontDialog1.Font
            txtModFont.Text = Aufgaben.ZuString(Werte.KartenDat.ModFond)
        End If
    End Sub


    ''' <summary>
    ''' Same font pattern for the frequency field; the KartenDat member is FreqFond.
    ''' </summary>
    Private Sub txtFrqFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFrqFont.Click
        FontDialog1.Font = Werte.KartenDat.FreqFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.FreqFond = FontDialog1.Font
            txtFrqFont.Text = Aufgaben.ZuString(Werte.KartenDat.FreqFond)
        End If
    End Sub


    ''' <summary>
    ''' Same font pattern for the QSO field.
    ''' </summary>
    Private Sub txtQSOFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQSOFont.Click
        FontDialog1.Font = Werte.KartenDat.QSOFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.QSOFond = FontDialog1.Font
            txtQSOFont.Text = Aufgaben.ZuString(Werte.KartenDat.QSOFond)
        End If
    End Sub

    ''' <summary>
    ''' Same font pattern for the SWL field.
    ''' </summary>
    Private Sub txtSWLFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSWLFont.Click
        FontDialog1.Font = Werte.KartenDat.SWLFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.SWLFond = FontDialog1.Font
            txtSWLFont.Text = Aufgaben.ZuString(Werte.KartenDat.SWLFond)
        End If
    End Sub

    ''' <summary>
    ''' Same font pattern for the PSE field.
    ''' </summary>
    Private Sub txtPSEFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPSEFont.Click
        FontDialog1.Font = Werte.KartenDat.PSEFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.PSEFond = FontDialog1.Font
            txtPSEFont.Text = Aufgaben.ZuString(Werte.KartenDat.PSEFond)
        End If
    End Sub

    ''' <summary>
    ''' Same font pattern for the TNX field.
    ''' </summary>
    Private Sub txtTNXFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTNXFont.Click
        FontDialog1.Font = Werte.KartenDat.TNXFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.TNXFond = FontDialog1.Font
            txtTNXFont.Text = Aufgaben.ZuString(Werte.KartenDat.TNXFond)
        End If
    End Sub

    ''' <summary>
    ''' Same font pattern for the first free text.
    ''' </summary>
    Private Sub txtText1Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText1Font.Click
        FontDialog1.Font = Werte.KartenDat.Txt1Fond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.Txt1Fond = FontDialog1.Font
            txtText1Font.Text = Aufgaben.ZuString(Werte.KartenDat.Txt1Fond)
        End If
    End Sub


    ''' <summary>
    ''' Same font pattern for the second free text.
    ''' </summary>
    Private Sub txtText2Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText2Font.Click
        FontDialog1.Font = Werte.KartenDat.Txt2Fond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.Txt2Fond = FontDialog1.Font
            txtText2Font.Text = Aufgaben.ZuString(Werte.KartenDat.Txt2Fond)
        End If
    End Sub

    ''' <summary>
    ''' Writes the layout to a .kar file the user picks. Sichern is not called here, so only what
    ''' KartenDat already holds is written: color and font choices made so far, but not check box,
    ''' position or text edits made since the form loaded.
    ''' </summary>
    Private Sub cmdSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeichern.Click
        SaveFileDialog1.Filter = "Kartendaten(*.kar)|*.kar| Alle(*.*)|*.*"
        ' The suggested file name is the call sign from the settings plus .kar.
        SaveFileDialog1.FileName = Werte.Einstellung.Rufzeichen + ".kar"
        ' The dialog's own overwrite prompt is turned off because the code below asks itself and
        ' deletes the old file on Yes.
        SaveFileDialog1.OverwritePrompt = False
        ' Cancel saves nothing and keeps KartenOrt.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' KartenOrt is set before the overwrite question, so answering No still leaves it pointing
        ' at the chosen file, although nothing is written.
        Werte.KartenOrt = SaveFileDialog1.FileName
        If IO.File.Exists(Werte.KartenOrt) Then
            Select Case MessageBox.Show("Die Kartendatensicherung exsistiert schon  überschreiben?", "Frage", MessageBoxButtons.YesNo)
                Case DialogResult.Yes
                    ' The existing file is removed before KartenDatenSichern writes the new one to
                    ' the same KartenOrt.
                    IO.File.Delete(Werte.KartenOrt)
                Case DialogResult.No
                    Exit Sub
            End Select
        End If
        DatenSich_Lad.KartenDatenSichern()
    End Sub

    ''' <summary>
    ''' Replaces the current layout with one read from a .kar file the user picks, after a
    ''' confirmation.
    ''' </summary>
    Private Sub mdLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mdLaden.Click
        OpenFileDialog1.Filter = "Kartendaten(*.kar)|*.kar| Alle(*.*)|*.*" 'Filter für die Dateiauswahl
        OpenFileDialog1.FileName = Werte.Einstellung.Rufzeichen + ".kar"
        ' Cancel loads nothing and keeps KartenOrt.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' KartenOrt is updated as soon as a file is picked, before the confirmation, so it keeps
        ' the new path even when the user answers No.
        Werte.KartenOrt = OpenFileDialog1.FileName
        Select Case MessageBox.Show("Die aktuellen Kartendaten Werden Überschrieben!", "Achtung", MessageBoxButtons.YesNo)
            Case DialogResult.No

            Case DialogResult.Yes
                ' The file is loaded into KartenDat first, then Laden refreshes the controls.
                ' Without Laden the form would still show the old values, and a following OK would
                ' write those back through Sichern.
                DatenSich_Lad.KartenDatenLaden()
                Laden()

        End Select
    End Sub


    ''' <summary>
    ''' Same font pattern for the RST field.
    ''' </summary>
    Private Sub txtRSTFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRSTFont.Click
        FontDialog1.Font = Werte.KartenDat.RSTFond
        Dim rst As DialogResult
        rst = FontDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Werte.KartenDat.RSTFond = FontDialog1.Font
            txtRSTFont.Text = Aufgaben.ZuString(Werte.KartenDat.RSTFond)
        End If
    End Sub

    ''' <summary>
    ''' Same color pattern for the RST field. The button BackColor must follow the choice because
    ''' Sichern reads RSTColor from it.
    ''' </summary>
    Private Sub cmdRSTColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRSTColor.Click
        ColorDialog1.Color = Werte.KartenDat.RSTColor
        Dim rst As DialogResult
        rst = ColorDialog1.ShowDialog
        If rst = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            cmdRSTColor.BackColor = ColorDialog1.Color
            Werte.KartenDat.RSTColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub txtRSTFont_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRSTFont.TextChanged

    End Sub
End Class
