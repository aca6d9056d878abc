<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmÜbernahme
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdAlle = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.chkDatum = New System.Windows.Forms.CheckBox
        Me.chkZeit = New System.Windows.Forms.CheckBox
        Me.chkEndzeit = New System.Windows.Forms.CheckBox
        Me.chkBetriebsart = New System.Windows.Forms.CheckBox
        Me.chkFrequenz = New System.Windows.Forms.CheckBox
        Me.chkRSTan = New System.Windows.Forms.CheckBox
        Me.chkRSTab = New System.Windows.Forms.CheckBox
        Me.chkBemerkung = New System.Windows.Forms.CheckBox
        Me.cmdKeine = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 55)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Alle Felder aktivieren die vom vorherigen QSO- Eintrag übernommen werden sollen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAlle
        '
        Me.cmdAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlle.Location = New System.Drawing.Point(36, 241)
        Me.cmdAlle.Name = "cmdAlle"
        Me.cmdAlle.Size = New System.Drawing.Size(75, 23)
        Me.cmdAlle.TabIndex = 1
        Me.cmdAlle.Text = "Alle"
        Me.cmdAlle.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(36, 298)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'chkDatum
        '
        Me.chkDatum.AutoSize = True
        Me.chkDatum.Location = New System.Drawing.Point(30, 57)
        Me.chkDatum.Name = "chkDatum"
        Me.chkDatum.Size = New System.Drawing.Size(57, 17)
        Me.chkDatum.TabIndex = 3
        Me.chkDatum.Text = "Datum"
        Me.chkDatum.UseVisualStyleBackColor = True
        '
        'chkZeit
        '
        Me.chkZeit.AutoSize = True
        Me.chkZeit.Location = New System.Drawing.Point(30, 80)
        Me.chkZeit.Name = "chkZeit"
        Me.chkZeit.Size = New System.Drawing.Size(44, 17)
        Me.chkZeit.TabIndex = 4
        Me.chkZeit.Text = "Zeit"
        Me.chkZeit.UseVisualStyleBackColor = True
        '
        'chkEndzeit
        '
        Me.chkEndzeit.AutoSize = True
        Me.chkEndzeit.Location = New System.Drawing.Point(30, 103)
        Me.chkEndzeit.Name = "chkEndzeit"
        Me.chkEndzeit.Size = New System.Drawing.Size(61, 17)
        Me.chkEndzeit.TabIndex = 5
        Me.chkEndzeit.Text = "Endzeit"
        Me.chkEndzeit.UseVisualStyleBackColor = True
        '
        'chkBetriebsart
        '
        Me.chkBetriebsart.AutoSize = True
        Me.chkBetriebsart.Location = New System.Drawing.Point(30, 126)
        Me.chkBetriebsart.Name = "chkBetriebsart"
        Me.chkBetriebsart.Size = New System.Drawing.Size(76, 17)
        Me.chkBetriebsart.TabIndex = 6
        Me.chkBetriebsart.Text = "Betriebsart"
        Me.chkBetriebsart.UseVisualStyleBackColor = True
        '
        'chkFrequenz
        '
        Me.chkFrequenz.AutoSize = True
        Me.chkFrequenz.Location = New System.Drawing.Point(30, 149)
        Me.chkFrequenz.Name = "chkFrequenz"
        Me.chkFrequenz.Size = New System.Drawing.Size(70, 17)
        Me.chkFrequenz.TabIndex = 7
        Me.chkFrequenz.Text = "Frequenz"
        Me.chkFrequenz.UseVisualStyleBackColor = True
        '
        'chkRSTan
        '
        Me.chkRSTan.AutoSize = True
        Me.chkRSTan.Location = New System.Drawing.Point(30, 172)
        Me.chkRSTan.Name = "chkRSTan"
        Me.chkRSTan.Size = New System.Drawing.Size(60, 17)
        Me.chkRSTan.TabIndex = 8
        Me.chkRSTan.Text = "RSTan"
        Me.chkRSTan.UseVisualStyleBackColor = True
        '
        'chkRSTab
        '
        Me.chkRSTab.AutoSize = True
        Me.chkRSTab.Location = New System.Drawing.Point(30, 195)
        Me.chkRSTab.Name = "chkRSTab"
        Me.chkRSTab.Size = New System.Drawing.Size(60, 17)
        Me.chkRSTab.TabIndex = 9
        Me.chkRSTab.Text = "RSTab"
        Me.chkRSTab.UseVisualStyleBackColor = True
        '
        'chkBemerkung
        '
        Me.chkBemerkung.AutoSize = True
        Me.chkBemerkung.Location = New System.Drawing.Point(30, 218)
        Me.chkBemerkung.Name = "chkBemerkung"
        Me.chkBemerkung.Size = New System.Drawing.Size(80, 17)
        Me.chkBemerkung.TabIndex = 10
        Me.chkBemerkung.Text = "Bemerkung"
        Me.chkBemerkung.UseVisualStyleBackColor = True
        '
        'cmdKeine
        '
        Me.cmdKeine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKeine.Location = New System.Drawing.Point(36, 269)
        Me.cmdKeine.Name = "cmdKeine"
        Me.cmdKeine.Size = New System.Drawing.Size(75, 23)
        Me.cmdKeine.TabIndex = 11
        Me.cmdKeine.Text = "Keine"
        Me.cmdKeine.UseVisualStyleBackColor = True
        '
        'frmÜbernahme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(155, 333)
        Me.Controls.Add(Me.cmdKeine)
        Me.Controls.Add(Me.chkBemerkung)
        Me.Controls.Add(Me.chkRSTab)
        Me.Controls.Add(Me.chkRSTan)
        Me.Controls.Add(Me.chkFrequenz)
        Me.Controls.Add(Me.chkBetriebsart)
        Me.Controls.Add(Me.chkEndzeit)
        Me.Controls.Add(Me.chkZeit)
        Me.Controls.Add(Me.chkDatum)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdAlle)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmÜbernahme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdAlle As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents chkDatum As System.Windows.Forms.CheckBox
    Friend WithEvents chkZeit As System.Windows.Forms.CheckBox
    Friend WithEvents chkEndzeit As System.Windows.Forms.CheckBox
    Friend WithEvents chkBetriebsart As System.Windows.Forms.CheckBox
    Friend WithEvents chkFrequenz As System.Windows.Forms.CheckBox
    Friend WithEvents chkRSTan As System.Windows.Forms.CheckBox
    Friend WithEvents chkRSTab As System.Windows.Forms.CheckBox
    Friend WithEvents chkBemerkung As System.Windows.Forms.CheckBox
    Friend WithEvents cmdKeine As System.Windows.Forms.Button
End Class
