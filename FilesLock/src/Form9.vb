' Loads saved entries from a per-machine isolated-storage file into a three-column list and lets
' the user empty that file. On load the form applies Form4's theme, then getpass reads the file
' line by line, passes each non-blank line through Decryptpass, splits the result on a separator
' string and adds the first three pieces as a row with two subitems. getpass and Button1_Click
' rebuild the file name from the same integer array with the same steps, which is the only thing
' tying them to one file. Closing the form shows Form1 again.
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Text

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Row index of the item most recently added to ListView1. It starts at -1 so that the first
    ''' increment in getpass gives 0, and getpass sets it back to -1 when it finishes.
    ''' </summary>
    Dim itemindex As Integer = -1
    ''' <summary>
    ''' The line as read from the store file, before Decryptpass; getpass overwrites it on every
    ''' pass of its loop.
    ''' </summary>
    Dim storedLine As String
    ''' <summary>
    ''' Scratch list of the non-empty pieces of one decrypted line. getpass fills it for a line and
    ''' clears it once the row is added, so it is empty between lines.
    ''' </summary>
    Private fields As New ArrayList
    ''' <summary>
    ''' Fills ListView1 with one row per non-blank line of the store file. Rows are indexed through
    ''' itemindex, so ListView1 has to be empty when this runs for the indexes to line up with the
    ''' rows just added.
    ''' </summary>
    Private Sub getpass()
        Dim code As String = ""
        ' The file name comes from these seven integers: each element gets a fixed series of
        ' additions and one final subtraction, and ChrW turns each result into one character. Any
        ' result outside the range ChrW accepts makes it throw. Button1_Click repeats the same
        ' array and steps, and a change made in only one place would send the two methods to
        ' different files.
        Dim codechars() As Integer = {8284, 30206, 20586, 30498, 18739, 1983, 22415}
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
        ' Capacity and maximum capacity are both 7, one per code point, so appending an eighth
        ' character would throw ArgumentOutOfRangeException.
        Dim x As New StringBuilder((7), (7))
        For i = 0 To codechars.Length - 1
            x.Append(ChrW(codechars(i)))
        Next
        code = x.ToString
        Dim sepchr As String = ""
        ' The separator is built the same way from five integers, giving a five-character string
        ' used by the Split below.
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
        ' Capacity and maximum capacity of 5 match the five separator characters.
        Dim y As New StringBuilder((5), (5))
        For i = 0 To sepchars.Length - 1
            y.Append(ChrW(sepchars(i)))
        Next
        sepchr = y.ToString
        Dim iso As IsolatedStorageFile = IsolatedStorageFile.GetMachineStoreForAssembly()
        ' The store is per machine and per assembly, so every user of this machine shares the
        ' file, and a build with a different assembly identity sees a separate store.
        ' FileMode.OpenOrCreate gives an empty file, and so an empty list, when nothing has been
        ' saved yet.
        Dim stream As New IsolatedStorageFileStream(code, FileMode.OpenOrCreate, iso)
        ' The reader uses its default UTF-8 decoding with byte order mark detection, so the stored
        ' lines must be in a compatible encoding.
        Dim sr As New StreamReader(stream)
        Do
            storedLine = sr.ReadLine
            ' On an empty file ReadLine returns Nothing, which compares equal to "" in Visual
            ' Basic, just as a blank line does. Continue Do jumps to the EndOfStream test, so
            ' neither case adds a row and an empty file ends the loop after one pass.
            If storedLine = "" Then
                Continue Do
            End If
            ' Each line is decrypted on its own, so one line carries exactly one entry.
            Dim decryptedtext As String = Decryptpass(storedLine)
            For Each s As String In decryptedtext.Split(sepchr)
                ' Empty pieces, from adjacent separators or a separator at either end, are
                ' dropped. Positions in fields therefore count only non-empty pieces, and an empty
                ' middle value moves later values one column to the left.
                If s = "" Then
                    Continue For
                End If
                fields.Add(s)
            Next
            ' Incremented before the Add so it equals the index the new row receives; for example,
            ' the third entry read gives itemindex 2 and row Items(2).
            itemindex = itemindex + 1
            ' Only the first three pieces are shown, and any further ones are ignored. A line
            ' giving fewer than three pieces makes fields(1) or fields(2) throw.
            ListView1.Items.Add(fields(0))
            ListView1.Items(itemindex).SubItems.Add(fields(1))
            ListView1.Items(itemindex).SubItems.Add(fields(2))
            ' Without this the next line's pieces would start at index 3, and its row would show
            ' the previous entry's values.
            fields.Clear()
        Loop While sr.EndOfStream = False
        ' Closing the reader also closes the isolated-storage stream beneath it, which releases
        ' the file before Button1_Click opens it with Truncate.
        sr.Close()
        ' Back to -1, the same starting value as before the first row, for the next call.
        itemindex = -1
    End Sub
    ''' <summary>
    ''' Returns to Form1 through its default instance whenever this form closes.
    ''' </summary>
    Private Sub Form9_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Show()
    End Sub
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The theme is applied before rows are added, then the list is filled before
        ' showSavePasswordsChoice runs and the timer starts.
        Form4.SelectTheme()
        getpass()
        showSavePasswordsChoice()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Empties the store file by reopening it with FileMode.Truncate, which keeps the file but sets
    ''' its length to zero, so the next getpass finds no lines and adds no rows. ListView1 is not
    ''' touched here, and the rows already shown stay until the list is rebuilt.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim code As String = ""
        ' Same name construction as in getpass; the two arrays and every step must match for this
        ' to clear the file that getpass reads.
        Dim codechars() As Integer = {8284, 30206, 20586, 30498, 18739, 1983, 22415}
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
        Dim x As New StringBuilder((7), (7))
        For i = 0 To codechars.Length - 1
            x.Append(ChrW(codechars(i)))
        Next
        code = x.ToString
        Dim iso As IsolatedStorageFile = IsolatedStorageFile.GetMachineStoreForAssembly()
        Try
            ' Truncate needs an existing file, so if nothing has been saved yet the open throws.
            ' The empty Catch turns that, and any other failure such as the file being in use,
            ' into no action at all.
            Dim tstream As New IsolatedStorageFileStream(code, FileMode.Truncate, iso)
            ' Nothing is written; opening with Truncate has already cut the file to zero length,
            ' and closing releases it.
            tstream.Close()
        Catch ex As System.Exception
        End Try
    End Sub
End Class
