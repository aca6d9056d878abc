''' <summary>
''' Holds the program-wide state as public module fields and structures that other modules read and
''' write directly. DOKDAT and DXCCDAT carry the semicolon-terminated lists built in Statistig,
''' Locator feeds the coordinate calculation in Standort, and Webadresse receives its result. The
''' structures group settings, grid values, insertion data, print and label data, card layout and
''' log records. Being value types, assigning one copies all its fields.
''' </summary>
Module Werte
    '-*- Einstellungen -*-

    Public DOKDAT As String = ""
    ''' <summary>
    ''' Starts empty, so the first Split yields one empty element and no value is found until
    ''' something is appended.
    ''' </summary>
    Public DXCCDAT As String = ""

    ''' <summary>
    ''' Until assigned, this holds DateTime.MinValue.
    ''' </summary>
    Public LogZeit As DateTime

    ''' <summary>
    ''' Settings record; until set, its Strings are Nothing, its Booleans False and its Integers 0.
    ''' </summary>
    Public Structure Einstel
        Dim Grid As Boolean
        Dim Echtzeit As Boolean
        Dim Rufzeichen As String
        Dim Logbuch As String
        Dim Zohne As Integer
        Dim Sommerzeit As Boolean
        Dim üDatum As Boolean
        Dim üZeit As Boolean
        Dim üEndzeit As Boolean
        Dim üBetriebsart As Boolean
        Dim üFrequenz As Boolean
        Dim üRSTan As Boolean
        Dim üRSTab As Boolean
        Dim üBemerkung As Boolean
        Dim Locator As String
        Dim Einsetzen As Boolean
        Dim Höhe As Integer
        Dim Breite As Integer
        Dim Resthöhe As Integer
        Dim AutoSuche As Boolean
        Dim Kartenname As String
        Dim DXCC As Boolean
        Dim DOK As Boolean
        Dim Stati As Boolean
    End Structure
    Public Einstellung As Einstel

    ''' <summary>
    ''' One Integer per log field, with names that parallel those of DBW.
    ''' </summary>
    Public Structure GridEin
        Dim NR As Integer
        Dim Ruf As Integer
        Dim Zeit As Integer
        Dim EZeit As Integer
        Dim Erw As Integer
        Dim Datum As Integer
        Dim Name As Integer
        Dim QTH As Integer
        Dim Betr As Integer
        Dim Freq As Integer
        Dim DOK As Integer
        Dim Loc As Integer
        Dim RSTan As Integer
        Dim RSTab As Integer
        Dim Keine As Integer
        Dim QSLan As Integer
        Dim QSLab As Integer
        Dim Bem As Integer
    End Structure
    Public GridWerte As GridEin

    Public Structure Einsatz
        Dim Rufzeichen As String
        Dim Name As String
        Dim QTH As String
        Dim DOK As String
        Dim Locator As String
    End Structure
    ''' <summary>
    ''' A single shared Einsatz; the Einsetzen field of Einstellung is a separate Boolean with the
    ''' same name.
    ''' </summary>
    Public Einsetzen As Einsatz

    Public Structure Drwerte
        Dim Rufzeichen As String
        Dim Datum As DateTime
        Dim Zeit As DateTime
        Dim Mode As String
        Dim Frequenz As String
        Dim RST As String
        Dim PSE As Boolean
        Dim Halt As Boolean
        Dim SatzNR As Integer
    End Structure
    Public Druckwerte As Drwerte
    Public Druckauswahl As Integer
    ''' <summary>
    ''' An upper bound of 20 gives 21 elements, indices 0 to 20, each a full Drwerte copy.
    ''' </summary>
    Public Aufkleberwerte(20) As Drwerte

    ''' <summary>
    ''' Each printable item has the same five fields: a Dr flag, X and Y, a Font and a Color;
    ''' Txt1Txt and Txt2Txt hold the two free texts.
    ''' </summary>
    Public Structure KarDat
        Dim RfzDr As Boolean
        Dim RfzX As Integer
        Dim RfzY As Integer
        Dim RfzFond As Font
        Dim RfzColor As Color
        Dim DatDr As Boolean
        Dim DatX As Integer
        Dim DatY As Integer
        Dim DatFond As Font
        Dim DatColor As Color
        Dim ZeitDr As Boolean
        Dim ZeitX As Integer
        Dim ZeitY As Integer
        Dim ZeitFond As Font
        Dim ZeitColor As Color
        Dim ModDr As Boolean
        Dim ModX As Integer
        Dim ModY As Integer
        Dim ModFond As Font
        Dim ModColor As Color
        Dim FreqDr As Boolean
        Dim FreqX As Integer
        Dim FreqY As Integer
        Dim FreqFond As Font
        Dim FreqColor As Color
        Dim RSTDr As Boolean
        Dim RSTX As Integer
        Dim RSTY As Integer
        Dim RSTFond As Font
        Dim RSTColor As Color
        Dim QSODr As Boolean
        Dim QSOX As Integer
        Dim QSOY As Integer
        Dim QSOFond As Font
        Dim QSOColor As Color
        Dim SWLDr As Boolean
        Dim SWLX As Integer
        Dim SWLY As Integer
        Dim SWLFond As Font
        Dim SWLColor As Color
        Dim PSEDr As Boolean
        Dim PSEX As Integer
        Dim PSEY As Integer
        Dim PSEFond As Font
        Dim PSEColor As Color
        Dim TNXDr As Boolean
        Dim TNXX As Integer
        Dim TNXY As Integer
        Dim TNXFond As Font
        Dim TNXColor As Color
        Dim Txt1Dr As Boolean
        Dim Txt1X As Integer
        Dim Txt1Y As Integer
        Dim Txt1Fond As Font
        Dim Txt1Color As Color
        Dim Txt2Dr As Boolean
        Dim Txt2X As Integer
        Dim Txt2Y As Integer
        Dim Txt2Fond As Font
        Dim Txt2Color As Color
        Dim Txt1Txt As String
        Dim Txt2Txt As String
    End Structure
    Public KartenDat As KarDat
    Public KartenOrt As String

    ''' <summary>
    ''' One log record; DBWerte, MixwDaten and ADIFDaten each hold their own separate copy of this
    ''' layout.
    ''' </summary>
    Public Structure DBW
        Dim SatzNr As Integer
        Dim Rufzeichen As String
        Dim Erweiterung As String
        Dim Datum As DateTime
        Dim Zeit As DateTime
        Dim Endzeit As DateTime
        Dim Name As String
        Dim QTH As String
        Dim Frequenz As String
        Dim Mode As String
        Dim DOK As String
        Dim Locator As String
        Dim RSTan As String
        Dim RSTab As String
        Dim Bemerkung As String
        Dim QSLan As Boolean
        Dim QSLab As Boolean
        Dim KeineQSL As Boolean
    End Structure
    Public DBWerte As DBW

    ''' <summary>
    ''' Both names are declared String; the same holds for each multi-name declaration below.
    ''' </summary>
    Public Pfad, Ort As String
    Public Anzahl, SatzNR As Integer
    Public Start As Boolean
    Public Diff As Integer
    Public QSOAnzahl As Integer
    Public Fehler As Integer
    ''' <summary>
    ''' Standort reads Locator and writes Webadresse, so Locator must be set before Locatorauflößen
    ''' runs.
    ''' </summary>
    Public Locator, Webadresse As String
    Public ListBreite As Integer
    Public Sel As Integer
    Public RowWert As Integer
    Public AufklAnz, AufklStart As Integer
    Public DruckEintrag As Boolean
    Public MixwAusw As Integer
    Public MixwDaten, ADIFDaten As DBW

End Module
