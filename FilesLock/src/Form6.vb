' Shows details of the folder named by My.Settings.FolderToLock: its name, parent path, total
' size, recursive file and folder counts, creation and access times, and four attribute flags. Two
' preference radio buttons read and write the snewf and pn settings. Load fills every label under
' On Error Resume Next and then starts Timer1. Its first tick runs the ActiveLock check in c6,
' which either stops the timer or locks the open forms and shows Form5. Several label strings are
' assembled at run time from integer arrays rather than written as literals.
Imports System.Text
Imports System.IO

Public Class Form6

    ''' <summary>
    ''' Adds up the byte length of every file under d by recursing into each subdirectory, so nested
    ''' content counts once at each level it sits in. Example: 100 bytes in d plus 50 bytes in a
    ''' child folder gives 150. An empty tree gives 0. An unreadable directory makes GetFiles or
    ''' GetDirectories throw, and the exception passes up through every recursive call.
    ''' </summary>
    Private Function dirSize(ByVal d As DirectoryInfo) As Long

        Dim bytes As Long = 0
        For Each fi As FileInfo In d.GetFiles()
            bytes += fi.Length
        Next

        For Each di As DirectoryInfo In d.GetDirectories()

            bytes += dirSize(di)
        Next

        Return bytes

    End Function

    ''' <summary>
    ''' Looks only at the immediate contents of d and adds one for each file and one for each
    ''' subdirectory, with no recursion. For example, 3 files and 2 folders give 5.
    ''' </summary>
    Private Function countFiles(ByVal d As DirectoryInfo) As Integer
        Dim fils As Integer = 0
        For Each fi As FileInfo In d.GetFiles()
            fils = fils + 1
        Next
        For Each di As DirectoryInfo In d.GetDirectories()
            fils = fils + 1
        Next
        Return fils
    End Function

    ''' <summary>
    ''' Counts only the direct subdirectories of d, without descending into them.
    ''' </summary>
    Private Function countDirs(ByVal d As DirectoryInfo) As Integer

        Dim dirr As Integer = 0


        For Each di As DirectoryInfo In d.GetDirectories()
            dirr = dirr + 1
        Next

        Return dirr

    End Function

    ''' <summary>
    ''' The last totals written by countallfls and countalldrs, and by countFilesAndFolders, which
    ''' overwrites both.
    ''' </summary>
    Dim countfls As Integer = 0
    Dim countdrs As Integer = 0

    ''' <summary>
    ''' Closing this form brings the default Form1 instance back into view.
    ''' </summary>
    Private Sub Form6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Show()
    End Sub

    ''' <summary>
    ''' Runs the ActiveLock initialisation on a timer tick. Both branches stop Timer1, so the check
    ''' runs once per Timer1.Start.
    ''' </summary>
    Private Sub c6()
        Dim B As Boolean = modActiveLockVb2008.InitActivelock()
        ' On failure, the main timer and every listed form are disabled, and the al setting is
        ' reset to 0 and persisted before Form5 is shown. This keeps the other windows unusable
        ' while Form5 is open.
        If B = False Then
            Form1.Timer1.Stop()
            Me.Enabled = False
            Form2.Enabled = False
            Form3.Enabled = False
            Form4.Enabled = False
            Form1.Enabled = False
            Form7.Enabled = False
            Form8.Enabled = False
            Form9.Enabled = False
            My.Settings.al = 0
            My.Settings.Save()
            Form5.Show()
            Timer1.Stop()
            Me.Hide()
        Else
            Timer1.Stop()


        End If

    End Sub

    ''' <summary>
    ''' Fills both count fields with recursive totals for a fixed directory instead of the
    ''' configured folder.
    ''' </summary>
    Public Sub countFilesAndFolders()


        Dim dir As New System.IO.DirectoryInfo("E:\Introduction to Visual Basic 2008 Express Edition")
        countfls = 0
        countdrs = 0
        countfls = dir.GetFiles("*.*", SearchOption.AllDirectories).Length
        countdrs = dir.GetDirectories("*.*", SearchOption.AllDirectories).Length
    End Sub

    ''' <summary>
    ''' Stores the recursive file count in countfls and also returns it. No return type is declared,
    ''' so the Integer comes back boxed as Object. Any subdirectory that cannot be read makes
    ''' GetFiles throw for the whole tree.
    ''' </summary>
    Private Function countallfls(ByVal dir0 As DirectoryInfo)
        countfls = 0
        countfls = dir0.GetFiles("*.*", SearchOption.AllDirectories).Length
        Return countfls
    End Function

    ''' <summary>
    ''' Works the same way as countallfls, but counts every directory at every depth below dir1 and
    ''' stores the total in countdrs.
    ''' </summary>
    Private Function countalldrs(ByVal dir1 As DirectoryInfo)
        countdrs = 0
        countdrs = dir1.GetDirectories("*.*", SearchOption.AllDirectories).Length
        Return countdrs
    End Function

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With this in place, a failing statement is skipped and the next one runs. A missing or
        ' unreadable folder therefore leaves individual labels unset instead of aborting the load.
        On Error Resume Next
        Form4.SelectTheme()
        Dim size As String = ""

        ' Capacity and maximum capacity are both 3, exactly one slot per array element. Appending
        ' a fourth character would throw.
        Dim c As New StringBuilder(3, 3)
        Dim k() As Integer = {4999, 22746, 29967}
        Dim cnt2 As Integer
        ' Each element takes a running sum of the listed offsets, and the final value becomes one
        ' UTF-16 character through ChrW. The result must land in 0 to 65535, otherwise ChrW
        ' throws.
        k(0) = k(0) + 23184
        k(1) = k(1) + 16285
        k(2) = k(2) + 17399
        k(0) = k(0) + 32723
        k(1) = k(1) + 1843
        k(2) = k(2) + 16171
        k(0) = k(0) + 28717
        k(1) = k(1) + 18645
        k(2) = k(2) + 22655
        k(0) = k(0) + 1678
        k(1) = k(1) + 10097
        k(2) = k(2) + 15625
        k(0) = k(0) + 26412
        k(1) = k(1) + 27885
        k(2) = k(2) + 16474
        k(0) = k(0) + 1140
        k(1) = k(1) + 30649
        k(2) = k(2) + 12063
        k(0) = k(0) + 9594
        k(1) = k(1) + 15411
        k(2) = k(2) + 23646
        k(0) = k(0) + 6601
        k(1) = k(1) + 26350
        k(2) = k(2) + 4542
        k(0) = k(0) + 13123
        k(1) = k(1) + 7879
        k(2) = k(2) + 2612
        k(0) = k(0) + 9070
        k(1) = k(1) + 21743
        k(2) = k(2) + 22990
        k(0) = k(0) + -157209
        k(1) = k(1) + -199456
        k(2) = k(2) + -184078
        For cnt2 = 0 To k.Length - 1
            c.Append(ChrW(k(cnt2)))
        Next
        size = c.ToString()

        Dim filesText As String = ""

        ' The same technique as above, with eight elements and a builder capped at eight
        ' characters, produces the text placed after the file count.
        Dim e2 As New StringBuilder(8, 8)
        Dim k2() As Integer = {5423, 11015, 25782, 5687,
              13692, 3586, 11358, 14513}
        Dim cnt4 As Integer
        k2(0) = k2(0) + 32758
        k2(1) = k2(1) + 15901
        k2(2) = k2(2) + 32186
        k2(3) = k2(3) + 28381
        k2(4) = k2(4) + 28915
        k2(5) = k2(5) + 31199
        k2(6) = k2(6) + 17022
        k2(7) = k2(7) + 19372
        k2(0) = k2(0) + 8049
        k2(1) = k2(1) + 19689
        k2(2) = k2(2) + 9757
        k2(3) = k2(3) + 8664
        k2(4) = k2(4) + 21519
        k2(5) = k2(5) + 23268
        k2(6) = k2(6) + 1258
        k2(7) = k2(7) + 18040
        k2(0) = k2(0) + 4444
        k2(1) = k2(1) + 22200
        k2(2) = k2(2) + 22141
        k2(3) = k2(3) + 25042
        k2(4) = k2(4) + 29012
        k2(5) = k2(5) + 31230
        k2(6) = k2(6) + 5977
        k2(7) = k2(7) + 17008
        k2(0) = k2(0) + 31784
        k2(1) = k2(1) + 4281
        k2(2) = k2(2) + 30156
        k2(3) = k2(3) + 26230
        k2(4) = k2(4) + 23614
        k2(5) = k2(5) + 27968
        k2(6) = k2(6) + 17942
        k2(7) = k2(7) + 12082
        k2(0) = k2(0) + 4985
        k2(1) = k2(1) + 22655
        k2(2) = k2(2) + 461
        k2(3) = k2(3) + 29429
        k2(4) = k2(4) + 5562
        k2(5) = k2(5) + 21087
        k2(6) = k2(6) + 22143
        k2(7) = k2(7) + 24865
        k2(0) = k2(0) + 27815
        k2(1) = k2(1) + 13955
        k2(2) = k2(2) + 1946
        k2(3) = k2(3) + 27780
        k2(4) = k2(4) + 18603
        k2(5) = k2(5) + 6453
        k2(6) = k2(6) + 10121
        k2(7) = k2(7) + 12260
        k2(0) = k2(0) + 9021
        k2(1) = k2(1) + 28832
        k2(2) = k2(2) + 27680
        k2(3) = k2(3) + 219
        k2(4) = k2(4) + 22118
        k2(5) = k2(5) + 24127
        k2(6) = k2(6) + 8762
        k2(7) = k2(7) + 9446
        k2(0) = k2(0) + 19837
        k2(1) = k2(1) + 11413
        k2(2) = k2(2) + 1184
        k2(3) = k2(3) + 23736
        k2(4) = k2(4) + 13110
        k2(5) = k2(5) + 21791
        k2(6) = k2(6) + 31277
        k2(7) = k2(7) + 14804
        k2(0) = k2(0) + 16603
        k2(1) = k2(1) + 8839
        k2(2) = k2(2) + 32560
        k2(3) = k2(3) + 29274
        k2(4) = k2(4) + 4824
        k2(5) = k2(5) + 17178
        k2(6) = k2(6) + 15890
        k2(7) = k2(7) + 10017
        k2(0) = k2(0) + 9853
        k2(1) = k2(1) + 24444
        k2(2) = k2(2) + 6969
        k2(3) = k2(3) + 20487
        k2(4) = k2(4) + 25856
        k2(5) = k2(5) + 2458
        k2(6) = k2(6) + 14379
        k2(7) = k2(7) + 17029
        k2(0) = k2(0) + -170540
        k2(1) = k2(1) + -183154
        k2(2) = k2(2) + -190717
        k2(3) = k2(3) + -224821
        k2(4) = k2(4) + -206724
        k2(5) = k2(5) + -210230
        k2(6) = k2(6) + -156085
        k2(7) = k2(7) + -169404
        For cnt4 = 0 To k2.Length - 1
            e2.Append(ChrW(k2(cnt4)))
        Next
        filesText = e2.ToString()
        Dim foldersText As String = ""

        ' Eight summed code points build the text placed after the folder count in Label9.
        Dim V As New StringBuilder(8, 8)
        Dim k3() As Integer = {5756, 26008, 12919, 2545,
              17203, 10897, 1148, 10843}
        Dim cnt6 As Integer
        k3(0) = k3(0) + 13004
        k3(1) = k3(1) + 11390
        k3(2) = k3(2) + 17099
        k3(3) = k3(3) + 106
        k3(4) = k3(4) + 26089
        k3(5) = k3(5) + 14988
        k3(6) = k3(6) + 19631
        k3(7) = k3(7) + 18385
        k3(0) = k3(0) + 23740
        k3(1) = k3(1) + 31286
        k3(2) = k3(2) + 32651
        k3(3) = k3(3) + 16117
        k3(4) = k3(4) + 6252
        k3(5) = k3(5) + 29459
        k3(6) = k3(6) + 25443
        k3(7) = k3(7) + 12633
        k3(0) = k3(0) + 19387
        k3(1) = k3(1) + 3315
        k3(2) = k3(2) + 157
        k3(3) = k3(3) + 1625
        k3(4) = k3(4) + 32487
        k3(5) = k3(5) + 13355
        k3(6) = k3(6) + 17161
        k3(7) = k3(7) + 10268
        k3(0) = k3(0) + 10957
        k3(1) = k3(1) + 6189
        k3(2) = k3(2) + 3616
        k3(3) = k3(3) + 22212
        k3(4) = k3(4) + 3924
        k3(5) = k3(5) + 14428
        k3(6) = k3(6) + 26249
        k3(7) = k3(7) + 15335
        k3(0) = k3(0) + 18697
        k3(1) = k3(1) + 13086
        k3(2) = k3(2) + 21730
        k3(3) = k3(3) + 21059
        k3(4) = k3(4) + 27143
        k3(5) = k3(5) + 2866
        k3(6) = k3(6) + 26044
        k3(7) = k3(7) + 30125
        k3(0) = k3(0) + 6682
        k3(1) = k3(1) + 22340
        k3(2) = k3(2) + 27367
        k3(3) = k3(3) + 12107
        k3(4) = k3(4) + 548
        k3(5) = k3(5) + 4030
        k3(6) = k3(6) + 25073
        k3(7) = k3(7) + 4611
        k3(0) = k3(0) + 1727
        k3(1) = k3(1) + 28386
        k3(2) = k3(2) + 9193
        k3(3) = k3(3) + 15155
        k3(4) = k3(4) + 5667
        k3(5) = k3(5) + 5910
        k3(6) = k3(6) + 17000
        k3(7) = k3(7) + 19363
        k3(0) = k3(0) + 3403
        k3(1) = k3(1) + 29566
        k3(2) = k3(2) + 13779
        k3(3) = k3(3) + 27832
        k3(4) = k3(4) + 30803
        k3(5) = k3(5) + 1744
        k3(6) = k3(6) + 16602
        k3(7) = k3(7) + 13802
        k3(0) = k3(0) + 12837
        k3(1) = k3(1) + 7268
        k3(2) = k3(2) + 11588
        k3(3) = k3(3) + 1655
        k3(4) = k3(4) + 10068
        k3(5) = k3(5) + 3979
        k3(6) = k3(6) + 17903
        k3(7) = k3(7) + 10073
        k3(0) = k3(0) + 16456
        k3(1) = k3(1) + 7458
        k3(2) = k3(2) + 12818
        k3(3) = k3(3) + 18806
        k3(4) = k3(4) + 13980
        k3(5) = k3(5) + 29543
        k3(6) = k3(6) + 5574
        k3(7) = k3(7) + 13336
        k3(0) = k3(0) + -132614
        k3(1) = k3(1) + -186222
        k3(2) = k3(2) + -162806
        k3(3) = k3(3) + -139111
        k3(4) = k3(4) + -174064
        k3(5) = k3(5) + -131098
        k3(6) = k3(6) + -197714
        k3(7) = k3(7) + -158659
        For cnt6 = 0 To k3.Length - 1
            V.Append(ChrW(k3(cnt6)))
        Next
        foldersText = V.ToString()

        Dim attributeSetText As String = ""

        ' Three summed code points build the text shown when an attribute test passes.
        Dim G As New StringBuilder(3, 3)
        Dim k4() As Integer = {5998, 2190, 24148}
        Dim cnt8 As Integer
        k4(0) = k4(0) + 13758
        k4(1) = k4(1) + 26817
        k4(2) = k4(2) + 6563
        k4(0) = k4(0) + 2093
        k4(1) = k4(1) + 23601
        k4(2) = k4(2) + 22446
        k4(0) = k4(0) + 15185
        k4(1) = k4(1) + 6154
        k4(2) = k4(2) + 3365
        k4(0) = k4(0) + 25966
        k4(1) = k4(1) + 27000
        k4(2) = k4(2) + 23451
        k4(0) = k4(0) + 23452
        k4(1) = k4(1) + 9423
        k4(2) = k4(2) + 18496
        k4(0) = k4(0) + 4284
        k4(1) = k4(1) + 20238
        k4(2) = k4(2) + 31800
        k4(0) = k4(0) + 28169
        k4(1) = k4(1) + 22428
        k4(2) = k4(2) + 7425
        k4(0) = k4(0) + 18663
        k4(1) = k4(1) + 2465
        k4(2) = k4(2) + 4126
        k4(0) = k4(0) + 8410
        k4(1) = k4(1) + 18302
        k4(2) = k4(2) + 14522
        k4(0) = k4(0) + 9855
        k4(1) = k4(1) + 1523
        k4(2) = k4(2) + 26046
        k4(0) = k4(0) + -155744
        k4(1) = k4(1) + -160040
        k4(2) = k4(2) + -182273
        For cnt8 = 0 To k4.Length - 1
            G.Append(ChrW(k4(cnt8)))
        Next
        attributeSetText = G.ToString()

        Dim attributeClearText As String = ""

        ' Two summed code points build the text shown when an attribute test fails.
        Dim H As New StringBuilder(2, 2)
        Dim k5() As Integer = {6321, 17707}
        Dim cnt10 As Integer
        k5(0) = k5(0) + 23229
        k5(1) = k5(1) + 3962
        k5(0) = k5(0) + 32152
        k5(1) = k5(1) + 2093
        k5(0) = k5(0) + 15314
        k5(1) = k5(1) + 28712
        k5(0) = k5(0) + 18693
        k5(1) = k5(1) + 29118
        k5(0) = k5(0) + 24279
        k5(1) = k5(1) + 7726
        k5(0) = k5(0) + 22258
        k5(1) = k5(1) + 26687
        k5(0) = k5(0) + 25019
        k5(1) = k5(1) + 3219
        k5(0) = k5(0) + 10197
        k5(1) = k5(1) + 7585
        k5(0) = k5(0) + 21685
        k5(1) = k5(1) + 22653
        k5(0) = k5(0) + 15055
        k5(1) = k5(1) + 20686
        k5(0) = k5(0) + -214124
        k5(1) = k5(1) + -170037
        For cnt10 = 0 To k5.Length - 1
            H.Append(ChrW(k5(cnt10)))
        Next
        attributeClearText = H.ToString()

        ' Starts the periodic licence check. It runs only after the strings above are ready, and
        ' it does not wait for the folder details below.
        Timer1.Start()

        ' stocam dimensiunea folderului protejat
        Dim pth As DirectoryInfo = New DirectoryInfo(My.Settings.FolderToLock)
        ' dirSize returns bytes. For example, 1,572,864 bytes / 1024 / 1024 = 1.5, which is
        ' rounded to two decimals and shown followed by size. When dirSize throws, mega stays
        ' Nothing, so mega.Value throws below as well and Label7 stays empty instead of showing 0.
        Dim mega As Decimal? = dirSize(pth) / 1024 / 1024
        ' Parent is Nothing for a drive root, so this line throws and is skipped, and Label5 keeps
        ' its designer text.
        Label13.Text = pth.Name
        Label5.Text = pth.Parent.FullName
        Label7.Text = Math.Round(mega.Value, 2) & size
        ' Both counts are recursive and separate. For example, a folder holding 2 files and one
        ' subfolder with 3 files shows 5, then filesText, then 1, then foldersText.
        Label9.Text = countallfls(pth) & filesText & countalldrs(pth) & foldersText
        ' The DateTime values are converted to text with the current culture's default format.
        Label11.Text = pth.CreationTime
        Label15.Text = pth.LastAccessTime

        ' Each attribute label shows attributeSetText when its bit is set and attributeClearText
        ' when it is clear.
        If (pth.Attributes And FileAttributes.Compressed) <> 0 Then
            Label21.Text = attributeSetText
        Else
            Label21.Text = attributeClearText
        End If

        If (pth.Attributes And FileAttributes.Hidden) <> 0 Then
            Label24.Text = attributeSetText
        Else
            Label24.Text = attributeClearText
        End If

        If (pth.Attributes And FileAttributes.Encrypted) <> 0 Then
            Label19.Text = attributeSetText
        Else
            Label19.Text = attributeClearText
        End If

        ' This test is inverted compared with the three above. The label shows attributeSetText
        ' when NotContentIndexed is clear, that is, when the folder is indexed.
        If (pth.Attributes And FileAttributes.NotContentIndexed) <> 0 Then
            Label17.Text = attributeClearText
        Else
            Label17.Text = attributeSetText
        End If


        ' Setting Checked here can raise the CheckedChanged handlers below. Those handlers write
        ' the setting back and save it during load.
        If My.Settings.snewf = 1 Then
            RadioButton8.Checked = True
        Else
            RadioButton7.Checked = True
        End If


        If My.Settings.pn = 1 Then
            RadioButton6.Checked = True
        Else
            RadioButton5.Checked = True
        End If

        ' Places GroupBox3 at GroupBox2's position so the two occupy the same area of the form.
        GroupBox3.Visible = True
        GroupBox3.Location = GroupBox2.Location
    End Sub

    ''' <summary>
    ''' This handler fires both when RadioButton8 gains its check and when it loses it. snewf
    ''' therefore always mirrors the button's state and is saved right away.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton8.Checked = True Then
            My.Settings.snewf = 1
            My.Settings.Save()
        Else
            My.Settings.snewf = 0
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Keeps pn equal to 1 while RadioButton6 is checked and 0 otherwise, saving after each change.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked = True Then
            My.Settings.pn = 1
            My.Settings.Save()
        Else
            My.Settings.pn = 0
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Each tick calls c6, which stops Timer1. As a result, a single tick follows each Timer1.Start
    ''' in Load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        c6()
    End Sub

End Class
