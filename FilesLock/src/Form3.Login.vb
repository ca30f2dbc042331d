Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ' The password typed in this window, or the one last stored through EncryptPass01.
    Public currentPass As String

    ''' <summary>
    ''' Runs the start-up routines, then tells in Label1 what the box expects now.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hdch()
        urret()
        protfolder()
        licret()
        If InitActivelock() = False Then
            noLic()
        End If

        Dim firstStartMark As String = ""
        Dim Val0000 As Integer
        Dim array11 As Integer()
        ' The single element is the sum of all the following terms. Each total fed to ChrW must
        ' fall between -32768 and 65535, or ChrW throws ArgumentException.
        array11 = New Integer(0) {3134}
        array11(0) += 13022
        array11(0) += 20373
        array11(0) += 12824
        array11(0) += 24903
        array11(0) += 3461
        array11(0) += 24986
        array11(0) += 2149
        array11(0) += 25237
        array11(0) += 320
        array11(0) += 4796
        array11(0) += -135156

        ' Both capacity and maximum capacity are 1, so the array must yield exactly one character.
        ' One more append would throw ArgumentOutOfRangeException.
        Dim charAppend11 As New StringBuilder(1, 1)
        For Val0000 = 0 To array11.Length - 1
            charAppend11.Append(ChrW(array11(Val0000)))
        Next
        ' This one-character string is compared with My.Settings.FS further down to choose between
        ' setting up and checking the password.
        firstStartMark = charAppend11.ToString

        If My.Settings.potr = 1 Then
            Label1.Text = "User name:"
            TextBox1.UseSystemPasswordChar = False
        ElseIf My.Settings.FS = firstStartMark Then
            Label1.Text = "New password:"
        Else
            Label1.Text = "Password:"
        End If
    End Sub

    ''' <summary>
    ''' Computes the same keyed hash as EncryptPass01 and compares it with the one passwordsave
    ''' wrote, which passretr01 reads into Pass.
    ''' </summary>
    Public Sub checkPass01(ByVal username As String, ByVal password01 As String)
        Dim hashHex As String = ""
        Dim keyByte() As Byte = (New System.Text.UnicodeEncoding).GetBytes(UCase(username))
        Dim HMACSHA1 As New System.Security.Cryptography.HMACSHA1(keyByte, True)
        Dim passByte() As Byte = New System.Text.UnicodeEncoding().GetBytes(password01)
        Dim hash() As Byte = HMACSHA1.ComputeHash(passByte)
        Dim i As Integer = 0
        While i <= hash.Length - 1
            hashHex += Hex(hash(i))
            i += 1
        End While
        passretr01()
        If hashHex = My.Settings.Pass Then
            Form1.Show()
            Me.Hide()
        Else
            MessageBox.Show("Wrong password.", "FilesLock", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            TextBox1.Text = ""
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1_KeyDown(TextBox1, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.Save()
        End
    End Sub

End Class
