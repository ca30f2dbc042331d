Imports landemex3c

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' hdch builds a ten-character string from the final arr values and compares it with the
    ''' Registered setting. It then disables this form and Form1, Form2 and Form4 to Form8 when at
    ''' least 11 whole days have passed since the program folder's creation date and either
    ''' Registered equals that string or the al setting is 1.
    ''' </summary>
    Private Sub hdch()
        Dim qq As String = ""
        Dim sb As Text.StringBuilder
        Dim ass(9) As Integer
        ass(0) = &H7A89
        ass(1) = &HE5A
        ass(2) = &H7647
        ass(3) = &HDD0
        ass(4) = &H6CF2
        ass(5) = &H6347
        ass(6) = &H7648
        ass(7) = &H7B6
        ass(8) = &H2ECE
        ass(9) = &H374E
        ' Arrays are reference types, so arr is the same array as ass, not a copy, and every
        ' addition below changes ass as well.
        Dim arr As Integer() = ass
        arr(0) += 13482
        arr(1) += 1903
        arr(2) += 16452
        arr(3) += 3396
        arr(4) += 24315
        arr(5) += 8740
        arr(6) += 18541
        arr(7) += 31796
        arr(8) += 19241
        arr(9) += 17628

        arr(0) += 29633
        arr(1) += 25605
        arr(2) += 27029
        arr(3) += 11842
        arr(4) += 5839
        arr(5) += 21846
        arr(6) += 7529
        arr(7) += 13737
        arr(8) += 26930
        arr(9) += 12461

        arr(0) += 28460
        arr(1) += 845
        arr(2) += 27840
        arr(3) += 16593
        arr(4) += 19859
        arr(5) += 7644
        arr(6) += 21764
        arr(7) += 21620
        arr(8) += 20634
        arr(9) += 28981

        arr(0) += 751
        arr(1) += 6933
        arr(2) += 13012
        arr(3) += 12911
        arr(4) += 26826
        arr(5) += 18725
        arr(6) += 29951
        arr(7) += 17693
        arr(8) += 27247
        arr(9) += 18281

        arr(0) += 24540
        arr(1) += 1488
        arr(2) += 3513
        arr(3) += 29087
        arr(4) += 22590
        arr(5) += 7646
        arr(6) += 3897
        arr(7) += 10340
        arr(8) += 14688
        arr(9) += 17506

        arr(0) += 12074
        arr(1) += 14933
        arr(2) += 10619
        arr(3) += 4228
        arr(4) += 19111
        arr(5) += 26741
        arr(6) += 7320
        arr(7) += 16635
        arr(8) += 5404
        arr(9) += 2511

        arr(0) += 31139
        arr(1) += 7376
        arr(2) += 1531
        arr(3) += 4700
        arr(4) += 5570
        arr(5) += 20836
        arr(6) += 20144
        arr(7) += 294
        arr(8) += 31205
        arr(9) += 29108

        arr(0) += 27862
        arr(1) += 31150
        arr(2) += 9885
        arr(3) += 31452
        arr(4) += 11435
        arr(5) += 3211
        arr(6) += 18993
        arr(7) += 474
        arr(8) += 12225
        arr(9) += 29525

        arr(0) += 7407
        arr(1) += 28309
        arr(2) += 19447
        arr(3) += 17345
        arr(4) += 22464
        arr(5) += 26654
        arr(6) += 22184
        arr(7) += 24077
        arr(8) += 30975
        arr(9) += 22069

        arr(0) += 12322
        arr(1) += 6815
        arr(2) += 19339
        arr(3) += 7183
        arr(4) += 9050
        arr(5) += 31465
        arr(6) += 25627
        arr(7) += 28758
        arr(8) += 28126
        arr(9) += 24975

        ' Each element ends as its start value plus every addition above plus this negative one,
        ' and that sum is used as one character code. Changing any single number here changes the
        ' string that Registered is compared with.
        arr(0) += -218957
        arr(1) += -128930
        arr(2) += -178843
        arr(3) += -142168
        arr(4) += -194834
        arr(5) += -198807
        arr(6) += -206129
        arr(7) += -167284
        arr(8) += -228556
        arr(9) += -217103

        ' Capacity and maximum capacity are both 10, the length of arr, so an eleventh Append
        ' would throw.
        sb = New Text.StringBuilder(10, 10)
        Dim j As Integer = 0
        While j <= arr.Length - 1
            sb.Append(ChrW(arr(j)))
            j += 1
        End While
        qq = sb.ToString
        ' Both dates are cut to their calendar day before subtracting, so the time of day does not
        ' count. With the folder made on day 1, on day 12 ts is 11 days and the forms are
        ' disabled, while on day 11 it is 10 and nothing happens.
        Dim dt As Date = IO.Directory.GetCreationTime(Application.StartupPath)
        Dim dtcc As Date = DateTime.Now
        Dim ts As TimeSpan = dtcc.Date - dt.Date
        ' And is not short-circuiting, so every setting in the condition is read whichever way the
        ' first test comes out.
        If ts.TotalDays >= 11 And My.Settings.Registered = qq And My.Settings.al = 1 Then
            Me.Enabled = False
            Form1.Enabled = False
            Form2.Enabled = False
            Form4.Enabled = False
            Form5.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
        End If
        ' This block covers the registered-string case on its own, without needing al.
        If ts.TotalDays >= 11 And My.Settings.Registered = qq Then
            Me.Enabled = False
            Form1.Enabled = False
            Form2.Enabled = False
            Form4.Enabled = False
            Form5.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
        End If
        ' This block covers the al case on its own, whatever Registered holds.
        If ts.TotalDays >= 11 And My.Settings.al = 1 Then
            Me.Enabled = False
            Form1.Enabled = False
            Form2.Enabled = False
            Form4.Enabled = False
            Form5.Enabled = False
            Form6.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' EncryptPass01 keys HMAC-SHA1 with the UTF-16 bytes of the upper-cased user name and hashes
    ''' the UTF-16 bytes of the password. As a result, "Alice" and "alice" give the same digest, but
    ''' the password's case matters.
    ''' </summary>
    Public Sub EncryptPass01(ByVal username As String, ByVal password01 As String)
        Dim hashHex As String = ""
        Dim keyByte() As Byte = (New System.Text.UnicodeEncoding).GetBytes(UCase(username))
        ' The second argument selects the managed SHA-1 implementation inside the HMAC.
        Dim HMACSHA1 As New System.Security.Cryptography.HMACSHA1(keyByte, True)
        Dim passByte() As Byte = New System.Text.UnicodeEncoding().GetBytes(password01)
        Dim hash() As Byte = HMACSHA1.ComputeHash(passByte)
        Dim i As Integer = 0
        While i <= hash.Length - 1
            ' Hex writes no leading zero, so byte 0x0A adds "A" and 0xAB adds "AB". The 20-byte
            ' digest therefore becomes a string of 20 to 40 characters, and anything compared with
            ' it must be built the same way.
            hashHex += Hex(hash(i))
            i += 1
        End While
        ' The plain password is kept in currentPass before either store is written.
        currentPass = password01
        ' psck = 1 is the choice that showSavePasswordsChoice shows in CheckBox1. Only then is the
        ' plain user name and password appended through Form9.savepass, and that happens before
        ' passwordsave stores the digest.
        If My.Settings.psck = 1 Then
            Form9.savepass(username, password01)
        End If
        passwordsave(hashHex)
    End Sub
End Class
