Imports Microsoft.Win32

''' <summary>
''' Tests Form2's password, autorun, autohide and defaults controls and Form1's folder choice; each
''' OnUi call gets new default forms while Settings stays shared.
''' </summary>
Public Class MainWindowTests
    Inherits UiTest

    <Fact>
    Public Sub PasswordChangesOnlyWithTheRightCurrentPassword()
        OnUi(Sub()
                 Settings.ur = "alice"
                 Settings.potr = 0
                 ' With ur set to alice, storing secret1 through EncryptPass01 makes it the
                 ' current password Form2 checks.
                 Forms.Form3.EncryptPass01("alice", "secret1")
                 Forms.Form2.Show()
                 Forms.Form2.TextBox1.Text = "secret2"
                 Forms.Form2.TextBox2.Text = "newpass1"
                 ' A wrong current password leaves TextBox2 filled; the right one below clears it
                 ' after the change.
                 Forms.Form2.Button2.PerformClick()
                 Assert.Equal("newpass1", Forms.Form2.TextBox2.Text)
                 Forms.Form2.TextBox1.Text = "secret1"
                 Forms.Form2.Button2.PerformClick()
                 Assert.Equal("", Forms.Form2.TextBox2.Text)
             End Sub)
        ' Read only after OnUi has joined the window thread; each click opened one answered
        ' dialog.
        Assert.Equal(2, Dialogs.Count)
        OnUi(Sub()
                 ' A fresh Form3 accepting newpass1 and showing Form1 proves the change outlived
                 ' Form2's instance.
                 Forms.Form3.Show()
                 Forms.Form3.TextBox1.Text = "newpass1"
                 Forms.Form3.Button1.PerformClick()
                 Assert.True(Forms.Form1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub AutorunSwitchesTheRunValue()
        OnUi(Sub()
                 Forms.Form2.Show()
                 Assert.True(Forms.Form2.RadioButton2.Checked)
                 Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\" & RunKey, "FilesLock", Nothing))
                 ' Checking RadioButton1 writes the executable path as the FilesLock Run value and
                 ' sets AutorunOn to 1; RadioButton2 deletes it and sets 0.
                 Forms.Form2.RadioButton1.Checked = True
                 Assert.Equal(Application.ExecutablePath, Registry.GetValue("HKEY_CURRENT_USER\" & RunKey, "FilesLock", Nothing))
                 Assert.Equal(1, Settings.AutorunOn)
                 Forms.Form2.RadioButton2.Checked = True
                 Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\" & RunKey, "FilesLock", Nothing))
                 Assert.Equal(0, Settings.AutorunOn)
             End Sub)
    End Sub

    <Fact>
    Public Sub AutohideTimeIsAtLeastTenSeconds()
        OnUi(Sub()
                 Forms.Form2.Show()
                 ' A value under ten is raised to 10 in both the control and AutohideTime, opening
                 ' the one dialog counted below.
                 Forms.Form2.NumericUpDown1.Value = 5
                 Assert.Equal(10D, Forms.Form2.NumericUpDown1.Value)
                 Assert.Equal(10, Settings.AutohideTime)
             End Sub)
        Assert.Equal(1, Dialogs.Count)
    End Sub

    <Fact>
    Public Sub DefaultsButtonRestoresTheDefaults()
        Settings.AutorunOn = 0
        Settings.AccessDeny = 1
        Settings.AutorelockOn = 0
        Settings.AutorelockTime = 5
        Settings.AutohideTime = 30
        ' Saved before Show so Form2 loads these non-default values; Button3 must reset each,
        ' giving 1, 0, 1, 60 and 600.
        Settings.Save()
        OnUi(Sub()
                 Forms.Form2.Show()
                 Assert.True(Forms.Form2.RadioButton8.Checked)
                 Assert.Equal(30D, Forms.Form2.NumericUpDown1.Value)
                 Forms.Form2.TabControl1.SelectedTab = Forms.Form2.TabPage4
                 Forms.Form2.Button3.PerformClick()
             End Sub)
        Assert.Equal(1, Settings.AutorunOn)
        Assert.Equal(0, Settings.AccessDeny)
        Assert.Equal(1, Settings.AutorelockOn)
        Assert.Equal(60, Settings.AutorelockTime)
        Assert.Equal(600, Settings.AutohideTime)
    End Sub

    <Fact>
    Public Sub ChosenFolderIsStoredAndRestoredByProtfolder()
        Dim folder As String = NewFolder()
        OnUi(Sub()
                 Forms.Form1.Show()
                 Forms.Form1.TextBox1.Text = folder
                 Forms.Form1.Button1.PerformClick()
                 Assert.Equal(folder, Settings.FolderToLock)
             End Sub)
        Assert.Equal(1, Dialogs.Count)
        ' Reset returns FolderToLock to its default, so protfolder has to refill it from what
        ' Button1 stored, and Form1 then shows it.
        Settings.Reset()
        OnUi(Sub()
                 Forms.Form3.protfolder()
                 Assert.Equal(folder, Settings.FolderToLock)
                 Forms.Form1.Show()
                 Assert.Equal(folder, Forms.Form1.TextBox1.Text)
             End Sub)
    End Sub

End Class
