' Lets the user pick one of three colour themes and recolours the application's forms to match,
' and also runs an activation check on a timer. The selected theme is an integer held in
' My.Settings.SelectedTheme; the load handler and the three radio-button handlers read or write it
' and then call SelectTheme, which paints Form1, Form2, Form3, Form5, Form6, Form9, AboutBox1 and
' this form through their default instances. On load the timer is started, and its first tick
' calls cl, which calls modActiveLockVb2008.InitActivelock and stops the timer whatever the
' result, so the check runs once per load.
Partial Public Class Form4

    ''' <summary>
    ''' Picks colours by comparing SelectedTheme with 0, 1 and 2 in three separate If blocks. A
    ''' value outside that range matches none of them and leaves every colour as it was. Controls
    ''' reached through a default instance such as Form2 are coloured even if that form is not open,
    ''' so each form already carries the theme the next time it is shown.
    ''' </summary>
    Public Sub SelectTheme()
        If My.Settings.SelectedTheme = 0 Then
            Form1.BackColor = Color.DarkGray
            Form1.MenuStrip1.BackColor = Color.Gray
            ' Form1.TextBox1 is Gainsboro in all three themes; only its surroundings change.
            Form1.TextBox1.BackColor = Color.Gainsboro
            Form1.Button1.BackColor = Color.Silver
            Form1.Button2.BackColor = Color.Silver
            Form1.Button3.BackColor = Color.Silver

            Form2.BackColor = Color.Gray
            Form2.TabPage1.BackColor = Color.Silver
            Form2.TabPage2.BackColor = Color.Silver
            Form2.TabPage3.BackColor = Color.Silver
            Form2.TabPage4.BackColor = Color.Silver
            Form2.Button1.BackColor = Color.LightGray
            Form2.Button4.BackColor = Color.Silver
            Form2.Button2.BackColor = Color.LightGray
            Form2.Button3.BackColor = Color.LightGray
            Form2.Button5.BackColor = Color.LightGray

            Form3.BackColor = Color.Gray
            Form3.Button1.BackColor = Color.Silver
            Form3.Button2.BackColor = Color.Silver

            ' Me and GroupBox1 refer to this form, so the theme page recolours itself along with
            ' the other forms.
            Me.BackColor = Color.Gray
            GroupBox1.BackColor = Color.Silver

            AboutBox1.BackColor = Color.Gray
            AboutBox1.LogoPictureBox.BackColor = Color.Silver
            AboutBox1.LabelVersion.BackColor = Color.Silver
            AboutBox1.LabelProductName.BackColor = Color.Silver
            AboutBox1.LabelCompanyName.BackColor = Color.Silver
            AboutBox1.TextBoxDescription.BackColor = Color.Silver
            AboutBox1.TableLayoutPanel.BackColor = Color.Silver
            AboutBox1.OKButton.BackColor = Color.LightGray

            ' In the grey theme Form5 takes the lighter Silver as its background, while most other
            ' forms use Gray.
            Form5.BackColor = Color.Silver
            Form5.Button1.BackColor = Color.LightGray
            Form5.Button2.BackColor = Color.LightGray

            Form6.BackColor = Color.Gray
            Form6.TabPage1.BackColor = Color.Silver
            Form6.TabPage3.BackColor = Color.Silver
            Form6.TabPage4.BackColor = Color.Silver

            Form9.BackColor = Color.Gray
            Form9.Button1.BackColor = Color.Silver
        End If

        ' Theme 1 gives backgrounds and tab pages CornflowerBlue and gives buttons LightSteelBlue.
        If My.Settings.SelectedTheme = 1 Then
            Form1.BackColor = Color.CornflowerBlue
            Form1.MenuStrip1.BackColor = Color.CornflowerBlue
            Form1.TextBox1.BackColor = Color.Gainsboro
            Form1.Button1.BackColor = Color.LightSteelBlue
            Form1.Button2.BackColor = Color.LightSteelBlue
            Form1.Button3.BackColor = Color.LightSteelBlue

            Form2.BackColor = Color.CornflowerBlue
            Form2.TabPage1.BackColor = Color.CornflowerBlue
            Form2.TabPage2.BackColor = Color.CornflowerBlue
            Form2.TabPage3.BackColor = Color.CornflowerBlue
            Form2.TabPage4.BackColor = Color.CornflowerBlue
            Form2.Button1.BackColor = Color.LightSteelBlue
            Form2.Button4.BackColor = Color.LightSteelBlue
            Form2.Button2.BackColor = Color.LightSteelBlue
            Form2.Button3.BackColor = Color.LightSteelBlue
            Form2.Button5.BackColor = Color.LightSteelBlue

            Form3.BackColor = Color.CornflowerBlue
            Form3.Button1.BackColor = Color.LightSteelBlue
            Form3.Button2.BackColor = Color.LightSteelBlue

            Me.BackColor = Color.CornflowerBlue
            GroupBox1.BackColor = Color.CornflowerBlue

            AboutBox1.BackColor = Color.CornflowerBlue
            AboutBox1.LogoPictureBox.BackColor = Color.CornflowerBlue
            AboutBox1.LabelVersion.BackColor = Color.CornflowerBlue
            AboutBox1.LabelProductName.BackColor = Color.CornflowerBlue
            AboutBox1.LabelCompanyName.BackColor = Color.CornflowerBlue
            AboutBox1.TextBoxDescription.BackColor = Color.CornflowerBlue
            AboutBox1.TableLayoutPanel.BackColor = Color.CornflowerBlue
            AboutBox1.OKButton.BackColor = Color.LightSteelBlue

            Form5.BackColor = Color.CornflowerBlue
            Form5.Button1.BackColor = Color.LightSteelBlue
            Form5.Button2.BackColor = Color.LightSteelBlue

            Form6.BackColor = Color.CornflowerBlue
            Form6.TabPage1.BackColor = Color.CornflowerBlue
            Form6.TabPage3.BackColor = Color.CornflowerBlue
            Form6.TabPage4.BackColor = Color.CornflowerBlue

            Form9.BackColor = Color.CornflowerBlue
            Form9.Button1.BackColor = Color.LightSteelBlue
        End If

        ' Theme 2 gives backgrounds Tomato and gives buttons Salmon.
        If My.Settings.SelectedTheme = 2 Then
            Form1.BackColor = Color.Tomato
            Form1.MenuStrip1.BackColor = Color.Tomato
            Form1.TextBox1.BackColor = Color.Gainsboro
            Form1.Button1.BackColor = Color.Salmon
            Form1.Button2.BackColor = Color.Salmon
            Form1.Button3.BackColor = Color.Salmon

            Form2.BackColor = Color.Tomato
            Form2.TabPage1.BackColor = Color.Tomato
            Form2.TabPage2.BackColor = Color.Tomato
            Form2.TabPage3.BackColor = Color.Tomato
            Form2.TabPage4.BackColor = Color.Tomato
            Form2.Button1.BackColor = Color.Salmon
            Form2.Button4.BackColor = Color.Salmon
            Form2.Button2.BackColor = Color.Salmon
            Form2.Button3.BackColor = Color.Salmon
            Form2.Button5.BackColor = Color.Salmon

            Form3.BackColor = Color.Tomato
            Form3.Button1.BackColor = Color.Salmon
            Form3.Button2.BackColor = Color.Salmon

            Me.BackColor = Color.Tomato
            GroupBox1.BackColor = Color.Tomato

            AboutBox1.BackColor = Color.Tomato
            AboutBox1.LogoPictureBox.BackColor = Color.Tomato
            AboutBox1.LabelVersion.BackColor = Color.Tomato
            AboutBox1.LabelProductName.BackColor = Color.Tomato
            AboutBox1.LabelCompanyName.BackColor = Color.Tomato
            AboutBox1.TextBoxDescription.BackColor = Color.Tomato
            AboutBox1.TableLayoutPanel.BackColor = Color.Tomato
            AboutBox1.OKButton.BackColor = Color.Salmon

            Form5.BackColor = Color.Tomato
            Form5.Button1.BackColor = Color.Salmon
            Form5.Button2.BackColor = Color.Salmon

            Form6.BackColor = Color.Tomato
            Form6.TabPage1.BackColor = Color.Tomato
            Form6.TabPage3.BackColor = Color.Tomato
            Form6.TabPage4.BackColor = Color.Tomato

            Form9.BackColor = Color.Tomato
            Form9.Button1.BackColor = Color.Salmon
        End If
    End Sub

    ''' <summary>
    ''' Runs from Timer1_Tick. A False result from InitActivelock locks the application out, and
    ''' True simply ends the periodic check.
    ''' </summary>
    Private Sub cl()

        ' The whole branch depends only on this Boolean; no other state is consulted.
        Dim activeLockSuccess As Boolean = modActiveLockVb2008.InitActivelock
        If Not activeLockSuccess Then


            ' Form1's own timer is stopped first, so it does not keep ticking behind the disabled
            ' forms.
            Form1.Timer1.Stop()
            Me.Enabled = False
            Form2.Enabled = False
            Form3.Enabled = False
            Form1.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
            Form9.Enabled = False

            ' The al setting is set to 0 and saved immediately, so the value survives a restart
            ' even if the process ends next.
            My.Settings.al = 0
            My.Settings.Save()
            ' Form5 is not in the disabled list above, so it stays the only usable window after
            ' this form hides.
            Form5.Show()
            ' Stopping this timer keeps cl from running again and showing Form5 a second time.
            Timer1.Stop()
            Me.Hide()
        Else
            ' On success the timer is stopped as well, so InitActivelock is not called again until
            ' the form loads again and restarts it.
            Timer1.Stop()
        End If
  
    End Sub


    ''' <summary>
    ''' Whenever this form closes, Form1 is brought back into view.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.Show()
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Colours are applied before the radio buttons are set. Setting a button to True below
        ' raises its CheckedChanged handler, which saves the same value and calls SelectTheme a
        ' second time with no visible change.
        SelectTheme()

        ' The two other buttons are set to False before the matching one is set to True. Their
        ' handlers do nothing on False because each tests Checked = True. A value outside 0 to 2
        ' leaves all three buttons as the designer set them.
        If My.Settings.SelectedTheme = 0 Then
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton1.Checked = True
        ElseIf My.Settings.SelectedTheme = 1 Then
            RadioButton3.Checked = False
            RadioButton1.Checked = False
            RadioButton2.Checked = True
        ElseIf My.Settings.SelectedTheme = 2 Then
            RadioButton2.Checked = False
            RadioButton1.Checked = False
            RadioButton3.Checked = True

        End If
        ' Starting the timer here defers the activation check until the first tick, after the form
        ' has finished loading.
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Each radio-button handler follows the same order: store the theme number, save settings,
    ''' then repaint. Unchecking a button also raises this event, but the Checked test means only
    ''' the newly selected button writes its value.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            My.Settings.SelectedTheme = 0
            ' Saving before repainting means the choice is kept even if recolouring a form throws.
            My.Settings.Save()

            SelectTheme()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            My.Settings.SelectedTheme = 1
            My.Settings.Save()

            SelectTheme()
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            My.Settings.SelectedTheme = 2
            My.Settings.Save()

            SelectTheme()
        End If
    End Sub

    ''' <summary>
    ''' Every tick delegates to cl. Because cl always stops Timer1, this handler runs at most once
    ''' per Timer1.Start.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        cl()
    End Sub
End Class
