Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one encrypted line to the file that getpass lists: the date and time, the user name
    ''' and the password, joined with the separator that getpass splits on.
    ''' </summary>
    Public Sub savepass(ByVal username As String, ByVal password As String)
        ' code becomes the seven-character name of the file in isolated storage, built at run time
        ' from the codechars sums.
        Dim code As String = ""
        Dim codechars() As Integer = {8284, 30206, 20586, 30498, 18739, 1983, 22415}
        ' Each element ends at its start value plus all the additions below minus the final
        ' subtraction, and the result becomes one character of the store file name. Button1_Click
        ' repeats this sequence, and the two must stay identical or the button will empty a
        ' different file from the one listed here.
        codechars(0) = codechars(0) + 2227
        codechars(1) = codechars(1) + 2748
        codechars(2) = codechars(2) + 7862
        codechars(3) = codechars(3) + 17722
        codechars(4) = codechars(4) + 22597
        codechars(5) = codechars(5) + 16781
        codechars(6) = codechars(6) + 15340
        codechars(0) = codechars(0) + 4573
        codechars(1) = codechars(1) + 18895
        codechars(2) = codechars(2) + 6611
        codechars(3) = codechars(3) + 4781
        codechars(4) = codechars(4) + 15394
        codechars(5) = codechars(5) + 22438
        codechars(6) = codechars(6) + 417
        codechars(0) = codechars(0) + 398
        codechars(1) = codechars(1) + 28124
        codechars(2) = codechars(2) + 29598
        codechars(3) = codechars(3) + 5511
        codechars(4) = codechars(4) + 7343
        codechars(5) = codechars(5) + 27965
        codechars(6) = codechars(6) + 882
        codechars(0) = codechars(0) + 15207
        codechars(1) = codechars(1) + 11582
        codechars(2) = codechars(2) + 11849
        codechars(3) = codechars(3) + 31846
        codechars(4) = codechars(4) + 24452
        codechars(5) = codechars(5) + 19004
        codechars(6) = codechars(6) + 6282
        codechars(0) = codechars(0) + 25130
        codechars(1) = codechars(1) + 2012
        codechars(2) = codechars(2) + 28292
        codechars(3) = codechars(3) + 21766
        codechars(4) = codechars(4) + 11522
        codechars(5) = codechars(5) + 12728
        codechars(6) = codechars(6) + 12297
        codechars(0) = codechars(0) + 14446
        codechars(1) = codechars(1) + 23332
        codechars(2) = codechars(2) + 11649
        codechars(3) = codechars(3) + 31839
        codechars(4) = codechars(4) + 7576
        codechars(5) = codechars(5) + 12641
        codechars(6) = codechars(6) + 27861
        codechars(0) = codechars(0) + 32381
        codechars(1) = codechars(1) + 17455
        codechars(2) = codechars(2) + 28424
        codechars(3) = codechars(3) + 30426
        codechars(4) = codechars(4) + 4545
        codechars(5) = codechars(5) + 1962
        codechars(6) = codechars(6) + 30984
        codechars(0) = codechars(0) + 30418
        codechars(1) = codechars(1) + 26164
        codechars(2) = codechars(2) + 634
        codechars(3) = codechars(3) + 16468
        codechars(4) = codechars(4) + 6384
        codechars(5) = codechars(5) + 14864
        codechars(6) = codechars(6) + 29064
        codechars(0) = codechars(0) + 26508
        codechars(1) = codechars(1) + 10602
        codechars(2) = codechars(2) + 19583
        codechars(3) = codechars(3) + 27614
        codechars(4) = codechars(4) + 27609
        codechars(5) = codechars(5) + 10704
        codechars(6) = codechars(6) + 28070
        codechars(0) = codechars(0) + 17060
        codechars(1) = codechars(1) + 21785
        codechars(2) = codechars(2) + 20636
        codechars(3) = codechars(3) + 20450
        codechars(4) = codechars(4) + 7503
        codechars(5) = codechars(5) + 12604
        codechars(6) = codechars(6) + 9994
        codechars(0) = codechars(0) - 176520
        codechars(1) = codechars(1) - 192786
        codechars(2) = codechars(2) - 185624
        codechars(3) = codechars(3) - 238875
        codechars(4) = codechars(4) - 153564
        codechars(5) = codechars(5) - 153577
        codechars(6) = codechars(6) - 183490
        ' Capacity and maximum capacity are both 7, matching the seven codechars; appending an
        ' eighth character would throw.
        Dim x As New StringBuilder((7), (7))
        ' Characters are appended in index order, so codechars(0) gives the first character of the
        ' file name.
        For i = 0 To codechars.Length - 1
            x.Append(ChrW(codechars(i)))
        Next
        code = x.ToString
        Dim sepchr As String = ""
        ' The same scheme builds the separator that splits each decrypted line into its fields.
        Dim sepchars() As Integer = {8134, 27299, 18034, 4930, 3021}
        sepchars(0) = sepchars(0) + 17962
        sepchars(1) = sepchars(1) + 10315
        sepchars(2) = sepchars(2) + 5810
        sepchars(3) = sepchars(3) + 29647
        sepchars(4) = sepchars(4) + 28529
        sepchars(0) = sepchars(0) + 24526
        sepchars(1) = sepchars(1) + 20571
        sepchars(2) = sepchars(2) + 14201
        sepchars(3) = sepchars(3) + 7873
        sepchars(4) = sepchars(4) + 32310
        sepchars(0) = sepchars(0) + 7775
        sepchars(1) = sepchars(1) + 18167
        sepchars(2) = sepchars(2) + 9189
        sepchars(3) = sepchars(3) + 29485
        sepchars(4) = sepchars(4) + 21647
        sepchars(0) = sepchars(0) + 32359
        sepchars(1) = sepchars(1) + 9171
        sepchars(2) = sepchars(2) + 25570
        sepchars(3) = sepchars(3) + 1838
        sepchars(4) = sepchars(4) + 21902
        sepchars(0) = sepchars(0) + 22927
        sepchars(1) = sepchars(1) + 30812
        sepchars(2) = sepchars(2) + 29432
        sepchars(3) = sepchars(3) + 14282
        sepchars(4) = sepchars(4) + 24141
        sepchars(0) = sepchars(0) + 4878
        sepchars(1) = sepchars(1) + 9827
        sepchars(2) = sepchars(2) + 6216
        sepchars(3) = sepchars(3) + 15574
        sepchars(4) = sepchars(4) + 9899
        sepchars(0) = sepchars(0) + 20517
        sepchars(1) = sepchars(1) + 5751
        sepchars(2) = sepchars(2) + 21548
        sepchars(3) = sepchars(3) + 7739
        sepchars(4) = sepchars(4) + 22262
        sepchars(0) = sepchars(0) + 18109
        sepchars(1) = sepchars(1) + 19825
        sepchars(2) = sepchars(2) + 2927
        sepchars(3) = sepchars(3) + 7831
        sepchars(4) = sepchars(4) + 29544
        sepchars(0) = sepchars(0) + 10501
        sepchars(1) = sepchars(1) + 3889
        sepchars(2) = sepchars(2) + 7699
        sepchars(3) = sepchars(3) + 27111
        sepchars(4) = sepchars(4) + 9967
        sepchars(0) = sepchars(0) + 12416
        sepchars(1) = sepchars(1) + 11077
        sepchars(2) = sepchars(2) + 10298
        sepchars(3) = sepchars(3) + 3710
        sepchars(4) = sepchars(4) + 5499
        sepchars(0) = sepchars(0) - 179980
        sepchars(1) = sepchars(1) - 166580
        sepchars(2) = sepchars(2) - 150800
        sepchars(3) = sepchars(3) - 149896
        sepchars(4) = sepchars(4) - 208597
        ' Sized exactly 5, one slot for each sepchars element.
        Dim y As New StringBuilder((5), (5))
        For i = 0 To sepchars.Length - 1
            y.Append(ChrW(sepchars(i)))
        Next
        sepchr = y.ToString
        ' The store is scoped to this assembly and the machine, not to a user, so every account on
        ' the computer appends to the same file.
        Dim iso As IsolatedStorageFile = IsolatedStorageFile.GetMachineStoreForAssembly()
        ' FileMode.Append creates the file if it is absent and starts writing at its end, so
        ' earlier records are kept and each call adds one line.
        Dim stream As New IsolatedStorageFileStream(code, FileMode.Append, iso)
        Dim sw As New StreamWriter(stream)
        ' The date and time use the current culture's format. A user name or password that
        ' contains the separator would split into more than three fields. Each record is encrypted
        ' on its own, so every line decrypts independently and its Base64 text holds no line
        ' break.
        sw.WriteLine(Encryptpass(DateTime.Now.ToString() & sepchr & username & sepchr & password))
        ' Closing the writer flushes it and closes the isolated storage stream beneath it,
        ' releasing the file.
        sw.Close()
    End Sub

    ''' <summary>
    ''' The key of the saved-passwords file: the MD5 digest that jaldebex gives for the product name.
    ''' </summary>
    Private Function passkey() As Byte()
        ' The key comes from a fixed string, so it is the same on every run and every machine. An
        ' MD5 digest is 16 bytes, which gives a 128-bit key that AES accepts.
        Return Convert.FromBase64String(jaldebex.modMD5.Hash("FilesLock"))
    End Function

    ''' <summary>
    ''' Encrypts one record with AES under passkey; the random IV leads the Base64 line.
    ''' </summary>
    Private Function Encryptpass(ByVal line As String) As String
        ' A new provider gets a random 16-byte IV and by default uses CBC mode with PKCS7 padding,
        ' so the same line encrypts differently each time.
        Dim aes As New AesCryptoServiceProvider()
        aes.Key = passkey()
        Dim plain() As Byte = Encoding.UTF8.GetBytes(line)
        ' PKCS7 always pads up to the next multiple of 16 bytes. A 40-byte line becomes 48 bytes
        ' of ciphertext, and a 48-byte line becomes 64.
        Dim secret() As Byte = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
        ' all holds the IV followed by the ciphertext. In the 40-byte example that is 16 + 48 = 64
        ' bytes, which Base64 writes as 88 characters.
        Dim all(aes.IV.Length + secret.Length - 1) As Byte
        aes.IV.CopyTo(all, 0)
        secret.CopyTo(all, aes.IV.Length)
        Return Convert.ToBase64String(all)
    End Function

    ''' <summary>
    ''' Reverses Encryptpass for one line of the file.
    ''' </summary>
    Private Function Decryptpass(ByVal line As String) As String
        ' A line that is not valid Base64 throws FormatException. A wrong key or damaged bytes
        ' usually fail the padding check with CryptographicException, and neither exception is
        ' caught here.
        Dim all() As Byte = Convert.FromBase64String(line)
        Dim aes As New AesCryptoServiceProvider()
        aes.Key = passkey()
        ' A fresh provider's IV is one block, 16 bytes long, which matches the prefix that
        ' Encryptpass wrote.
        Dim iv(aes.IV.Length - 1) As Byte
        Array.Copy(all, iv, iv.Length)
        aes.IV = iv
        ' Only the bytes after the IV are decrypted: offset 16 and count 48 in the 64-byte
        ' example.
        Dim plain() As Byte = aes.CreateDecryptor().TransformFinalBlock(all, iv.Length, all.Length - iv.Length)
        Return Encoding.UTF8.GetString(plain)
    End Function

    ''' <summary>
    ''' Shows the save-passwords choice; changing Checked runs CheckBox1_CheckedChanged.
    ''' </summary>
    Private Sub showSavePasswordsChoice()
        ' CheckedChanged is raised only when the value actually changes, so setting the value it
        ' already has runs no handler.
        If My.Settings.psck = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' cl runs once per tick, so Timer1's Interval sets how often it is called.
        cl()
    End Sub

End Class
