''' <summary>
''' Lets the user pick a count from 0 to 20 by clicking one of 21 buttons, and stores it in the
''' shared Werte.AufklAnz. Each click handler writes its count first and then repaints, so the
''' painting code reads the count back from Werte rather than taking a parameter. Farbeändern first
''' resets every button through Farbelöschen, then paints the buttons from Button1 up to the chosen
''' count dark gray, which shows the selection as a filled run. Loading the form resets the count to
''' 0, and closing it leaves the last chosen value in Werte.
''' </summary>
Public Class frmAufkleber

    ''' <summary>
    ''' Closes without touching Werte.AufklAnz, so the last selection stays stored after the form is
    ''' gone.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub frmAufkleber_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Farbelöschen()
        ' Every opening starts from zero, discarding a count left by an earlier use of the form.
        Werte.AufklAnz = 0
    End Sub

    ''' <summary>
    ''' Resets all 21 buttons, including Button21, which Farbeändern never darkens, so no earlier
    ''' highlight survives a repaint.
    ''' </summary>
    Sub Farbelöschen()
        Me.Button21.BackColor = Color.Gainsboro
        Me.Button20.BackColor = Color.Gainsboro
        Me.Button19.BackColor = Color.Gainsboro
        Me.Button18.BackColor = Color.Gainsboro
        Me.Button17.BackColor = Color.Gainsboro
        Me.Button16.BackColor = Color.Gainsboro
        Me.Button15.BackColor = Color.Gainsboro
        Me.Button14.BackColor = Color.Gainsboro
        Me.Button13.BackColor = Color.Gainsboro
        Me.Button12.BackColor = Color.Gainsboro
        Me.Button11.BackColor = Color.Gainsboro
        Me.Button10.BackColor = Color.Gainsboro
        Me.Button9.BackColor = Color.Gainsboro
        Me.Button8.BackColor = Color.Gainsboro
        Me.Button7.BackColor = Color.Gainsboro
        Me.Button6.BackColor = Color.Gainsboro
        Me.Button5.BackColor = Color.Gainsboro
        Me.Button4.BackColor = Color.Gainsboro
        Me.Button3.BackColor = Color.Gainsboro
        Me.Button2.BackColor = Color.Gainsboro
        Me.Button1.BackColor = Color.Gainsboro
    End Sub

    Sub Farbeändern()
        Farbelöschen()
        ' Copies the count so the range fix below changes only the painting, not the stored value.
        Dim anz As Integer = Werte.AufklAnz
        ' Any value outside 1 to 19 paints as a full row of 20. This is how 20 from Button21 fills
        ' everything. It also means 0 or a negative would fill all 20, which is why Button1 clears
        ' instead of calling this method.
        If anz < 1 Or anz > 19 Then anz = 20
        ' Each test darkens one button, so together they darken Button1 through the button whose
        ' number equals anz. For example, anz = 4 darkens Button1 to Button4 and leaves Button5 to
        ' Button21 light.
        If anz >= 20 Then Me.Button20.BackColor = Color.DarkGray
        If anz >= 19 Then Me.Button19.BackColor = Color.DarkGray
        If anz >= 18 Then Me.Button18.BackColor = Color.DarkGray
        If anz >= 17 Then Me.Button17.BackColor = Color.DarkGray
        If anz >= 16 Then Me.Button16.BackColor = Color.DarkGray
        If anz >= 15 Then Me.Button15.BackColor = Color.DarkGray
        If anz >= 14 Then Me.Button14.BackColor = Color.DarkGray
        If anz >= 13 Then Me.Button13.BackColor = Color.DarkGray
        If anz >= 12 Then Me.Button12.BackColor = Color.DarkGray
        If anz >= 11 Then Me.Button11.BackColor = Color.DarkGray
        If anz >= 10 Then Me.Button10.BackColor = Color.DarkGray
        If anz >= 9 Then Me.Button9.BackColor = Color.DarkGray
        If anz >= 8 Then Me.Button8.BackColor = Color.DarkGray
        If anz >= 7 Then Me.Button7.BackColor = Color.DarkGray
        If anz >= 6 Then Me.Button6.BackColor = Color.DarkGray
        If anz >= 5 Then Me.Button5.BackColor = Color.DarkGray
        If anz >= 4 Then Me.Button4.BackColor = Color.DarkGray
        If anz >= 3 Then Me.Button3.BackColor = Color.DarkGray
        If anz >= 2 Then Me.Button2.BackColor = Color.DarkGray
        ' Button1 needs no test because anz is at least 1 by this point.
        Me.Button1.BackColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' The only way to select 20; Farbeändern darkens Button1 to Button20 and leaves this button
    ''' light.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Werte.AufklAnz = 20
        Farbeändern()
    End Sub

    ''' <summary>
    ''' Count 0 is shown by clearing, since Farbeändern would treat 0 as 20.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Werte.AufklAnz = 0
        Farbelöschen()
    End Sub

    ''' <summary>
    ''' Each button from Button2 to Button20 stores its own number minus 1, so the clicked button
    ''' stays light and the darkened ones are exactly the buttons before it; here only Button1 turns
    ''' dark.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Werte.AufklAnz = 1
        Farbeändern()
    End Sub

    ''' <summary>
    ''' Stores 19, so Button1 to Button19 darken.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Werte.AufklAnz = 19
        Farbeändern()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Werte.AufklAnz = 18
        Farbeändern()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Werte.AufklAnz = 17
        Farbeändern()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Werte.AufklAnz = 16
        Farbeändern()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Werte.AufklAnz = 15
        Farbeändern()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Werte.AufklAnz = 14
        Farbeändern()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Werte.AufklAnz = 13
        Farbeändern()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Werte.AufklAnz = 12
        Farbeändern()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Werte.AufklAnz = 11
        Farbeändern()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Werte.AufklAnz = 10
        Farbeändern()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Werte.AufklAnz = 9
        Farbeändern()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Werte.AufklAnz = 8
        Farbeändern()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Werte.AufklAnz = 7
        Farbeändern()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Werte.AufklAnz = 6
        Farbeändern()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Werte.AufklAnz = 5
        Farbeändern()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Werte.AufklAnz = 4
        Farbeändern()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Werte.AufklAnz = 3
        Farbeändern()
    End Sub

    ''' <summary>
    ''' Stores 2, darkening Button1 and Button2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Werte.AufklAnz = 2
        Farbeändern()
    End Sub
End Class
