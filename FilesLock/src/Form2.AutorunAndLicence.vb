' Form2 code that switches autorun on or off from the radio buttons, and disables the other forms
' and shows Form5 when the licence check fails.
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.Win32
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' Fires on any change of RadioButton2 but reads RadioButton1, saving 1 or 0 so the choice
        ' persists.
        If RadioButton1.Checked = True Then
            Form1.WinStart()
            My.Settings.AutorunOn = 1
            My.Settings.Save()
        Else
            Form1.WinStop()
            My.Settings.AutorunOn = 0
            My.Settings.Save()
        End If
        My.Settings.Save()

    End Sub

    Private Sub c2()
        Dim isLicensed As Boolean = InitActivelock()
        ' On failure, both timers stop, al is saved as 0 and Form5 replaces this form.
        If isLicensed = False Then
            Form1.Timer1.Stop()
            Me.Enabled = False
            Form1.Enabled = False
            Form3.Enabled = False
            Form4.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
            Form9.Enabled = False
            My.Settings.al = 0
            My.Settings.Save()
            Form5.Show()
            Timer1.Stop()
            Me.Hide()
        Else
            ' A passing check also stops Timer1.
            Timer1.Stop()
        End If
    End Sub
End Class
