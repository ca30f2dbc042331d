''' <summary>
''' UI tests of the login window Form3 and its password store, each driving the forms on the UI
''' thread through OnUi. A user with potr 0 sees "New password:"; the first password typed is stored
''' and opens Form1, and on the next showing the label reads "Password:". SetUpAlice stores a
''' password through EncryptPass01, so the later tests can check that the right password opens Form1
''' with no dialog and a wrong one empties the box and shows one dialog.
''' </summary>
Public Class LoginTests
    Inherits UiTest

    ''' <summary>Stores "secret1" for alice the way the first start does, and saves it.</summary>
    Private Sub SetUpAlice()
        OnUi(Sub()
                 Settings.ur = "alice"
                 Settings.potr = 0
                 Forms.Form3.EncryptPass01("alice", "secret1")
                 Settings.Save()
             End Sub)
    End Sub

    <Fact>
    Public Sub FirstPasswordIsStoredAndOpensTheMainWindow()
        OnUi(Sub()
                 Settings.ur = "alice"
                 Settings.potr = 0
                 Forms.Form3.Show()
                 Assert.Equal("New password:", Forms.Form3.Label1.Text)
                 Assert.True(Forms.Form5.Visible)
                 Forms.Form3.TextBox1.Text = "secret1"
                 Forms.Form3.Button1.PerformClick()
                 Assert.True(Forms.Form1.Visible)
                 Assert.False(Forms.Form3.Visible)
             End Sub)
        ' Showing Form3 again checks that storing the first password switched it from first-start
        ' mode to normal login.
        OnUi(Sub()
                 Forms.Form3.Show()
                 Assert.Equal("Password:", Forms.Form3.Label1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RightPasswordOpensTheMainWindow()
        SetUpAlice()
        OnUi(Sub()
                 Forms.Form3.Show()
                 Assert.Equal("Password:", Forms.Form3.Label1.Text)
                 Forms.Form3.TextBox1.Text = "secret1"
                 Forms.Form3.Button1.PerformClick()
                 Assert.True(Forms.Form1.Visible)
             End Sub)
        Assert.Empty(Dialogs)
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsAnErrorAndEmptiesTheBox()
        SetUpAlice()
        OnUi(Sub()
                 Forms.Form3.Show()
                 Forms.Form3.TextBox1.Text = "secret2"
                 Forms.Form3.Button1.PerformClick()
                 Assert.Equal("", Forms.Form3.TextBox1.Text)
                 Assert.False(Forms.Form1.Visible)
             End Sub)
        Assert.Equal(1, Dialogs.Count)
    End Sub

    <Fact>
    Public Sub UserNameIsSavedAndReadBackByUrret()
        OnUi(Sub()
                 Assert.Equal(1, Settings.potr)
                 Forms.Form3.TextBox1.Text = "alice"
                 Forms.Form3.ursave()
                 ' Reset returns every setting to its default, so the "alice" found afterwards can
                 ' only come from what ursave stored and urret read back.
                 Settings.Reset()
                 Forms.Form3.urret()
                 Assert.Equal("alice", Settings.ur)
                 Assert.Equal(0, Settings.potr)
             End Sub)
    End Sub

End Class
