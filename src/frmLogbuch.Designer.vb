<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogbuch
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
        Me.DaGrLogbuch = New System.Windows.Forms.DataGridView()
        Me.cmdNeu = New System.Windows.Forms.Button()
        Me.cmdLöschen = New System.Windows.Forms.Button()
        Me.cmdÜbernehmen = New System.Windows.Forms.Button()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        CType(Me.DaGrLogbuch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DaGrLogbuch
        '
        Me.DaGrLogbuch.AllowUserToAddRows = False
        Me.DaGrLogbuch.AllowUserToDeleteRows = False
        Me.DaGrLogbuch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DaGrLogbuch.Location = New System.Drawing.Point(12, 10)
        Me.DaGrLogbuch.MultiSelect = False
        Me.DaGrLogbuch.Name = "DaGrLogbuch"
        Me.DaGrLogbuch.ReadOnly = True
        Me.DaGrLogbuch.RowHeadersWidth = 30
        Me.DaGrLogbuch.Size = New System.Drawing.Size(395, 150)
        Me.DaGrLogbuch.TabIndex = 0
        '
        'cmdNeu
        '
        Me.cmdNeu.Location = New System.Drawing.Point(12, 166)
        Me.cmdNeu.Name = "cmdNeu"
        Me.cmdNeu.Size = New System.Drawing.Size(197, 23)
        Me.cmdNeu.TabIndex = 1
        Me.cmdNeu.Text = "Neu"
        Me.cmdNeu.UseVisualStyleBackColor = True
        '
        'cmdLöschen
        '
        Me.cmdLöschen.Location = New System.Drawing.Point(210, 166)
        Me.cmdLöschen.Name = "cmdLöschen"
        Me.cmdLöschen.Size = New System.Drawing.Size(197, 23)
        Me.cmdLöschen.TabIndex = 2
        Me.cmdLöschen.Text = "Löschen"
        Me.cmdLöschen.UseVisualStyleBackColor = True
        '
        'cmdÜbernehmen
        '
        Me.cmdÜbernehmen.Location = New System.Drawing.Point(12, 205)
        Me.cmdÜbernehmen.Name = "cmdÜbernehmen"
        Me.cmdÜbernehmen.Size = New System.Drawing.Size(197, 23)
        Me.cmdÜbernehmen.TabIndex = 3
        Me.cmdÜbernehmen.Text = "Übernehmen"
        Me.cmdÜbernehmen.UseVisualStyleBackColor = True
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(210, 205)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(197, 23)
        Me.cmdAbbrechen.TabIndex = 4
        Me.cmdAbbrechen.Text = "Abbrechen"
        Me.cmdAbbrechen.UseVisualStyleBackColor = True
        '
        'frmLogbuch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdAbbrechen)
        Me.Controls.Add(Me.cmdÜbernehmen)
        Me.Controls.Add(Me.cmdLöschen)
        Me.Controls.Add(Me.cmdNeu)
        Me.Controls.Add(Me.DaGrLogbuch)
        Me.Name = "frmLogbuch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Logbuchverwaltung"
        CType(Me.DaGrLogbuch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DaGrLogbuch As System.Windows.Forms.DataGridView
    Friend WithEvents cmdNeu As System.Windows.Forms.Button
    Friend WithEvents cmdLöschen As System.Windows.Forms.Button
    Friend WithEvents cmdÜbernehmen As System.Windows.Forms.Button
    Friend WithEvents cmdAbbrechen As System.Windows.Forms.Button
End Class
