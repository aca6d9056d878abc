<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdif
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
        Me.proAdif = New System.Windows.Forms.ProgressBar
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdAbbrechen = New System.Windows.Forms.Button
        Me.OpenAdif = New System.Windows.Forms.OpenFileDialog
        Me.cmdFehler = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'proAdif
        '
        Me.proAdif.Location = New System.Drawing.Point(12, 12)
        Me.proAdif.Name = "proAdif"
        Me.proAdif.Size = New System.Drawing.Size(686, 19)
        Me.proAdif.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 46)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(96, 29)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "Übernehmen"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(606, 46)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(92, 29)
        Me.cmdAbbrechen.TabIndex = 2
        Me.cmdAbbrechen.Text = "Abbrechen"
        Me.cmdAbbrechen.UseVisualStyleBackColor = True
        '
        'OpenAdif
        '
        Me.OpenAdif.FileName = "OpenFileDialog1"
        '
        'cmdFehler
        '
        Me.cmdFehler.Location = New System.Drawing.Point(296, 49)
        Me.cmdFehler.Name = "cmdFehler"
        Me.cmdFehler.Size = New System.Drawing.Size(126, 23)
        Me.cmdFehler.TabIndex = 3
        Me.cmdFehler.Text = "Fehlerliste anzeigen"
        Me.cmdFehler.UseVisualStyleBackColor = True
        '
        'frmAdif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 87)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdFehler)
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.proAdif)
        Me.Name = "frmAdif"
        Me.Text = "ADIF - Datei importieren"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents proAdif As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAbbrechen As System.Windows.Forms.Button
    Friend WithEvents OpenAdif As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdFehler As System.Windows.Forms.Button
End Class
