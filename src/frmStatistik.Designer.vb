<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatistik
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
        Me.cmdDOK = New System.Windows.Forms.Button()
        Me.cmdDXCC = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdDOK
        '
        Me.cmdDOK.Location = New System.Drawing.Point(12, 23)
        Me.cmdDOK.Name = "cmdDOK"
        Me.cmdDOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdDOK.TabIndex = 0
        Me.cmdDOK.Text = "DOK"
        Me.cmdDOK.UseVisualStyleBackColor = True
        '
        'cmdDXCC
        '
        Me.cmdDXCC.Location = New System.Drawing.Point(115, 23)
        Me.cmdDXCC.Name = "cmdDXCC"
        Me.cmdDXCC.Size = New System.Drawing.Size(75, 23)
        Me.cmdDXCC.TabIndex = 1
        Me.cmdDXCC.Text = "DXCC"
        Me.cmdDXCC.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(215, 23)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmStatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdDXCC)
        Me.Controls.Add(Me.cmdDOK)
        Me.Name = "frmStatistik"
        Me.Text = "Statistik"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDOK As System.Windows.Forms.Button
    Friend WithEvents cmdDXCC As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
