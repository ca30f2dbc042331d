Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the saved settings. The change handlers that this raises write back the same values.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form4.SelectTheme()

        If My.Settings.AutorunOn = 1 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        If My.Settings.AccessDeny = 1 Then
            RadioButton8.Checked = True
        Else
            RadioButton7.Checked = True
        End If

        If My.Settings.AutorelockOn = 1 Then
            RadioButton10.Checked = True
        Else
            RadioButton9.Checked = True
        End If

        NumericUpDown1.Value = My.Settings.AutohideTime
        NumericUpDown2.Value = My.Settings.AutorelockTime

        ' The interval is 600000 ms, so the licence check runs ten minutes after the form loads.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        c2()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click, Button5.Click
        Me.Close()
    End Sub

End Class
