''' <summary>
''' Checks Form4's colour schemes and Form6's folder information and file options. Each body drives
''' the default forms inside OnUi, so values that must survive are read again from Settings or from
''' a form reopened after Close.
''' </summary>
Public Class SchemeAndFolderTests
    Inherits UiTest

    <Fact>
    Public Sub SchemeRecoloursTheWindowsAndIsShownAgain()
        OnUi(Sub()
                 Forms.Form1.Show()
                 Forms.Form4.Show()
                 Assert.True(Forms.Form4.RadioButton1.Checked)
                 ' Choosing RadioButton3 recolours forms never shown, such as Form5, Form9 and
                 ' AboutBox1, because their default instances are made on first access;
                 ' backgrounds turn Tomato and buttons Salmon.
                 Forms.Form4.RadioButton3.Checked = True
                 Assert.Equal(Color.Tomato, Forms.Form1.BackColor)
                 Assert.Equal(Color.Tomato, Forms.Form2.TabPage1.BackColor)
                 Assert.Equal(Color.Salmon, Forms.Form5.Button1.BackColor)
                 Assert.Equal(Color.Salmon, Forms.Form9.Button1.BackColor)
                 Assert.Equal(Color.Tomato, Forms.AboutBox1.TableLayoutPanel.BackColor)
                 ' Closing Form4 brings Form1 back even after Hide, and reopening Form4 checks the
                 ' chosen button again from SelectedTheme, which becomes 2.
                 Forms.Form1.Hide()
                 Forms.Form4.Close()
                 Assert.True(Forms.Form1.Visible)
                 Forms.Form4.Show()
                 Assert.True(Forms.Form4.RadioButton3.Checked)
             End Sub)
        Assert.Equal(2, Settings.SelectedTheme)
    End Sub

    <Fact>
    Public Sub FolderInformationCountsEveryLevel()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "a", "deep"))
        Directory.CreateDirectory(Path.Combine(folder, "b"))
        ' Sizes add to 1048576 + 524288 + 2 bytes, about 1.5 megabytes of 1048576 bytes, so Label7
        ' starts with 1.5 in the current culture's format; four files and three subfolders, a,
        ' a\deep and b, give Label9's two counts.
        File.WriteAllBytes(Path.Combine(folder, "top.bin"), New Byte(1048575) {})
        File.WriteAllBytes(Path.Combine(folder, "a", "one.bin"), New Byte(524287) {})
        File.WriteAllText(Path.Combine(folder, "a", "deep", "two.txt"), "x")
        File.WriteAllText(Path.Combine(folder, "b", "three.txt"), "y")
        Settings.FolderToLock = folder
        Dim info As New DirectoryInfo(folder)
        OnUi(Sub()
                 Forms.Form6.Show()
                 Assert.Equal(info.Name, Forms.Form6.Label13.Text)
                 Assert.Equal(info.Parent.FullName, Forms.Form6.Label5.Text)
                 Assert.StartsWith(CStr(1.5), Forms.Form6.Label7.Text)
                 Assert.Matches("^4\D+3\D+$", Forms.Form6.Label9.Text)
                 Assert.Equal(CStr(info.CreationTime), Forms.Form6.Label11.Text)
                 Assert.Equal(Forms.Form6.Label21.Text, Forms.Form6.Label24.Text)
                 Assert.NotEqual(Forms.Form6.Label21.Text, Forms.Form6.Label17.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub FolderInformationOpensWithNoFolderChosen()
        OnUi(Sub()
                 Forms.Form6.Show()
                 Assert.True(Forms.Form6.Visible)
                 Assert.Equal("", Forms.Form6.Label13.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub FileOptionsAreSavedAndShownAgain()
        OnUi(Sub()
                 Forms.Form6.Show()
                 Assert.True(Forms.Form6.RadioButton7.Checked)
                 ' RadioButton8 and RadioButton6 stay checked after Close and Show, and snewf and
                 ' pn both become 1.
                 Forms.Form6.RadioButton8.Checked = True
                 Forms.Form6.RadioButton6.Checked = True
                 Forms.Form6.Close()
                 Forms.Form6.Show()
                 Assert.True(Forms.Form6.RadioButton8.Checked)
                 Assert.True(Forms.Form6.RadioButton6.Checked)
             End Sub)
        Assert.Equal(1, Settings.snewf)
        Assert.Equal(1, Settings.pn)
    End Sub

End Class
