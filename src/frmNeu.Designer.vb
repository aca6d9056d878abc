<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeu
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
        Me.txtNeuRufzeichen = New System.Windows.Forms.TextBox()
        Me.txtPasswort = New System.Windows.Forms.TextBox()
        Me.txtNeuPasswort = New System.Windows.Forms.TextBox()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        Me.cmdAnlegen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtNeuRufzeichen
        '
        Me.txtNeuRufzeichen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNeuRufzeichen.Location = New System.Drawing.Point(88, 12)
        Me.txtNeuRufzeichen.Name = "txtNeuRufzeichen"
        Me.txtNeuRufzeichen.Size = New System.Drawing.Size(173, 20)
        Me.txtNeuRufzeichen.TabIndex = 0
        '
        'txtPasswort
        '
        Me.txtPasswort.Location = New System.Drawing.Point(88, 53)
        Me.txtPasswort.Name = "txtPasswort"
        Me.txtPasswort.Size = New System.Drawing.Size(173, 20)
        Me.txtPasswort.TabIndex = 1
        '
        'txtNeuPasswort
        '
        Me.txtNeuPasswort.Location = New System.Drawing.Point(88, 95)
        Me.txtNeuPasswort.Name = "txtNeuPasswort"
        Me.txtNeuPasswort.Size = New System.Drawing.Size(173, 20)
        Me.txtNeuPasswort.TabIndex = 2
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(170, 153)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(91, 23)
        Me.cmdAbbrechen.TabIndex = 4
        Me.cmdAbbrechen.Text = "Abbrechen"
        Me.cmdAbbrechen.UseVisualStyleBackColor = True
        '
        'cmdAnlegen
        '
        Me.cmdAnlegen.Location = New System.Drawing.Point(34, 153)
        Me.cmdAnlegen.Name = "cmdAnlegen"
        Me.cmdAnlegen.Size = New System.Drawing.Size(91, 23)
        Me.cmdAnlegen.TabIndex = 5
        Me.cmdAnlegen.Text = "Anlegen"
        Me.cmdAnlegen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Rufzeichen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Passwort"
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Password "
        '
        'Label5
        '
        Me.Label5.AccessibleName = "Wiederholung"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Wiederholung"
        '
        'frmNeu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdAnlegen)
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.Controls.Add(Me.txtNeuPasswort)
        Me.Controls.Add(Me.txtPasswort)
        Me.Controls.Add(Me.txtNeuRufzeichen)
        Me.Name = "frmNeu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neues Logbuch anlegen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNeuRufzeichen As System.Windows.Forms.TextBox
    Friend WithEvents txtPasswort As System.Windows.Forms.TextBox
    Friend WithEvents txtNeuPasswort As System.Windows.Forms.TextBox
    Friend WithEvents cmdAbbrechen As System.Windows.Forms.Button
    Friend WithEvents cmdAnlegen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
