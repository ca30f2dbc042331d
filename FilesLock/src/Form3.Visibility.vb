' Whenever the form is shown or hidden, TextBox1 is emptied and given the focus, so text typed
' earlier is gone the next time the form appears; clicking the form does nothing.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Form3_MouseClick(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
    End Sub

    Private Sub Form3_VisibleChanged(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) _
                                 Handles Me.VisibleChanged

        If Me.Visible Then
            TextBox1.Text = ""
            TextBox1.Focus()
        Else
            TextBox1.Text = ""
            TextBox1.Focus()
        End If

    End Sub


End Class
