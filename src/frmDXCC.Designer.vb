<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDXCC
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
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdGearbeitet = New System.Windows.Forms.Button()
        Me.cmdBestätigt = New System.Windows.Forms.Button()
        Me.cmdAktu = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(188, 138)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdGearbeitet
        '
        Me.cmdGearbeitet.Location = New System.Drawing.Point(188, 12)
        Me.cmdGearbeitet.Name = "cmdGearbeitet"
        Me.cmdGearbeitet.Size = New System.Drawing.Size(75, 23)
        Me.cmdGearbeitet.TabIndex = 1
        Me.cmdGearbeitet.Text = "Gearbeitet"
        Me.cmdGearbeitet.UseVisualStyleBackColor = True
        '
        'cmdBestätigt
        '
        Me.cmdBestätigt.Location = New System.Drawing.Point(188, 41)
        Me.cmdBestätigt.Name = "cmdBestätigt"
        Me.cmdBestätigt.Size = New System.Drawing.Size(75, 23)
        Me.cmdBestätigt.TabIndex = 2
        Me.cmdBestätigt.Text = "Bestätigt"
        Me.cmdBestätigt.UseVisualStyleBackColor = True
        '
        'cmdAktu
        '
        Me.cmdAktu.Location = New System.Drawing.Point(188, 87)
        Me.cmdAktu.Name = "cmdAktu"
        Me.cmdAktu.Size = New System.Drawing.Size(75, 23)
        Me.cmdAktu.TabIndex = 3
        Me.cmdAktu.Text = "Aktualisieren"
        Me.cmdAktu.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 23)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(167, 134)
        Me.ListBox1.TabIndex = 5
        '
        'frmDXCC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdAktu)
        Me.Controls.Add(Me.cmdBestätigt)
        Me.Controls.Add(Me.cmdGearbeitet)
        Me.Controls.Add(Me.cmdOK)
        Me.Name = "frmDXCC"
        Me.Text = "DXCC - Statistik"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdGearbeitet As System.Windows.Forms.Button
    Friend WithEvents cmdBestätigt As System.Windows.Forms.Button
    Friend WithEvents cmdAktu As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
