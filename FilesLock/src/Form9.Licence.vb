' Runs the Activelock licence check via InitActivelock; on failure it stops both timers, disables
' this and the other forms, clears the al setting and shows Form5 in place of this form.
Option Strict Off
Option Explicit On

Imports System.ServiceProcess
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

#Region "Activelock认证"
    Private Sub cl()
        Dim reg As Boolean = InitActivelock()
        If reg = False Then
            Form1.Timer1.Stop()
            Me.Enabled = False
            Form2.Enabled = False
            Form3.Enabled = False
            Form4.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
            Form1.Enabled = False
            ' Saved immediately so the cleared value is still there after the application closes.
            My.Settings.al = 0
            My.Settings.Save()
            Form5.Show()
            Timer1.Stop()
            Me.Hide()
        Else
            Timer1.Stop()
        End If
    End Sub
#End Region
 
End Class
