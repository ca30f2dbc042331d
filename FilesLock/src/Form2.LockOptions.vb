' Saves the lock-option choices to application settings as soon as they change. The auto-relock
' radio button, the relock time box and the access-deny radio button each write one setting and
' save it immediately. The reset button sets the controls back to fixed defaults, and those
' settings are then updated through the same change handlers.
Imports System.Security.AccessControl


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked = True Then
            ' Stored as 1 or 0. The else branch runs whenever the button becomes unchecked.
            My.Settings.AutorelockOn = 1
        Else
            My.Settings.AutorelockOn = 0

        End If
        My.Settings.Save()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged

        ' Every change to the value, including each step of the spinner, is written and saved.
        My.Settings.AutorelockTime = NumericUpDown2.Value
        My.Settings.Save()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        RadioButton1.Checked = True

        RadioButton3.Checked = True
        RadioButton6.Checked = False
        NumericUpDown1.Value = 600
        RadioButton8.Checked = False
        RadioButton10.Checked = True
        NumericUpDown2.Value = 60
        ' No Save follows this line, so the value persists only when a later Save call runs.
        My.Settings.AccessDeny = 0
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked = True Then
            My.Settings.AccessDeny = 1
        Else
            My.Settings.AccessDeny = 0
        End If
        My.Settings.Save()
    End Sub

End Class
