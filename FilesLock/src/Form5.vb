''' <summary>
''' Two buttons control this window: Button1 only hides it, and Button2 saves the settings first,
''' because End then stops the program at once.
''' </summary>
Public Class Form5

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.Save()
        End
    End Sub

End Class
