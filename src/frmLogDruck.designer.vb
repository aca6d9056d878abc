<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogDruck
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
        Me.txtLogDruck = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtLogDruck
        '
        Me.txtLogDruck.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogDruck.Location = New System.Drawing.Point(2, 32)
        Me.txtLogDruck.Multiline = True
        Me.txtLogDruck.Name = "txtLogDruck"
        Me.txtLogDruck.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogDruck.Size = New System.Drawing.Size(1097, 172)
        Me.txtLogDruck.TabIndex = 0
        '
        'frmLogDruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1111, 262)
        Me.Controls.Add(Me.txtLogDruck)
        Me.Name = "frmLogDruck"
        Me.Text = "Drucktext"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLogDruck As System.Windows.Forms.TextBox
End Class
