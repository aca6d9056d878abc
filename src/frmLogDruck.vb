' Form that holds a PrintDocument, whose events it can handle, plus fields for the text to print,
' a von/bis range, a counter and a header line.
Imports System.Drawing.Printing
Public Class frmLogDruck
    Private WithEvents doc As New PrintDocument
    Dim zuDrucken As String, von, bis, nummer As Integer
    Dim Kopf As String

    Private Sub frmLogDruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtLogDruck_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLogDruck.TextChanged

    End Sub

End Class
