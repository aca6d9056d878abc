Partial Class frmHaupt
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Kann mit dem Windows Form-Designer bearbeitet werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDaten = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuafuLogS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMixWS = New System.Windows.Forms.ToolStripMenuItem()
        Me.nmuLaden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAfuLogL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMixWL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMixw = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFremd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAlt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoganhängen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuADFIImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuADFIExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogGe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogau = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEnde = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptinen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUTC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEinsetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuÜbername = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKartenleaut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLocator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSommerzeit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoSuche = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEchtzeit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDruckenLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogGes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogAus = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDruckenAufkleber = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAufkAlle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAufkQSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDruckenKarte = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKarteAlle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKarteQSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDruckRück = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLogbuch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatistik = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatisEinst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDXCCAn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDOKAn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDXCC = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSuchen = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.chkkeine = New System.Windows.Forms.CheckBox()
        Me.chkan = New System.Windows.Forms.CheckBox()
        Me.chkab = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtRSTab = New System.Windows.Forms.TextBox()
        Me.txtRSTan = New System.Windows.Forms.TextBox()
        Me.txtLocator = New System.Windows.Forms.TextBox()
        Me.txtDok = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboFrequenz = New System.Windows.Forms.ComboBox()
        Me.cboBetriebsart = New System.Windows.Forms.ComboBox()
        Me.txtQTH = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtErweiterung = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRufzeichen = New System.Windows.Forms.TextBox()
        Me.txtEndZeit = New System.Windows.Forms.MaskedTextBox()
        Me.txtZeit = New System.Windows.Forms.MaskedTextBox()
        Me.txtDatum = New System.Windows.Forms.MaskedTextBox()
        Me.lblLand = New System.Windows.Forms.Label()
        Me.cmdÜbernehmen = New System.Windows.Forms.Button()
        Me.cmdQTHAnzeige = New System.Windows.Forms.Button()
        Me.cmdEntfernung = New System.Windows.Forms.Button()
        Me.cmdLöschen = New System.Windows.Forms.Button()
        Me.ContextListe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRücksetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuÄndern = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLöschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNeuLaden = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSuchen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEntfernung = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPflegen = New System.Windows.Forms.ToolStripMenuItem()
        Me.timZeit = New System.Windows.Forms.Timer(Me.components)
        Me.opendialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.DaGrListe = New System.Windows.Forms.DataGridView()
        Me.Kartendruck = New System.Drawing.Printing.PrintDocument()
        Me.AufkleberDruck = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextListe.SuspendLayout()
        CType(Me.DaGrListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDaten, Me.mnuOptinen, Me.mnuEchtzeit, Me.mnuDrucken, Me.mnuLogbuch, Me.mnuListe, Me.mnuStatistik})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(815, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuDaten
        '
        Me.mnuDaten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSichern, Me.nmuLaden, Me.mnuMixw, Me.mnuAlt, Me.mnuLoganhängen, Me.mnuADFIImport, Me.mnuADFIExport, Me.mnuEnde})
        Me.mnuDaten.Name = "mnuDaten"
        Me.mnuDaten.Size = New System.Drawing.Size(50, 19)
        Me.mnuDaten.Text = "Daten"
        '
        'mnuSichern
        '
        Me.mnuSichern.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuafuLogS, Me.mnuMixWS})
        Me.mnuSichern.Name = "mnuSichern"
        Me.mnuSichern.Size = New System.Drawing.Size(181, 22)
        Me.mnuSichern.Text = "Sichern"
        '
        'mnuafuLogS
        '
        Me.mnuafuLogS.Name = "mnuafuLogS"
        Me.mnuafuLogS.Size = New System.Drawing.Size(110, 22)
        Me.mnuafuLogS.Text = "Afulog"
        '
        'mnuMixWS
        '
        Me.mnuMixWS.Name = "mnuMixWS"
        Me.mnuMixWS.Size = New System.Drawing.Size(110, 22)
        Me.mnuMixWS.Text = "MixW"
        '
        'nmuLaden
        '
        Me.nmuLaden.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAfuLogL, Me.mnuMixWL})
        Me.nmuLaden.Name = "nmuLaden"
        Me.nmuLaden.Size = New System.Drawing.Size(181, 22)
        Me.nmuLaden.Text = "Laden"
        '
        'mnuAfuLogL
        '
        Me.mnuAfuLogL.Name = "mnuAfuLogL"
        Me.mnuAfuLogL.Size = New System.Drawing.Size(113, 22)
        Me.mnuAfuLogL.Text = "AfuLog"
        '
        'mnuMixWL
        '
        Me.mnuMixWL.Name = "mnuMixWL"
        Me.mnuMixWL.Size = New System.Drawing.Size(113, 22)
        Me.mnuMixWL.Text = "MixW"
        '
        'mnuMixw
        '
        Me.mnuMixw.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEigen, Me.mnuFremd})
        Me.mnuMixw.Name = "mnuMixw"
        Me.mnuMixw.Size = New System.Drawing.Size(181, 22)
        Me.mnuMixw.Text = "MixW- Übernehmen"
        '
        'mnuEigen
        '
        Me.mnuEigen.Name = "mnuEigen"
        Me.mnuEigen.Size = New System.Drawing.Size(106, 22)
        Me.mnuEigen.Text = "eigen"
        '
        'mnuFremd
        '
        Me.mnuFremd.Name = "mnuFremd"
        Me.mnuFremd.Size = New System.Drawing.Size(106, 22)
        Me.mnuFremd.Text = "fremd"
        '
        'mnuAlt
        '
        Me.mnuAlt.Name = "mnuAlt"
        Me.mnuAlt.Size = New System.Drawing.Size(181, 22)
        Me.mnuAlt.Text = "Alte Version Laden"
        '
        'mnuLoganhängen
        '
        Me.mnuLoganhängen.Name = "mnuLoganhängen"
        Me.mnuLoganhängen.Size = New System.Drawing.Size(181, 22)
        Me.mnuLoganhängen.Text = "Loganhängen"
        '
        'mnuADFIImport
        '
        Me.mnuADFIImport.Name = "mnuADFIImport"
        Me.mnuADFIImport.Size = New System.Drawing.Size(181, 22)
        Me.mnuADFIImport.Text = "ADIF Importieren"
        '
        'mnuADFIExport
        '
        Me.mnuADFIExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogGe, Me.mnuLogau})
        Me.mnuADFIExport.Name = "mnuADFIExport"
        Me.mnuADFIExport.Size = New System.Drawing.Size(181, 22)
        Me.mnuADFIExport.Text = "ADIF Exportieren"
        '
        'mnuLogGe
        '
        Me.mnuLogGe.Name = "mnuLogGe"
        Me.mnuLogGe.Size = New System.Drawing.Size(137, 22)
        Me.mnuLogGe.Text = "Log Gesamt"
        '
        'mnuLogau
        '
        Me.mnuLogau.Name = "mnuLogau"
        Me.mnuLogau.Size = New System.Drawing.Size(137, 22)
        Me.mnuLogau.Text = "Log Auszug"
        '
        'mnuEnde
        '
        Me.mnuEnde.Name = "mnuEnde"
        Me.mnuEnde.Size = New System.Drawing.Size(181, 22)
        Me.mnuEnde.Text = "Ende"
        '
        'mnuOptinen
        '
        Me.mnuOptinen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUTC, Me.mnuEinsetzen, Me.mnuÜbername, Me.mnuKartenleaut, Me.mnuLocator, Me.mnuSommerzeit, Me.mnuAutoSuche})
        Me.mnuOptinen.Name = "mnuOptinen"
        Me.mnuOptinen.Size = New System.Drawing.Size(69, 19)
        Me.mnuOptinen.Text = "Optionen"
        '
        'mnuUTC
        '
        Me.mnuUTC.Name = "mnuUTC"
        Me.mnuUTC.Size = New System.Drawing.Size(180, 22)
        Me.mnuUTC.Text = "UTC- Differenz"
        '
        'mnuEinsetzen
        '
        Me.mnuEinsetzen.Name = "mnuEinsetzen"
        Me.mnuEinsetzen.Size = New System.Drawing.Size(180, 22)
        Me.mnuEinsetzen.Text = "Einsetzen"
        '
        'mnuÜbername
        '
        Me.mnuÜbername.Name = "mnuÜbername"
        Me.mnuÜbername.Size = New System.Drawing.Size(180, 22)
        Me.mnuÜbername.Text = "Übernahme"
        '
        'mnuKartenleaut
        '
        Me.mnuKartenleaut.Name = "mnuKartenleaut"
        Me.mnuKartenleaut.Size = New System.Drawing.Size(180, 22)
        Me.mnuKartenleaut.Text = "KartenLayout"
        '
        'mnuLocator
        '
        Me.mnuLocator.Name = "mnuLocator"
        Me.mnuLocator.Size = New System.Drawing.Size(180, 22)
        Me.mnuLocator.Text = "Locator"
        '
        'mnuSommerzeit
        '
        Me.mnuSommerzeit.Name = "mnuSommerzeit"
        Me.mnuSommerzeit.Size = New System.Drawing.Size(180, 22)
        Me.mnuSommerzeit.Text = "Autom. Sommerzeit"
        '
        'mnuAutoSuche
        '
        Me.mnuAutoSuche.Name = "mnuAutoSuche"
        Me.mnuAutoSuche.Size = New System.Drawing.Size(180, 22)
        Me.mnuAutoSuche.Text = "auto Suche"
        '
        'mnuEchtzeit
        '
        Me.mnuEchtzeit.Name = "mnuEchtzeit"
        Me.mnuEchtzeit.Size = New System.Drawing.Size(79, 19)
        Me.mnuEchtzeit.Text = "Echtzeit ein"
        '
        'mnuDrucken
        '
        Me.mnuDrucken.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDruckenLog, Me.mnuDruckenAufkleber, Me.mnuDruckenKarte, Me.mnuDruckRück})
        Me.mnuDrucken.Name = "mnuDrucken"
        Me.mnuDrucken.Size = New System.Drawing.Size(63, 19)
        Me.mnuDrucken.Text = "Drucken"
        '
        'mnuDruckenLog
        '
        Me.mnuDruckenLog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogGes, Me.mnuLogAus})
        Me.mnuDruckenLog.Name = "mnuDruckenLog"
        Me.mnuDruckenLog.Size = New System.Drawing.Size(133, 22)
        Me.mnuDruckenLog.Text = "Logbuch"
        '
        'mnuLogGes
        '
        Me.mnuLogGes.Name = "mnuLogGes"
        Me.mnuLogGes.Size = New System.Drawing.Size(174, 22)
        Me.mnuLogGes.Text = "gesamtes Logbuch"
        '
        'mnuLogAus
        '
        Me.mnuLogAus.Name = "mnuLogAus"
        Me.mnuLogAus.Size = New System.Drawing.Size(174, 22)
        Me.mnuLogAus.Text = "Logbuch Auszugt"
        '
        'mnuDruckenAufkleber
        '
        Me.mnuDruckenAufkleber.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAufkAlle, Me.mnuAufkQSL})
        Me.mnuDruckenAufkleber.Name = "mnuDruckenAufkleber"
        Me.mnuDruckenAufkleber.Size = New System.Drawing.Size(133, 22)
        Me.mnuDruckenAufkleber.Text = "Aufkleber"
        '
        'mnuAufkAlle
        '
        Me.mnuAufkAlle.Name = "mnuAufkAlle"
        Me.mnuAufkAlle.Size = New System.Drawing.Size(137, 22)
        Me.mnuAufkAlle.Text = "Alle"
        '
        'mnuAufkQSL
        '
        Me.mnuAufkQSL.Name = "mnuAufkQSL"
        Me.mnuAufkQSL.Size = New System.Drawing.Size(137, 22)
        Me.mnuAufkQSL.Text = "nur QSL- an"
        '
        'mnuDruckenKarte
        '
        Me.mnuDruckenKarte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKarteAlle, Me.mnuKarteQSL})
        Me.mnuDruckenKarte.Name = "mnuDruckenKarte"
        Me.mnuDruckenKarte.Size = New System.Drawing.Size(133, 22)
        Me.mnuDruckenKarte.Text = "Karte"
        '
        'mnuKarteAlle
        '
        Me.mnuKarteAlle.Name = "mnuKarteAlle"
        Me.mnuKarteAlle.Size = New System.Drawing.Size(137, 22)
        Me.mnuKarteAlle.Text = "Alle"
        '
        'mnuKarteQSL
        '
        Me.mnuKarteQSL.Name = "mnuKarteQSL"
        Me.mnuKarteQSL.Size = New System.Drawing.Size(137, 22)
        Me.mnuKarteQSL.Text = "nur QSL- an"
        '
        'mnuDruckRück
        '
        Me.mnuDruckRück.Name = "mnuDruckRück"
        Me.mnuDruckRück.Size = New System.Drawing.Size(133, 22)
        Me.mnuDruckRück.Text = "Rücksetzen"
        '
        'mnuLogbuch
        '
        Me.mnuLogbuch.Name = "mnuLogbuch"
        Me.mnuLogbuch.Size = New System.Drawing.Size(107, 19)
        Me.mnuLogbuch.Text = "Logbuch wählen"
        '
        'mnuListe
        '
        Me.mnuListe.Name = "mnuListe"
        Me.mnuListe.Size = New System.Drawing.Size(107, 19)
        Me.mnuListe.Text = "Liste ausblenden"
        '
        'mnuStatistik
        '
        Me.mnuStatistik.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStatisEinst, Me.mnuDXCC, Me.mnuDOK})
        Me.mnuStatistik.Name = "mnuStatistik"
        Me.mnuStatistik.Size = New System.Drawing.Size(60, 19)
        Me.mnuStatistik.Text = "Statistik"
        '
        'mnuStatisEinst
        '
        Me.mnuStatisEinst.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDXCCAn, Me.mnuDOKAn})
        Me.mnuStatisEinst.Name = "mnuStatisEinst"
        Me.mnuStatisEinst.Size = New System.Drawing.Size(145, 22)
        Me.mnuStatisEinst.Text = "Einstellungen"
        '
        'mnuDXCCAn
        '
        Me.mnuDXCCAn.Name = "mnuDXCCAn"
        Me.mnuDXCCAn.Size = New System.Drawing.Size(193, 22)
        Me.mnuDXCCAn.Text = "Neuen DXCC anzeigen"
        '
        'mnuDOKAn
        '
        Me.mnuDOKAn.Name = "mnuDOKAn"
        Me.mnuDOKAn.Size = New System.Drawing.Size(193, 22)
        Me.mnuDOKAn.Text = "Neuen DOK anzeigen"
        '
        'mnuDXCC
        '
        Me.mnuDXCC.Name = "mnuDXCC"
        Me.mnuDXCC.Size = New System.Drawing.Size(145, 22)
        Me.mnuDXCC.Text = "DXCC"
        '
        'mnuDOK
        '
        Me.mnuDOK.Name = "mnuDOK"
        Me.mnuDOK.Size = New System.Drawing.Size(145, 22)
        Me.mnuDOK.Text = "DOK"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PeachPuff
        Me.GroupBox1.Controls.Add(Me.cmdSuchen)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.lblLand)
        Me.GroupBox1.Controls.Add(Me.cmdÜbernehmen)
        Me.GroupBox1.Controls.Add(Me.cmdQTHAnzeige)
        Me.GroupBox1.Controls.Add(Me.cmdEntfernung)
        Me.GroupBox1.Controls.Add(Me.cmdLöschen)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(782, 210)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "QSO - Eingabe"
        '
        'cmdSuchen
        '
        Me.cmdSuchen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchen.Location = New System.Drawing.Point(178, 165)
        Me.cmdSuchen.Name = "cmdSuchen"
        Me.cmdSuchen.Size = New System.Drawing.Size(90, 24)
        Me.cmdSuchen.TabIndex = 34
        Me.cmdSuchen.Text = "Suchen"
        Me.cmdSuchen.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.txtBemerkung)
        Me.Panel5.Location = New System.Drawing.Point(480, 135)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(273, 71)
        Me.Panel5.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(3, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Bemerkung"
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(79, 4)
        Me.txtBemerkung.MaxLength = 200
        Me.txtBemerkung.Multiline = True
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBemerkung.Size = New System.Drawing.Size(182, 64)
        Me.txtBemerkung.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.chkkeine)
        Me.Panel4.Controls.Add(Me.chkan)
        Me.Panel4.Controls.Add(Me.chkab)
        Me.Panel4.Location = New System.Drawing.Point(646, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(107, 107)
        Me.Panel4.TabIndex = 32
        '
        'chkkeine
        '
        Me.chkkeine.AutoSize = True
        Me.chkkeine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkkeine.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkkeine.Location = New System.Drawing.Point(14, 7)
        Me.chkkeine.Name = "chkkeine"
        Me.chkkeine.Size = New System.Drawing.Size(78, 18)
        Me.chkkeine.TabIndex = 12
        Me.chkkeine.Text = "keine QSL"
        Me.chkkeine.UseCompatibleTextRendering = True
        Me.chkkeine.UseVisualStyleBackColor = True
        '
        'chkan
        '
        Me.chkan.AutoSize = True
        Me.chkan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkan.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkan.Location = New System.Drawing.Point(14, 43)
        Me.chkan.Name = "chkan"
        Me.chkan.Size = New System.Drawing.Size(68, 17)
        Me.chkan.TabIndex = 13
        Me.chkan.Text = "QSL an"
        Me.chkan.UseVisualStyleBackColor = True
        '
        'chkab
        '
        Me.chkab.AutoSize = True
        Me.chkab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkab.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chkab.Location = New System.Drawing.Point(14, 77)
        Me.chkab.Name = "chkab"
        Me.chkab.Size = New System.Drawing.Size(68, 17)
        Me.chkab.TabIndex = 14
        Me.chkab.Text = "QSL ab"
        Me.chkab.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtRSTab)
        Me.Panel3.Controls.Add(Me.txtRSTan)
        Me.Panel3.Controls.Add(Me.txtLocator)
        Me.Panel3.Controls.Add(Me.txtDok)
        Me.Panel3.Location = New System.Drawing.Point(440, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 107)
        Me.Panel3.TabIndex = 31
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(3, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Dok"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(3, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Locator"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(3, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "RSTan"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(3, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "RSTab"
        '
        'txtRSTab
        '
        Me.txtRSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRSTab.Location = New System.Drawing.Point(87, 79)
        Me.txtRSTab.MaxLength = 6
        Me.txtRSTab.Name = "txtRSTab"
        Me.txtRSTab.Size = New System.Drawing.Size(100, 20)
        Me.txtRSTab.TabIndex = 11
        '
        'txtRSTan
        '
        Me.txtRSTan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRSTan.Location = New System.Drawing.Point(87, 53)
        Me.txtRSTan.MaxLength = 6
        Me.txtRSTan.Name = "txtRSTan"
        Me.txtRSTan.Size = New System.Drawing.Size(100, 20)
        Me.txtRSTan.TabIndex = 10
        '
        'txtLocator
        '
        Me.txtLocator.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLocator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocator.Location = New System.Drawing.Point(87, 30)
        Me.txtLocator.MaxLength = 6
        Me.txtLocator.Name = "txtLocator"
        Me.txtLocator.Size = New System.Drawing.Size(100, 20)
        Me.txtLocator.TabIndex = 9
        '
        'txtDok
        '
        Me.txtDok.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDok.Location = New System.Drawing.Point(87, 5)
        Me.txtDok.MaxLength = 15
        Me.txtDok.Name = "txtDok"
        Me.txtDok.Size = New System.Drawing.Size(100, 20)
        Me.txtDok.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cboFrequenz)
        Me.Panel2.Controls.Add(Me.cboBetriebsart)
        Me.Panel2.Controls.Add(Me.txtQTH)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Location = New System.Drawing.Point(209, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(225, 109)
        Me.Panel2.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(3, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "QTH"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(3, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Betriebsart"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(3, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Frequenz  (kHz)"
        '
        'cboFrequenz
        '
        Me.cboFrequenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFrequenz.FormattingEnabled = True
        Me.cboFrequenz.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboFrequenz.Location = New System.Drawing.Point(106, 81)
        Me.cboFrequenz.MaxLength = 7
        Me.cboFrequenz.Name = "cboFrequenz"
        Me.cboFrequenz.Size = New System.Drawing.Size(108, 21)
        Me.cboFrequenz.TabIndex = 7
        '
        'cboBetriebsart
        '
        Me.cboBetriebsart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBetriebsart.FormattingEnabled = True
        Me.cboBetriebsart.Location = New System.Drawing.Point(106, 55)
        Me.cboBetriebsart.MaxLength = 10
        Me.cboBetriebsart.Name = "cboBetriebsart"
        Me.cboBetriebsart.Size = New System.Drawing.Size(108, 21)
        Me.cboBetriebsart.TabIndex = 6
        '
        'txtQTH
        '
        Me.txtQTH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQTH.Location = New System.Drawing.Point(106, 32)
        Me.txtQTH.MaxLength = 30
        Me.txtQTH.Name = "txtQTH"
        Me.txtQTH.Size = New System.Drawing.Size(108, 20)
        Me.txtQTH.TabIndex = 5
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(106, 7)
        Me.txtName.MaxLength = 15
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(108, 20)
        Me.txtName.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtErweiterung)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtRufzeichen)
        Me.Panel1.Controls.Add(Me.txtEndZeit)
        Me.Panel1.Controls.Add(Me.txtZeit)
        Me.Panel1.Controls.Add(Me.txtDatum)
        Me.Panel1.Location = New System.Drawing.Point(11, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(183, 109)
        Me.Panel1.TabIndex = 29
        '
        'txtErweiterung
        '
        Me.txtErweiterung.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtErweiterung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErweiterung.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtErweiterung.Location = New System.Drawing.Point(157, 7)
        Me.txtErweiterung.MaxLength = 2
        Me.txtErweiterung.Name = "txtErweiterung"
        Me.txtErweiterung.Size = New System.Drawing.Size(23, 20)
        Me.txtErweiterung.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(3, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Rufzeichen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Datum"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(3, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Zeit"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(3, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Endzeit"
        '
        'txtRufzeichen
        '
        Me.txtRufzeichen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRufzeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRufzeichen.Location = New System.Drawing.Point(80, 7)
        Me.txtRufzeichen.MaxLength = 15
        Me.txtRufzeichen.Name = "txtRufzeichen"
        Me.txtRufzeichen.Size = New System.Drawing.Size(77, 20)
        Me.txtRufzeichen.TabIndex = 0
        '
        'txtEndZeit
        '
        Me.txtEndZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndZeit.Location = New System.Drawing.Point(80, 81)
        Me.txtEndZeit.Mask = "90:00:00"
        Me.txtEndZeit.Name = "txtEndZeit"
        Me.txtEndZeit.Size = New System.Drawing.Size(54, 20)
        Me.txtEndZeit.TabIndex = 4
        '
        'txtZeit
        '
        Me.txtZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZeit.Location = New System.Drawing.Point(80, 55)
        Me.txtZeit.Mask = "90:00:00"
        Me.txtZeit.Name = "txtZeit"
        Me.txtZeit.Size = New System.Drawing.Size(54, 20)
        Me.txtZeit.TabIndex = 3
        '
        'txtDatum
        '
        Me.txtDatum.BeepOnError = True
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatum.Location = New System.Drawing.Point(80, 32)
        Me.txtDatum.Mask = "00/00/0000"
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(86, 20)
        Me.txtDatum.TabIndex = 2
        Me.txtDatum.ValidatingType = GetType(Date)
        '
        'lblLand
        '
        Me.lblLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLand.Location = New System.Drawing.Point(7, 125)
        Me.lblLand.Name = "lblLand"
        Me.lblLand.Size = New System.Drawing.Size(358, 25)
        Me.lblLand.TabIndex = 28
        '
        'cmdÜbernehmen
        '
        Me.cmdÜbernehmen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmdÜbernehmen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdÜbernehmen.FlatAppearance.BorderSize = 2
        Me.cmdÜbernehmen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OrangeRed
        Me.cmdÜbernehmen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.cmdÜbernehmen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdÜbernehmen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdÜbernehmen.Location = New System.Drawing.Point(6, 164)
        Me.cmdÜbernehmen.Name = "cmdÜbernehmen"
        Me.cmdÜbernehmen.Size = New System.Drawing.Size(90, 24)
        Me.cmdÜbernehmen.TabIndex = 16
        Me.cmdÜbernehmen.Text = "Übernehmen"
        Me.cmdÜbernehmen.UseVisualStyleBackColor = False
        '
        'cmdQTHAnzeige
        '
        Me.cmdQTHAnzeige.BackColor = System.Drawing.Color.PapayaWhip
        Me.cmdQTHAnzeige.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdQTHAnzeige.FlatAppearance.BorderSize = 2
        Me.cmdQTHAnzeige.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OrangeRed
        Me.cmdQTHAnzeige.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.cmdQTHAnzeige.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdQTHAnzeige.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQTHAnzeige.Location = New System.Drawing.Point(344, 165)
        Me.cmdQTHAnzeige.Name = "cmdQTHAnzeige"
        Me.cmdQTHAnzeige.Size = New System.Drawing.Size(90, 24)
        Me.cmdQTHAnzeige.TabIndex = 19
        Me.cmdQTHAnzeige.Text = "QTH- Anzeige"
        Me.cmdQTHAnzeige.UseVisualStyleBackColor = False
        '
        'cmdEntfernung
        '
        Me.cmdEntfernung.AllowDrop = True
        Me.cmdEntfernung.BackColor = System.Drawing.Color.PapayaWhip
        Me.cmdEntfernung.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdEntfernung.FlatAppearance.BorderSize = 2
        Me.cmdEntfernung.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OrangeRed
        Me.cmdEntfernung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.cmdEntfernung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEntfernung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEntfernung.Location = New System.Drawing.Point(265, 165)
        Me.cmdEntfernung.Name = "cmdEntfernung"
        Me.cmdEntfernung.Size = New System.Drawing.Size(90, 24)
        Me.cmdEntfernung.TabIndex = 18
        Me.cmdEntfernung.Text = "Entfernung"
        Me.cmdEntfernung.UseVisualStyleBackColor = False
        '
        'cmdLöschen
        '
        Me.cmdLöschen.BackColor = System.Drawing.Color.PapayaWhip
        Me.cmdLöschen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdLöschen.FlatAppearance.BorderSize = 2
        Me.cmdLöschen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OrangeRed
        Me.cmdLöschen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.cmdLöschen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdLöschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLöschen.Location = New System.Drawing.Point(91, 165)
        Me.cmdLöschen.Name = "cmdLöschen"
        Me.cmdLöschen.Size = New System.Drawing.Size(90, 24)
        Me.cmdLöschen.TabIndex = 17
        Me.cmdLöschen.Text = "Löschen"
        Me.cmdLöschen.UseVisualStyleBackColor = False
        '
        'ContextListe
        '
        Me.ContextListe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRücksetzen, Me.mnuÄndern, Me.mnuLöschen, Me.mnuNeuLaden, Me.mnuSuchen, Me.mnuEntfernung})
        Me.ContextListe.Name = "ContextListe"
        Me.ContextListe.Size = New System.Drawing.Size(166, 136)
        '
        'mnuRücksetzen
        '
        Me.mnuRücksetzen.Name = "mnuRücksetzen"
        Me.mnuRücksetzen.Size = New System.Drawing.Size(165, 22)
        Me.mnuRücksetzen.Text = "Gitter Rücksetzen"
        '
        'mnuÄndern
        '
        Me.mnuÄndern.Name = "mnuÄndern"
        Me.mnuÄndern.Size = New System.Drawing.Size(165, 22)
        Me.mnuÄndern.Text = "Datensatz ändern"
        '
        'mnuLöschen
        '
        Me.mnuLöschen.Name = "mnuLöschen"
        Me.mnuLöschen.Size = New System.Drawing.Size(165, 22)
        Me.mnuLöschen.Text = "Löschen"
        '
        'mnuNeuLaden
        '
        Me.mnuNeuLaden.Name = "mnuNeuLaden"
        Me.mnuNeuLaden.Size = New System.Drawing.Size(165, 22)
        Me.mnuNeuLaden.Text = "Neu Laden"
        '
        'mnuSuchen
        '
        Me.mnuSuchen.Name = "mnuSuchen"
        Me.mnuSuchen.Size = New System.Drawing.Size(165, 22)
        Me.mnuSuchen.Text = "Suchen"
        '
        'mnuEntfernung
        '
        Me.mnuEntfernung.Name = "mnuEntfernung"
        Me.mnuEntfernung.Size = New System.Drawing.Size(165, 22)
        Me.mnuEntfernung.Text = "Entfernung"
        '
        'mnuPflegen
        '
        Me.mnuPflegen.Name = "mnuPflegen"
        Me.mnuPflegen.Size = New System.Drawing.Size(172, 22)
        Me.mnuPflegen.Text = "QSLKarte einpflegen"
        '
        'timZeit
        '
        Me.timZeit.Interval = 1000
        '
        'opendialog
        '
        Me.opendialog.FileName = "OpenFileDialog1"
        '
        'DaGrListe
        '
        Me.DaGrListe.AllowUserToAddRows = False
        Me.DaGrListe.AllowUserToDeleteRows = False
        Me.DaGrListe.ReadOnly = True
        Me.DaGrListe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DaGrListe.ContextMenuStrip = Me.ContextListe
        Me.DaGrListe.Location = New System.Drawing.Point(12, 239)
        Me.DaGrListe.Name = "DaGrListe"
        Me.DaGrListe.RowHeadersWidth = 24
        Me.DaGrListe.Size = New System.Drawing.Size(782, 201)
        Me.DaGrListe.TabIndex = 20
        '
        'frmHaupt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightSalmon
        Me.ClientSize = New System.Drawing.Size(815, 456)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DaGrListe)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 100)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(1450, 800)
        Me.MinimumSize = New System.Drawing.Size(820, 276)
        Me.Name = "frmHaupt"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextListe.ResumeLayout(False)
        CType(Me.DaGrListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
