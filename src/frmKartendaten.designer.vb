<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKartendaten
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkRfz = New System.Windows.Forms.CheckBox()
        Me.chkDat = New System.Windows.Forms.CheckBox()
        Me.chkZeit = New System.Windows.Forms.CheckBox()
        Me.chkMod = New System.Windows.Forms.CheckBox()
        Me.chkFrq = New System.Windows.Forms.CheckBox()
        Me.chkQSO = New System.Windows.Forms.CheckBox()
        Me.chkSWL = New System.Windows.Forms.CheckBox()
        Me.chkPSE = New System.Windows.Forms.CheckBox()
        Me.chkTNX = New System.Windows.Forms.CheckBox()
        Me.txtRfzX = New System.Windows.Forms.TextBox()
        Me.txtDatX = New System.Windows.Forms.TextBox()
        Me.txtZeitX = New System.Windows.Forms.TextBox()
        Me.txtModX = New System.Windows.Forms.TextBox()
        Me.txtFrqX = New System.Windows.Forms.TextBox()
        Me.txtQSOX = New System.Windows.Forms.TextBox()
        Me.txtSWLX = New System.Windows.Forms.TextBox()
        Me.txtPSEX = New System.Windows.Forms.TextBox()
        Me.txtTNXX = New System.Windows.Forms.TextBox()
        Me.txtRfzY = New System.Windows.Forms.TextBox()
        Me.txtDatY = New System.Windows.Forms.TextBox()
        Me.txtZeitY = New System.Windows.Forms.TextBox()
        Me.txtModY = New System.Windows.Forms.TextBox()
        Me.txtFrqY = New System.Windows.Forms.TextBox()
        Me.txtQSOY = New System.Windows.Forms.TextBox()
        Me.txtSWLY = New System.Windows.Forms.TextBox()
        Me.txtPSEY = New System.Windows.Forms.TextBox()
        Me.txtTNXY = New System.Windows.Forms.TextBox()
        Me.mdLaden = New System.Windows.Forms.Button()
        Me.cmdSpeichern = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkTxt1 = New System.Windows.Forms.CheckBox()
        Me.chkTxt2 = New System.Windows.Forms.CheckBox()
        Me.txtTex1X = New System.Windows.Forms.TextBox()
        Me.txtTxt2X = New System.Windows.Forms.TextBox()
        Me.txtTxt1Y = New System.Windows.Forms.TextBox()
        Me.txtTXt2Y = New System.Windows.Forms.TextBox()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.cmdRfzColor = New System.Windows.Forms.Button()
        Me.cmdDatColor = New System.Windows.Forms.Button()
        Me.cmdZeitColor = New System.Windows.Forms.Button()
        Me.cmdModColor = New System.Windows.Forms.Button()
        Me.cmdFrqColor = New System.Windows.Forms.Button()
        Me.cmdQSOColor = New System.Windows.Forms.Button()
        Me.cmdSWLColor = New System.Windows.Forms.Button()
        Me.cmdPSEColor = New System.Windows.Forms.Button()
        Me.cmdTNXColor = New System.Windows.Forms.Button()
        Me.cmdTxt1Color = New System.Windows.Forms.Button()
        Me.cmdTxt2Color = New System.Windows.Forms.Button()
        Me.txtRfzFont = New System.Windows.Forms.TextBox()
        Me.txtDatFont = New System.Windows.Forms.TextBox()
        Me.txtZeitFont = New System.Windows.Forms.TextBox()
        Me.txtModFont = New System.Windows.Forms.TextBox()
        Me.txtFrqFont = New System.Windows.Forms.TextBox()
        Me.txtQSOFont = New System.Windows.Forms.TextBox()
        Me.txtSWLFont = New System.Windows.Forms.TextBox()
        Me.txtPSEFont = New System.Windows.Forms.TextBox()
        Me.txtTNXFont = New System.Windows.Forms.TextBox()
        Me.txtText1Font = New System.Windows.Forms.TextBox()
        Me.txtText2Font = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRSTFont = New System.Windows.Forms.TextBox()
        Me.cmdRSTColor = New System.Windows.Forms.Button()
        Me.txtRSTY = New System.Windows.Forms.TextBox()
        Me.txtRSTX = New System.Windows.Forms.TextBox()
        Me.chkRST = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'chkRfz
        '
        Me.chkRfz.AutoSize = True
        Me.chkRfz.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRfz.Location = New System.Drawing.Point(9, 28)
        Me.chkRfz.Name = "chkRfz"
        Me.chkRfz.Size = New System.Drawing.Size(80, 17)
        Me.chkRfz.TabIndex = 0
        Me.chkRfz.Text = "Rufzeichen"
        Me.chkRfz.UseVisualStyleBackColor = True
        '
        'chkDat
        '
        Me.chkDat.AutoSize = True
        Me.chkDat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDat.Location = New System.Drawing.Point(9, 51)
        Me.chkDat.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkDat.Name = "chkDat"
        Me.chkDat.Size = New System.Drawing.Size(80, 17)
        Me.chkDat.TabIndex = 1
        Me.chkDat.Text = "Datum"
        Me.chkDat.UseVisualStyleBackColor = True
        '
        'chkZeit
        '
        Me.chkZeit.AutoSize = True
        Me.chkZeit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkZeit.Location = New System.Drawing.Point(9, 74)
        Me.chkZeit.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkZeit.Name = "chkZeit"
        Me.chkZeit.Size = New System.Drawing.Size(80, 17)
        Me.chkZeit.TabIndex = 2
        Me.chkZeit.Text = "Zeit"
        Me.chkZeit.UseVisualStyleBackColor = True
        '
        'chkMod
        '
        Me.chkMod.AutoSize = True
        Me.chkMod.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMod.Location = New System.Drawing.Point(9, 97)
        Me.chkMod.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkMod.Name = "chkMod"
        Me.chkMod.Size = New System.Drawing.Size(80, 17)
        Me.chkMod.TabIndex = 3
        Me.chkMod.Text = "Mode"
        Me.chkMod.UseVisualStyleBackColor = True
        '
        'chkFrq
        '
        Me.chkFrq.AutoSize = True
        Me.chkFrq.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkFrq.Location = New System.Drawing.Point(9, 123)
        Me.chkFrq.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkFrq.Name = "chkFrq"
        Me.chkFrq.Size = New System.Drawing.Size(80, 17)
        Me.chkFrq.TabIndex = 4
        Me.chkFrq.Text = "Frequenz"
        Me.chkFrq.UseVisualStyleBackColor = True
        '
        'chkQSO
        '
        Me.chkQSO.AutoSize = True
        Me.chkQSO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkQSO.Location = New System.Drawing.Point(9, 172)
        Me.chkQSO.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkQSO.Name = "chkQSO"
        Me.chkQSO.Size = New System.Drawing.Size(80, 17)
        Me.chkQSO.TabIndex = 5
        Me.chkQSO.Text = "QSO"
        Me.chkQSO.UseVisualStyleBackColor = True
        '
        'chkSWL
        '
        Me.chkSWL.AutoSize = True
        Me.chkSWL.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSWL.Location = New System.Drawing.Point(9, 196)
        Me.chkSWL.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkSWL.Name = "chkSWL"
        Me.chkSWL.Size = New System.Drawing.Size(80, 17)
        Me.chkSWL.TabIndex = 6
        Me.chkSWL.Text = "SWL"
        Me.chkSWL.UseVisualStyleBackColor = True
        '
        'chkPSE
        '
        Me.chkPSE.AutoSize = True
        Me.chkPSE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPSE.Location = New System.Drawing.Point(9, 219)
        Me.chkPSE.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkPSE.Name = "chkPSE"
        Me.chkPSE.Size = New System.Drawing.Size(80, 17)
        Me.chkPSE.TabIndex = 7
        Me.chkPSE.Text = "PSE"
        Me.chkPSE.UseVisualStyleBackColor = True
        '
        'chkTNX
        '
        Me.chkTNX.AutoSize = True
        Me.chkTNX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTNX.Location = New System.Drawing.Point(9, 242)
        Me.chkTNX.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkTNX.Name = "chkTNX"
        Me.chkTNX.Size = New System.Drawing.Size(80, 17)
        Me.chkTNX.TabIndex = 8
        Me.chkTNX.Text = "TNX"
        Me.chkTNX.UseVisualStyleBackColor = True
        '
        'txtRfzX
        '
        Me.txtRfzX.Location = New System.Drawing.Point(119, 25)
        Me.txtRfzX.Multiline = True
        Me.txtRfzX.Name = "txtRfzX"
        Me.txtRfzX.Size = New System.Drawing.Size(70, 20)
        Me.txtRfzX.TabIndex = 9
        '
        'txtDatX
        '
        Me.txtDatX.Location = New System.Drawing.Point(119, 48)
        Me.txtDatX.Multiline = True
        Me.txtDatX.Name = "txtDatX"
        Me.txtDatX.Size = New System.Drawing.Size(70, 20)
        Me.txtDatX.TabIndex = 10
        '
        'txtZeitX
        '
        Me.txtZeitX.Location = New System.Drawing.Point(119, 71)
        Me.txtZeitX.Multiline = True
        Me.txtZeitX.Name = "txtZeitX"
        Me.txtZeitX.Size = New System.Drawing.Size(70, 20)
        Me.txtZeitX.TabIndex = 11
        '
        'txtModX
        '
        Me.txtModX.Location = New System.Drawing.Point(119, 94)
        Me.txtModX.Multiline = True
        Me.txtModX.Name = "txtModX"
        Me.txtModX.Size = New System.Drawing.Size(70, 20)
        Me.txtModX.TabIndex = 12
        '
        'txtFrqX
        '
        Me.txtFrqX.Location = New System.Drawing.Point(119, 121)
        Me.txtFrqX.Multiline = True
        Me.txtFrqX.Name = "txtFrqX"
        Me.txtFrqX.Size = New System.Drawing.Size(70, 20)
        Me.txtFrqX.TabIndex = 13
        '
        'txtQSOX
        '
        Me.txtQSOX.Location = New System.Drawing.Point(119, 170)
        Me.txtQSOX.Multiline = True
        Me.txtQSOX.Name = "txtQSOX"
        Me.txtQSOX.Size = New System.Drawing.Size(70, 20)
        Me.txtQSOX.TabIndex = 14
        '
        'txtSWLX
        '
        Me.txtSWLX.Location = New System.Drawing.Point(119, 196)
        Me.txtSWLX.Multiline = True
        Me.txtSWLX.Name = "txtSWLX"
        Me.txtSWLX.Size = New System.Drawing.Size(70, 20)
        Me.txtSWLX.TabIndex = 15
        '
        'txtPSEX
        '
        Me.txtPSEX.Location = New System.Drawing.Point(119, 217)
        Me.txtPSEX.Multiline = True
        Me.txtPSEX.Name = "txtPSEX"
        Me.txtPSEX.Size = New System.Drawing.Size(70, 20)
        Me.txtPSEX.TabIndex = 16
        '
        'txtTNXX
        '
        Me.txtTNXX.Location = New System.Drawing.Point(119, 239)
        Me.txtTNXX.Multiline = True
        Me.txtTNXX.Name = "txtTNXX"
        Me.txtTNXX.Size = New System.Drawing.Size(70, 20)
        Me.txtTNXX.TabIndex = 17
        '
        'txtRfzY
        '
        Me.txtRfzY.Location = New System.Drawing.Point(206, 26)
        Me.txtRfzY.Multiline = True
        Me.txtRfzY.Name = "txtRfzY"
        Me.txtRfzY.Size = New System.Drawing.Size(70, 20)
        Me.txtRfzY.TabIndex = 18
        '
        'txtDatY
        '
        Me.txtDatY.Location = New System.Drawing.Point(206, 49)
        Me.txtDatY.Multiline = True
        Me.txtDatY.Name = "txtDatY"
        Me.txtDatY.Size = New System.Drawing.Size(70, 20)
        Me.txtDatY.TabIndex = 19
        '
        'txtZeitY
        '
        Me.txtZeitY.Location = New System.Drawing.Point(206, 71)
        Me.txtZeitY.Multiline = True
        Me.txtZeitY.Name = "txtZeitY"
        Me.txtZeitY.Size = New System.Drawing.Size(70, 20)
        Me.txtZeitY.TabIndex = 20
        '
        'txtModY
        '
        Me.txtModY.Location = New System.Drawing.Point(206, 94)
        Me.txtModY.Multiline = True
        Me.txtModY.Name = "txtModY"
        Me.txtModY.Size = New System.Drawing.Size(70, 20)
        Me.txtModY.TabIndex = 21
        '
        'txtFrqY
        '
        Me.txtFrqY.Location = New System.Drawing.Point(206, 120)
        Me.txtFrqY.Multiline = True
        Me.txtFrqY.Name = "txtFrqY"
        Me.txtFrqY.Size = New System.Drawing.Size(70, 20)
        Me.txtFrqY.TabIndex = 22
        '
        'txtQSOY
        '
        Me.txtQSOY.Location = New System.Drawing.Point(206, 170)
        Me.txtQSOY.Multiline = True
        Me.txtQSOY.Name = "txtQSOY"
        Me.txtQSOY.Size = New System.Drawing.Size(70, 20)
        Me.txtQSOY.TabIndex = 23
        '
        'txtSWLY
        '
        Me.txtSWLY.Location = New System.Drawing.Point(206, 193)
        Me.txtSWLY.Multiline = True
        Me.txtSWLY.Name = "txtSWLY"
        Me.txtSWLY.Size = New System.Drawing.Size(70, 20)
        Me.txtSWLY.TabIndex = 24
        '
        'txtPSEY
        '
        Me.txtPSEY.Location = New System.Drawing.Point(206, 217)
        Me.txtPSEY.Multiline = True
        Me.txtPSEY.Name = "txtPSEY"
        Me.txtPSEY.Size = New System.Drawing.Size(70, 20)
        Me.txtPSEY.TabIndex = 25
        '
        'txtTNXY
        '
        Me.txtTNXY.Location = New System.Drawing.Point(206, 239)
        Me.txtTNXY.Multiline = True
        Me.txtTNXY.Name = "txtTNXY"
        Me.txtTNXY.Size = New System.Drawing.Size(70, 20)
        Me.txtTNXY.TabIndex = 26
        '
        'mdLaden
        '
        Me.mdLaden.Location = New System.Drawing.Point(102, 383)
        Me.mdLaden.Name = "mdLaden"
        Me.mdLaden.Size = New System.Drawing.Size(86, 23)
        Me.mdLaden.TabIndex = 45
        Me.mdLaden.Text = "Laden"
        Me.mdLaden.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Location = New System.Drawing.Point(270, 383)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(86, 23)
        Me.cmdSpeichern.TabIndex = 46
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(419, 383)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(86, 23)
        Me.cmdOK.TabIndex = 47
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Drucken"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(147, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(231, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Y"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkTxt1
        '
        Me.chkTxt1.AutoSize = True
        Me.chkTxt1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTxt1.Location = New System.Drawing.Point(9, 265)
        Me.chkTxt1.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkTxt1.Name = "chkTxt1"
        Me.chkTxt1.Size = New System.Drawing.Size(80, 17)
        Me.chkTxt1.TabIndex = 53
        Me.chkTxt1.Text = "Text1"
        Me.chkTxt1.UseVisualStyleBackColor = True
        '
        'chkTxt2
        '
        Me.chkTxt2.AutoSize = True
        Me.chkTxt2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTxt2.Location = New System.Drawing.Point(9, 288)
        Me.chkTxt2.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkTxt2.Name = "chkTxt2"
        Me.chkTxt2.Size = New System.Drawing.Size(80, 17)
        Me.chkTxt2.TabIndex = 54
        Me.chkTxt2.Text = "Text2"
        Me.chkTxt2.UseVisualStyleBackColor = True
        '
        'txtTex1X
        '
        Me.txtTex1X.Location = New System.Drawing.Point(118, 262)
        Me.txtTex1X.Multiline = True
        Me.txtTex1X.Name = "txtTex1X"
        Me.txtTex1X.Size = New System.Drawing.Size(70, 20)
        Me.txtTex1X.TabIndex = 55
        '
        'txtTxt2X
        '
        Me.txtTxt2X.Location = New System.Drawing.Point(119, 286)
        Me.txtTxt2X.Multiline = True
        Me.txtTxt2X.Name = "txtTxt2X"
        Me.txtTxt2X.Size = New System.Drawing.Size(70, 20)
        Me.txtTxt2X.TabIndex = 56
        '
        'txtTxt1Y
        '
        Me.txtTxt1Y.Location = New System.Drawing.Point(206, 263)
        Me.txtTxt1Y.Multiline = True
        Me.txtTxt1Y.Name = "txtTxt1Y"
        Me.txtTxt1Y.Size = New System.Drawing.Size(70, 20)
        Me.txtTxt1Y.TabIndex = 57
        '
        'txtTXt2Y
        '
        Me.txtTXt2Y.Location = New System.Drawing.Point(206, 285)
        Me.txtTXt2Y.Multiline = True
        Me.txtTXt2Y.Name = "txtTXt2Y"
        Me.txtTXt2Y.Size = New System.Drawing.Size(70, 20)
        Me.txtTXt2Y.TabIndex = 58
        '
        'txtText1
        '
        Me.txtText1.Location = New System.Drawing.Point(74, 311)
        Me.txtText1.Multiline = True
        Me.txtText1.Name = "txtText1"
        Me.txtText1.Size = New System.Drawing.Size(482, 20)
        Me.txtText1.TabIndex = 63
        '
        'txtText2
        '
        Me.txtText2.Location = New System.Drawing.Point(74, 337)
        Me.txtText2.Multiline = True
        Me.txtText2.Name = "txtText2"
        Me.txtText2.Size = New System.Drawing.Size(482, 20)
        Me.txtText2.TabIndex = 64
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 319)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Text1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 345)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Text2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmdRfzColor
        '
        Me.cmdRfzColor.Location = New System.Drawing.Point(562, 25)
        Me.cmdRfzColor.Name = "cmdRfzColor"
        Me.cmdRfzColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdRfzColor.TabIndex = 68
        Me.cmdRfzColor.Text = "Farbe"
        Me.cmdRfzColor.UseVisualStyleBackColor = True
        '
        'cmdDatColor
        '
        Me.cmdDatColor.Location = New System.Drawing.Point(562, 48)
        Me.cmdDatColor.Name = "cmdDatColor"
        Me.cmdDatColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdDatColor.TabIndex = 79
        Me.cmdDatColor.Text = "Farbe"
        Me.cmdDatColor.UseVisualStyleBackColor = True
        '
        'cmdZeitColor
        '
        Me.cmdZeitColor.Location = New System.Drawing.Point(562, 71)
        Me.cmdZeitColor.Name = "cmdZeitColor"
        Me.cmdZeitColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdZeitColor.TabIndex = 80
        Me.cmdZeitColor.Text = "Farbe"
        Me.cmdZeitColor.UseVisualStyleBackColor = True
        '
        'cmdModColor
        '
        Me.cmdModColor.Location = New System.Drawing.Point(562, 94)
        Me.cmdModColor.Name = "cmdModColor"
        Me.cmdModColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdModColor.TabIndex = 81
        Me.cmdModColor.Text = "Farbe"
        Me.cmdModColor.UseVisualStyleBackColor = True
        '
        'cmdFrqColor
        '
        Me.cmdFrqColor.Location = New System.Drawing.Point(562, 121)
        Me.cmdFrqColor.Name = "cmdFrqColor"
        Me.cmdFrqColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdFrqColor.TabIndex = 82
        Me.cmdFrqColor.Text = "Farbe"
        Me.cmdFrqColor.UseVisualStyleBackColor = True
        '
        'cmdQSOColor
        '
        Me.cmdQSOColor.Location = New System.Drawing.Point(562, 172)
        Me.cmdQSOColor.Name = "cmdQSOColor"
        Me.cmdQSOColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdQSOColor.TabIndex = 83
        Me.cmdQSOColor.Text = "Farbe"
        Me.cmdQSOColor.UseVisualStyleBackColor = True
        '
        'cmdSWLColor
        '
        Me.cmdSWLColor.Location = New System.Drawing.Point(562, 196)
        Me.cmdSWLColor.Name = "cmdSWLColor"
        Me.cmdSWLColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdSWLColor.TabIndex = 84
        Me.cmdSWLColor.Text = "Farbe"
        Me.cmdSWLColor.UseVisualStyleBackColor = True
        '
        'cmdPSEColor
        '
        Me.cmdPSEColor.Location = New System.Drawing.Point(562, 217)
        Me.cmdPSEColor.Name = "cmdPSEColor"
        Me.cmdPSEColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdPSEColor.TabIndex = 85
        Me.cmdPSEColor.Text = "Farbe"
        Me.cmdPSEColor.UseVisualStyleBackColor = True
        '
        'cmdTNXColor
        '
        Me.cmdTNXColor.Location = New System.Drawing.Point(562, 242)
        Me.cmdTNXColor.Name = "cmdTNXColor"
        Me.cmdTNXColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdTNXColor.TabIndex = 86
        Me.cmdTNXColor.Text = "Farbe"
        Me.cmdTNXColor.UseVisualStyleBackColor = True
        '
        'cmdTxt1Color
        '
        Me.cmdTxt1Color.Location = New System.Drawing.Point(562, 265)
        Me.cmdTxt1Color.Name = "cmdTxt1Color"
        Me.cmdTxt1Color.Size = New System.Drawing.Size(45, 23)
        Me.cmdTxt1Color.TabIndex = 87
        Me.cmdTxt1Color.Text = "Farbe"
        Me.cmdTxt1Color.UseVisualStyleBackColor = True
        '
        'cmdTxt2Color
        '
        Me.cmdTxt2Color.Location = New System.Drawing.Point(562, 288)
        Me.cmdTxt2Color.Name = "cmdTxt2Color"
        Me.cmdTxt2Color.Size = New System.Drawing.Size(45, 23)
        Me.cmdTxt2Color.TabIndex = 88
        Me.cmdTxt2Color.Text = "Farbe"
        Me.cmdTxt2Color.UseVisualStyleBackColor = True
        '
        'txtRfzFont
        '
        Me.txtRfzFont.Location = New System.Drawing.Point(303, 25)
        Me.txtRfzFont.Multiline = True
        Me.txtRfzFont.Name = "txtRfzFont"
        Me.txtRfzFont.Size = New System.Drawing.Size(253, 20)
        Me.txtRfzFont.TabIndex = 89
        '
        'txtDatFont
        '
        Me.txtDatFont.Location = New System.Drawing.Point(303, 48)
        Me.txtDatFont.Multiline = True
        Me.txtDatFont.Name = "txtDatFont"
        Me.txtDatFont.Size = New System.Drawing.Size(253, 20)
        Me.txtDatFont.TabIndex = 90
        '
        'txtZeitFont
        '
        Me.txtZeitFont.Location = New System.Drawing.Point(303, 72)
        Me.txtZeitFont.Multiline = True
        Me.txtZeitFont.Name = "txtZeitFont"
        Me.txtZeitFont.Size = New System.Drawing.Size(253, 20)
        Me.txtZeitFont.TabIndex = 91
        '
        'txtModFont
        '
        Me.txtModFont.Location = New System.Drawing.Point(303, 94)
        Me.txtModFont.Multiline = True
        Me.txtModFont.Name = "txtModFont"
        Me.txtModFont.Size = New System.Drawing.Size(253, 20)
        Me.txtModFont.TabIndex = 92
        '
        'txtFrqFont
        '
        Me.txtFrqFont.Location = New System.Drawing.Point(303, 121)
        Me.txtFrqFont.Multiline = True
        Me.txtFrqFont.Name = "txtFrqFont"
        Me.txtFrqFont.Size = New System.Drawing.Size(253, 20)
        Me.txtFrqFont.TabIndex = 93
        '
        'txtQSOFont
        '
        Me.txtQSOFont.Location = New System.Drawing.Point(303, 171)
        Me.txtQSOFont.Multiline = True
        Me.txtQSOFont.Name = "txtQSOFont"
        Me.txtQSOFont.Size = New System.Drawing.Size(253, 20)
        Me.txtQSOFont.TabIndex = 94
        '
        'txtSWLFont
        '
        Me.txtSWLFont.Location = New System.Drawing.Point(303, 196)
        Me.txtSWLFont.Multiline = True
        Me.txtSWLFont.Name = "txtSWLFont"
        Me.txtSWLFont.Size = New System.Drawing.Size(253, 20)
        Me.txtSWLFont.TabIndex = 95
        '
        'txtPSEFont
        '
        Me.txtPSEFont.Location = New System.Drawing.Point(303, 216)
        Me.txtPSEFont.Multiline = True
        Me.txtPSEFont.Name = "txtPSEFont"
        Me.txtPSEFont.Size = New System.Drawing.Size(253, 20)
        Me.txtPSEFont.TabIndex = 96
        '
        'txtTNXFont
        '
        Me.txtTNXFont.Location = New System.Drawing.Point(303, 239)
        Me.txtTNXFont.Multiline = True
        Me.txtTNXFont.Name = "txtTNXFont"
        Me.txtTNXFont.Size = New System.Drawing.Size(253, 20)
        Me.txtTNXFont.TabIndex = 97
        '
        'txtText1Font
        '
        Me.txtText1Font.Location = New System.Drawing.Point(303, 262)
        Me.txtText1Font.Multiline = True
        Me.txtText1Font.Name = "txtText1Font"
        Me.txtText1Font.Size = New System.Drawing.Size(253, 20)
        Me.txtText1Font.TabIndex = 98
        '
        'txtText2Font
        '
        Me.txtText2Font.Location = New System.Drawing.Point(303, 286)
        Me.txtText2Font.Multiline = True
        Me.txtText2Font.Name = "txtText2Font"
        Me.txtText2Font.Size = New System.Drawing.Size(253, 20)
        Me.txtText2Font.TabIndex = 99
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(406, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Schrift"
        '
        'txtRSTFont
        '
        Me.txtRSTFont.Location = New System.Drawing.Point(303, 147)
        Me.txtRSTFont.Multiline = True
        Me.txtRSTFont.Name = "txtRSTFont"
        Me.txtRSTFont.Size = New System.Drawing.Size(253, 20)
        Me.txtRSTFont.TabIndex = 106
        '
        'cmdRSTColor
        '
        Me.cmdRSTColor.Location = New System.Drawing.Point(562, 147)
        Me.cmdRSTColor.Name = "cmdRSTColor"
        Me.cmdRSTColor.Size = New System.Drawing.Size(45, 23)
        Me.cmdRSTColor.TabIndex = 104
        Me.cmdRSTColor.Text = "Farbe"
        Me.cmdRSTColor.UseVisualStyleBackColor = True
        '
        'txtRSTY
        '
        Me.txtRSTY.Location = New System.Drawing.Point(206, 146)
        Me.txtRSTY.Multiline = True
        Me.txtRSTY.Name = "txtRSTY"
        Me.txtRSTY.Size = New System.Drawing.Size(70, 20)
        Me.txtRSTY.TabIndex = 103
        '
        'txtRSTX
        '
        Me.txtRSTX.Location = New System.Drawing.Point(119, 147)
        Me.txtRSTX.Multiline = True
        Me.txtRSTX.Name = "txtRSTX"
        Me.txtRSTX.Size = New System.Drawing.Size(70, 20)
        Me.txtRSTX.TabIndex = 102
        '
        'chkRST
        '
        Me.chkRST.AutoSize = True
        Me.chkRST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRST.Location = New System.Drawing.Point(9, 149)
        Me.chkRST.MinimumSize = New System.Drawing.Size(80, 0)
        Me.chkRST.Name = "chkRST"
        Me.chkRST.Size = New System.Drawing.Size(80, 17)
        Me.chkRST.TabIndex = 101
        Me.chkRST.Text = "RST"
        Me.chkRST.UseVisualStyleBackColor = True
        '
        'frmKartendaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 477)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRSTFont)
        Me.Controls.Add(Me.cmdRSTColor)
        Me.Controls.Add(Me.txtRSTY)
        Me.Controls.Add(Me.txtRSTX)
        Me.Controls.Add(Me.chkRST)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtText2Font)
        Me.Controls.Add(Me.txtText1Font)
        Me.Controls.Add(Me.txtTNXFont)
        Me.Controls.Add(Me.txtPSEFont)
        Me.Controls.Add(Me.txtSWLFont)
        Me.Controls.Add(Me.txtQSOFont)
        Me.Controls.Add(Me.txtFrqFont)
        Me.Controls.Add(Me.txtModFont)
        Me.Controls.Add(Me.txtZeitFont)
        Me.Controls.Add(Me.txtDatFont)
        Me.Controls.Add(Me.txtRfzFont)
        Me.Controls.Add(Me.cmdTxt2Color)
        Me.Controls.Add(Me.cmdTxt1Color)
        Me.Controls.Add(Me.cmdTNXColor)
        Me.Controls.Add(Me.cmdPSEColor)
        Me.Controls.Add(Me.cmdSWLColor)
        Me.Controls.Add(Me.cmdQSOColor)
        Me.Controls.Add(Me.cmdFrqColor)
        Me.Controls.Add(Me.cmdModColor)
        Me.Controls.Add(Me.cmdZeitColor)
        Me.Controls.Add(Me.cmdDatColor)
        Me.Controls.Add(Me.cmdRfzColor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtText2)
        Me.Controls.Add(Me.txtText1)
        Me.Controls.Add(Me.txtTXt2Y)
        Me.Controls.Add(Me.txtTxt1Y)
        Me.Controls.Add(Me.txtTxt2X)
        Me.Controls.Add(Me.txtTex1X)
        Me.Controls.Add(Me.chkTxt2)
        Me.Controls.Add(Me.chkTxt1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.mdLaden)
        Me.Controls.Add(Me.txtTNXY)
        Me.Controls.Add(Me.txtPSEY)
        Me.Controls.Add(Me.txtSWLY)
        Me.Controls.Add(Me.txtQSOY)
        Me.Controls.Add(Me.txtFrqY)
        Me.Controls.Add(Me.txtModY)
        Me.Controls.Add(Me.txtZeitY)
        Me.Controls.Add(Me.txtDatY)
        Me.Controls.Add(Me.txtRfzY)
        Me.Controls.Add(Me.txtTNXX)
        Me.Controls.Add(Me.txtPSEX)
        Me.Controls.Add(Me.txtSWLX)
        Me.Controls.Add(Me.txtQSOX)
        Me.Controls.Add(Me.txtFrqX)
        Me.Controls.Add(Me.txtModX)
        Me.Controls.Add(Me.txtZeitX)
        Me.Controls.Add(Me.txtDatX)
        Me.Controls.Add(Me.txtRfzX)
        Me.Controls.Add(Me.chkTNX)
        Me.Controls.Add(Me.chkPSE)
        Me.Controls.Add(Me.chkSWL)
        Me.Controls.Add(Me.chkQSO)
        Me.Controls.Add(Me.chkFrq)
        Me.Controls.Add(Me.chkMod)
        Me.Controls.Add(Me.chkZeit)
        Me.Controls.Add(Me.chkDat)
        Me.Controls.Add(Me.chkRfz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "frmKartendaten"
        Me.Text = "KartenLayout"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkRfz As System.Windows.Forms.CheckBox
    Friend WithEvents chkDat As System.Windows.Forms.CheckBox
    Friend WithEvents chkZeit As System.Windows.Forms.CheckBox
    Friend WithEvents chkMod As System.Windows.Forms.CheckBox
    Friend WithEvents chkFrq As System.Windows.Forms.CheckBox
    Friend WithEvents chkQSO As System.Windows.Forms.CheckBox
    Friend WithEvents chkSWL As System.Windows.Forms.CheckBox
    Friend WithEvents chkPSE As System.Windows.Forms.CheckBox
    Friend WithEvents chkTNX As System.Windows.Forms.CheckBox
    Friend WithEvents txtRfzX As System.Windows.Forms.TextBox
    Friend WithEvents txtDatX As System.Windows.Forms.TextBox
    Friend WithEvents txtZeitX As System.Windows.Forms.TextBox
    Friend WithEvents txtModX As System.Windows.Forms.TextBox
    Friend WithEvents txtFrqX As System.Windows.Forms.TextBox
    Friend WithEvents txtQSOX As System.Windows.Forms.TextBox
    Friend WithEvents txtSWLX As System.Windows.Forms.TextBox
    Friend WithEvents txtPSEX As System.Windows.Forms.TextBox
    Friend WithEvents txtTNXX As System.Windows.Forms.TextBox
    Friend WithEvents txtRfzY As System.Windows.Forms.TextBox
    Friend WithEvents txtDatY As System.Windows.Forms.TextBox
    Friend WithEvents txtZeitY As System.Windows.Forms.TextBox
    Friend WithEvents txtModY As System.Windows.Forms.TextBox
    Friend WithEvents txtFrqY As System.Windows.Forms.TextBox
    Friend WithEvents txtQSOY As System.Windows.Forms.TextBox
    Friend WithEvents txtSWLY As System.Windows.Forms.TextBox
    Friend WithEvents txtPSEY As System.Windows.Forms.TextBox
    Friend WithEvents txtTNXY As System.Windows.Forms.TextBox
    Friend WithEvents mdLaden As System.Windows.Forms.Button
    Friend WithEvents cmdSpeichern As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkTxt1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTxt2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtTex1X As System.Windows.Forms.TextBox
    Friend WithEvents txtTxt2X As System.Windows.Forms.TextBox
    Friend WithEvents txtTxt1Y As System.Windows.Forms.TextBox
    Friend WithEvents txtTXt2Y As System.Windows.Forms.TextBox
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents cmdRfzColor As System.Windows.Forms.Button
    Friend WithEvents cmdDatColor As System.Windows.Forms.Button
    Friend WithEvents cmdZeitColor As System.Windows.Forms.Button
    Friend WithEvents cmdModColor As System.Windows.Forms.Button
    Friend WithEvents cmdFrqColor As System.Windows.Forms.Button
    Friend WithEvents cmdQSOColor As System.Windows.Forms.Button
    Friend WithEvents cmdSWLColor As System.Windows.Forms.Button
    Friend WithEvents cmdPSEColor As System.Windows.Forms.Button
    Friend WithEvents cmdTNXColor As System.Windows.Forms.Button
    Friend WithEvents cmdTxt1Color As System.Windows.Forms.Button
    Friend WithEvents cmdTxt2Color As System.Windows.Forms.Button
    Friend WithEvents txtRfzFont As System.Windows.Forms.TextBox
    Friend WithEvents txtDatFont As System.Windows.Forms.TextBox
    Friend WithEvents txtZeitFont As System.Windows.Forms.TextBox
    Friend WithEvents txtModFont As System.Windows.Forms.TextBox
    Friend WithEvents txtFrqFont As System.Windows.Forms.TextBox
    Friend WithEvents txtQSOFont As System.Windows.Forms.TextBox
    Friend WithEvents txtSWLFont As System.Windows.Forms.TextBox
    Friend WithEvents txtPSEFont As System.Windows.Forms.TextBox
    Friend WithEvents txtTNXFont As System.Windows.Forms.TextBox
    Friend WithEvents txtText1Font As System.Windows.Forms.TextBox
    Friend WithEvents txtText2Font As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRSTFont As System.Windows.Forms.TextBox
    Friend WithEvents cmdRSTColor As System.Windows.Forms.Button
    Friend WithEvents txtRSTY As System.Windows.Forms.TextBox
    Friend WithEvents txtRSTX As System.Windows.Forms.TextBox
    Friend WithEvents chkRST As System.Windows.Forms.CheckBox
End Class
