''' <summary>
''' UI tests of the licence and trial paths. With a refused licence, once Form4's timer (600000 ms,
''' cut to 50 for the test) has fired, Form5 must be shown and enabled, Form4 hidden, the other
''' windows disabled and al left at 0. The trial must disable Form3 and Form1 when the program
''' folder's date is twenty days back, and must not when it is today.
''' </summary>
Public Class LicenceTests
    Inherits UiTest

    <Fact>
    Public Sub RefusedLicenceDisablesTheWindowsAndShowsRegistration()
        OnUi(Sub()
                 Forms.Form1.Show()
                 Forms.Form4.Show()
                 Assert.Equal(600000, Forms.Form4.Timer1.Interval)
                 Forms.Form4.Timer1.Interval = 50
                 Pump(500)
                 Assert.True(Forms.Form5.Visible)
                 Assert.False(Forms.Form4.Visible)
                 Assert.False(Forms.Form1.Enabled)
                 Assert.False(Forms.Form3.Enabled)
                 Assert.False(Forms.Form9.Enabled)
                 Assert.True(Forms.Form5.Enabled)
             End Sub)
        Assert.Equal(0, Settings.al)
    End Sub

    <Fact>
    Public Sub TrialDisablesTheWindowsElevenDaysAfterTheProgramFolderWasMade()
        Directory.SetLastWriteTime(Application.StartupPath, Date.Now.AddDays(-20))
        OnUi(Sub()
                 Forms.Form3.Show()
                 Assert.False(Forms.Form3.Enabled)
                 Assert.False(Forms.Form1.Enabled)
             End Sub)
        Directory.SetLastWriteTime(Application.StartupPath, Date.Now)
        OnUi(Sub()
                 Forms.Form3.Show()
                 Assert.True(Forms.Form3.Enabled)
                 Assert.True(Forms.Form1.Enabled)
             End Sub)
    End Sub

End Class
