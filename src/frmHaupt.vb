' Main form class with designer-style disposal, publicly exposed OleDb connection and data
' objects, an event-bound print document, and private flags and counters shared by its members;
' construction only runs InitializeComponent.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHaupt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on explicit disposal, and are skipped when none were
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuDXCCAn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDOKAn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDXCC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDOK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDruckRück As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The connection is created with the form but not opened here.
    ''' </summary>
    Public LogCon As New System.Data.OleDb.OleDbConnection
    Public LogAdapter As System.Data.OleDb.OleDbDataAdapter
    Public LogDataSet As New System.Data.DataSet
    Public LogViev As System.Data.DataView
    Public Logcmd As New System.Data.OleDb.OleDbCommand
    Public Wertviev As System.Data.DataView

    Private Fehler As Boolean  'Liest einen Fehler beim Duchsuchen eines Log aus
    Private Suchwert As String
    Private X() As Char
    ''' <summary>
    ''' In VB this array holds six elements, indices 0 to 5.
    ''' </summary>
    Private Z(5) As Integer
    Public Startwert As Integer
    Public Endwert As Integer
    Private DruckAuswa As Byte
    Private DruckHalt As Boolean
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this document's printing events.
    ''' </summary>
    Private WithEvents doc As New System.Drawing.Printing.PrintDocument
    Private zuDrucken As String
    Private von As Integer
    Private bis As Integer
    Private nummer As Integer
    Private Kopf As String
    Private Zeitstop As Boolean
    Private HaltZeit As DateTime
    Private Rückstell As Boolean
    Private Rufsu As Boolean
    Private ruf As Boolean

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub
End Class
