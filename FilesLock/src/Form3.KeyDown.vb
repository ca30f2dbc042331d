' Handles key presses in the form's TextBox1. It builds four strings from integer tables and then,
' on Enter, decides what to do with the typed text based on two stored settings. Each string is
' built the same way: an Integer array is seeded, every slot gets a fixed series of additions and
' a final negative correction, and each total becomes one UTF-16 character through ChrW, appended
' to a StringBuilder sized exactly to the array. When the potr setting is 1, the text is saved to
' the ur setting and the program restarts itself. Otherwise, the FS setting is compared with the
' first built string to choose between EncryptPass01 and checkPass01, with the currentPass field
' carrying the typed text to whichever runs.
Imports System
Imports Microsoft.Win32
Imports System.Timers
Imports System.IO.Compression
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form
#Region "加密钥匙第二次"
    ''' <summary>
    ''' Runs on every key press, not only Enter, so all four strings are rebuilt each time before
    ''' the empty-text check. Only an Enter press with non-empty text goes on to change settings or
    ''' call the pass methods.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' Holds the one-character marker that is compared with My.Settings.FS further down. The
        ' initial value is always replaced before that comparison.
        Dim firstStartMark As String = ""
        Dim ccum00 As String = ""
        Dim ccum01 As String = ""


#Region "原来路径"
        Dim Val0000 As Integer
        Dim array11 As Integer()
        ' A single-slot array: the seed plus ten positive addends are summed, then one large
        ' negative term brings the total back down to the wanted character code. Every addend is
        ' below 32768, so no running total comes near Integer.MaxValue and the checked Integer
        ' additions cannot overflow.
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

        ' Capacity and maximum capacity are both 1, matching the array length. Appending a second
        ' character would throw ArgumentOutOfRangeException, so the array size and these two
        ' arguments must change together.
        Dim charAppend11 As New StringBuilder(1, 1)
        For Val0000 = 0 To array11.Length - 1
            ' ChrW throws ArgumentException for any value outside -32768 to 65535. An edit to a
            ' seed or addend must therefore keep each final sum inside that range, or every key
            ' press in the box will fail here.
            charAppend11.Append(ChrW(array11(Val0000)))
        Next
        ' The marker is fixed at one character, so the later comparison with FS matches only a
        ' stored value of exactly that character.
        firstStartMark = charAppend11.ToString

        ccum00 = ""

#End Region

#Region "源-备份"
        Dim val1 As Integer
        Dim array111 As Integer()
        ' Nineteen slots, one per character. In each block below, slot i receives exactly one
        ' addend, in index order. Adding or removing a slot means changing every block, the final
        ' correction block and the builder capacity together.
        array111 = New Integer(18) {13257, 25734, 9652, 680, 31306, 22553, 24573, 22031, 13711, 20764, 4794, 2494, 18187, 26183, 2203, 20791, 6539, 1859, 8818}
        ' First of ten positive blocks. Each slot's character code depends on the sum of all its
        ' addends, not on any single block, so the blocks can be reordered but not dropped.
        array111(0) += 14993
        array111(1) += 12570
        array111(2) += 23809
        array111(3) += 1595
        array111(4) += 12654
        array111(5) += 29217
        array111(6) += 1104
        array111(7) += 16218
        array111(8) += 11821
        array111(9) += 25555
        array111(10) += 22191
        array111(11) += 13347
        array111(12) += 25953
        array111(13) += 29128
        array111(14) += 13663
        array111(15) += 5279
        array111(16) += 2945
        array111(17) += 28904
        array111(18) += 2749

        array111(0) += 9869
        array111(1) += 225
        array111(2) += 27531
        array111(3) += 30159
        array111(4) += 4776
        array111(5) += 31200
        array111(6) += 30943
        array111(7) += 21533
        array111(8) += 5928
        array111(9) += 30563
        array111(10) += 9097
        array111(11) += 7618
        array111(12) += 17291
        array111(13) += 9091
        array111(14) += 9103
        array111(15) += 18370
        array111(16) += 8597
        array111(17) += 26243
        array111(18) += 28533

        array111(0) += 8350
        array111(1) += 28566
        array111(2) += 18437
        array111(3) += 26790
        array111(4) += 23334
        array111(5) += 20459
        array111(6) += 28797
        array111(7) += 10006
        array111(8) += 15247
        array111(9) += 4551
        array111(10) += 24293
        array111(11) += 10278
        array111(12) += 6853
        array111(13) += 30516
        array111(14) += 9907
        array111(15) += 25800
        array111(16) += 13314
        array111(17) += 7252
        array111(18) += 18952

        array111(0) += 4835
        array111(1) += 28832
        array111(2) += 25581
        array111(3) += 1066
        array111(4) += 5625
        array111(5) += 9772
        array111(6) += 3364
        array111(7) += 6196
        array111(8) += 25351
        array111(9) += 31419
        array111(10) += 22153
        array111(11) += 30732
        array111(12) += 23468
        array111(13) += 25473
        array111(14) += 21076
        array111(15) += 22422
        array111(16) += 25742
        array111(17) += 29087
        array111(18) += 20462

        array111(0) += 39
        array111(1) += 15098
        array111(2) += 24893
        array111(3) += 32436
        array111(4) += 30781
        array111(5) += 19914
        array111(6) += 7897
        array111(7) += 11767
        array111(8) += 21357
        array111(9) += 7564
        array111(10) += 14046
        array111(11) += 20039
        array111(12) += 16028
        array111(13) += 26592
        array111(14) += 25465
        array111(15) += 6129
        array111(16) += 7282
        array111(17) += 8738
        array111(18) += 11432

        array111(0) += 31430
        array111(1) += 17932
        array111(2) += 1865
        array111(3) += 20116
        array111(4) += 15134
        array111(5) += 17393
        array111(6) += 15631
        array111(7) += 23072
        array111(8) += 24605
        array111(9) += 4936
        array111(10) += 21587
        array111(11) += 17346
        array111(12) += 22325
        array111(13) += 19272
        array111(14) += 10427
        array111(15) += 21650
        array111(16) += 28908
        array111(17) += 14063
        array111(18) += 25501

        array111(0) += 12704
        array111(1) += 6880
        array111(2) += 14071
        array111(3) += 9760
        array111(4) += 28043
        array111(5) += 31496
        array111(6) += 6
        array111(7) += 7838
        array111(8) += 22607
        array111(9) += 20540
        array111(10) += 2341
        array111(11) += 3405
        array111(12) += 351
        array111(13) += 15352
        array111(14) += 15987
        array111(15) += 31775
        array111(16) += 8180
        array111(17) += 22877
        array111(18) += 19482

        array111(0) += 11750
        array111(1) += 21924
        array111(2) += 17784
        array111(3) += 5507
        array111(4) += 2236
        array111(5) += 32566
        array111(6) += 31943
        array111(7) += 11462
        array111(8) += 32674
        array111(9) += 1973
        array111(10) += 12793
        array111(11) += 24165
        array111(12) += 16231
        array111(13) += 29123
        array111(14) += 502
        array111(15) += 9529
        array111(16) += 8908
        array111(17) += 2864
        array111(18) += 10527

        array111(0) += 6828
        array111(1) += 12773
        array111(2) += 32459
        array111(3) += 7639
        array111(4) += 14121
        array111(5) += 12482
        array111(6) += 14456
        array111(7) += 13378
        array111(8) += 30417
        array111(9) += 335
        array111(10) += 20355
        array111(11) += 12108
        array111(12) += 13936
        array111(13) += 23673
        array111(14) += 27444
        array111(15) += 25326
        array111(16) += 23727
        array111(17) += 9874
        array111(18) += 21924

        array111(0) += 19373
        array111(1) += 9099
        array111(2) += 25335
        array111(3) += 12494
        array111(4) += 16227
        array111(5) += 5637
        array111(6) += 2800
        array111(7) += 489
        array111(8) += 6977
        array111(9) += 5659
        array111(10) += 19415
        array111(11) += 1782
        array111(12) += 4885
        array111(13) += 32504
        array111(14) += 28797
        array111(15) += 2709
        array111(16) += 1481
        array111(17) += 14184
        array111(18) += 31177

        ' The closing block subtracts a per-slot total chosen so that seed plus all earlier
        ' addends minus this term lands on the intended code. Changing any earlier addend without
        ' adjusting the matching term here shifts that one character.
        array111(0) += -133394
        array111(1) += -179541
        array111(2) += -221349
        array111(3) += -148158
        array111(4) += -184148
        array111(5) += -232619
        array111(6) += -161438
        array111(7) += -143907
        array111(8) += -210579
        array111(9) += -153762
        array111(10) += -172951
        array111(11) += -143198
        array111(12) += -165407
        array111(13) += -266793
        array111(14) += -164528
        array111(15) += -189679
        array111(16) += -135503
        array111(17) += -165844
        array111(18) += -199523

        ' Capacity and maximum of 19 match the nineteen slots, following the same fixed-size rule
        ' as the single-character builder above.
        Dim charAppend111 As New StringBuilder(19, 19)
        For val1 = 0 To array111.Length - 1
            charAppend111.Append(ChrW(array111(val1)))
        Next
        ' ccum00 receives the finished 19-character string. The loop index val1 runs from 0 to
        ' Length - 1, so the characters appear in slot order.
        ccum00 = charAppend111.ToString
#End Region
        ccum01 = ""


#Region "密码文件路径"
        Dim val3 As Integer
        Dim array22 As Integer()
        ' Nine slots, built with the same scheme as the previous table: a seed per slot, ten
        ' positive blocks in index order, then one negative correction block.
        array22 = New Integer(8) {17436, 13405, 22985, 18795, 21377, 57, 22356, 16299, 27998}

        array22(0) += 24847
        array22(1) += 15566
        array22(2) += 15752
        array22(3) += 5673
        array22(4) += 30666
        array22(5) += 23689
        array22(6) += 27867
        array22(7) += 11749
        array22(8) += 19379

        array22(0) += 27314
        array22(1) += 4843
        array22(2) += 32594
        array22(3) += 27869
        array22(4) += 9769
        array22(5) += 26091
        array22(6) += 20321
        array22(7) += 5568
        array22(8) += 912

        array22(0) += 23492
        array22(1) += 234
        array22(2) += 4132
        array22(3) += 3747
        array22(4) += 22037
        array22(5) += 8353
        array22(6) += 24897
        array22(7) += 30151
        array22(8) += 20344

        array22(0) += 27975
        array22(1) += 292
        array22(2) += 29669
        array22(3) += 28168
        array22(4) += 12317
        array22(5) += 8532
        array22(6) += 3192
        array22(7) += 7968
        array22(8) += 31134

        array22(0) += 18102
        array22(1) += 19941
        array22(2) += 8293
        array22(3) += 5741
        array22(4) += 15022
        array22(5) += 3596
        array22(6) += 6662
        array22(7) += 20621
        array22(8) += 6023

        array22(0) += 21788
        array22(1) += 11842
        array22(2) += 20688
        array22(3) += 29717
        array22(4) += 27307
        array22(5) += 8747
        array22(6) += 13458
        array22(7) += 29336
        array22(8) += 14598

        array22(0) += 938
        array22(1) += 11174
        array22(2) += 14052
        array22(3) += 31429
        array22(4) += 28868
        array22(5) += 12945
        array22(6) += 1983
        array22(7) += 26275
        array22(8) += 25627

        array22(0) += 15606
        array22(1) += 8075
        array22(2) += 19853
        array22(3) += 10936
        array22(4) += 25682
        array22(5) += 28709
        array22(6) += 24313
        array22(7) += 26375
        array22(8) += 28394

        array22(0) += 24076
        array22(1) += 1913
        array22(2) += 17699
        array22(3) += 17153
        array22(4) += 14022
        array22(5) += 7568
        array22(6) += 17492
        array22(7) += 6733
        array22(8) += 26239

        array22(0) += 20676
        array22(1) += 14807
        array22(2) += 2476
        array22(3) += 12532
        array22(4) += 3828
        array22(5) += 28893
        array22(6) += 12564
        array22(7) += 29071
        array22(8) += 21484

        ' Final per-slot correction for the nine-character table. Each term here pairs with the
        ' seed and addends of the same index only.
        array22(0) += -222170
        array22(1) += -101995
        array22(2) += -188078
        array22(3) += -191645
        array22(4) += -210812
        array22(5) += -157079
        array22(6) += -174989
        array22(7) += -210106
        array22(8) += -222091

        ' Fixed capacity of 9, matching array22. A longer array without changing these arguments
        ' would throw during Append.
        Dim charAppend22 As New StringBuilder(9, 9)
        For val3 = 0 To array22.Length - 1
            charAppend22.Append(ChrW(array22(val3)))
        Next
        ' ccum01 receives the nine-character result, in slot order.
        ccum01 = charAppend22.ToString

#End Region
        ' Declared between regions, but set only by the table that follows.
        Dim ccum02 As String = ""

#Region "序列码文件路径"
        Dim val8 As Integer
        Dim array33 As Integer()
        ' Eleven slots, again with ten positive blocks followed by a single negative correction
        ' block, one line per slot in each.
        array33 = New Integer(10) {17681, 336, 19310, 21304, 8538, 32418, 26414, 26130, 21183, 22494, 4473}
        array33(0) += 19055
        array33(1) += 27689
        array33(2) += 26456
        array33(3) += 16933
        array33(4) += 17504
        array33(5) += 24251
        array33(6) += 25015
        array33(7) += 778
        array33(8) += 32489
        array33(9) += 4021
        array33(10) += 9291

        array33(0) += 21769
        array33(1) += 27898
        array33(2) += 1432
        array33(3) += 15777
        array33(4) += 26190
        array33(5) += 13984
        array33(6) += 28811
        array33(7) += 25684
        array33(8) += 32209
        array33(9) += 1661
        array33(10) += 4605

        array33(0) += 20517
        array33(1) += 16419
        array33(2) += 19318
        array33(3) += 18316
        array33(4) += 10574
        array33(5) += 12647
        array33(6) += 17067
        array33(7) += 15653
        array33(8) += 532
        array33(9) += 6302
        array33(10) += 23980

        array33(0) += 2669
        array33(1) += 3740
        array33(2) += 10281
        array33(3) += 22762
        array33(4) += 16224
        array33(5) += 3839
        array33(6) += 3976
        array33(7) += 5739
        array33(8) += 9272
        array33(9) += 8096
        array33(10) += 23144

        array33(0) += 4290
        array33(1) += 12433
        array33(2) += 25534
        array33(3) += 16605
        array33(4) += 31295
        array33(5) += 32202
        array33(6) += 15941
        array33(7) += 19692
        array33(8) += 23651
        array33(9) += 14510
        array33(10) += 3306

        array33(0) += 31052
        array33(1) += 19350
        array33(2) += 22100
        array33(3) += 6518
        array33(4) += 11629
        array33(5) += 796
        array33(6) += 4163
        array33(7) += 13666
        array33(8) += 15034
        array33(9) += 32070
        array33(10) += 27610

        array33(0) += 13221
        array33(1) += 16156
        array33(2) += 23525
        array33(3) += 20720
        array33(4) += 13514
        array33(5) += 4287
        array33(6) += 13572
        array33(7) += 29623
        array33(8) += 31045
        array33(9) += 5912
        array33(10) += 6103

        array33(0) += 5606
        array33(1) += 11783
        array33(2) += 13607
        array33(3) += 24046
        array33(4) += 25367
        array33(5) += 26448
        array33(6) += 10489
        array33(7) += 7342
        array33(8) += 27757
        array33(9) += 15813
        array33(10) += 1138

        array33(0) += 19202
        array33(1) += 1915
        array33(2) += 16834
        array33(3) += 9033
        array33(4) += 28494
        array33(5) += 5217
        array33(6) += 14577
        array33(7) += 16980
        array33(8) += 27045
        array33(9) += 28472
        array33(10) += 23068

        array33(0) += 7174
        array33(1) += 11835
        array33(2) += 4273
        array33(3) += 31551
        array33(4) += 11830
        array33(5) += 1053
        array33(6) += 8696
        array33(7) += 26082
        array33(8) += 3361
        array33(9) += 7199
        array33(10) += 2015

        ' Final correction for the eleven-character table. As with the other tables, the seed, the
        ' addends and this term must be edited together for any slot.
        array33(0) += -162156
        array33(1) += -149457
        array33(2) += -182555
        array33(3) += -203450
        array33(4) += -201092
        array33(5) += -157038
        array33(6) += -168620
        array33(7) += -187270
        array33(8) += -223471
        array33(9) += -146510
        array33(10) += -128692

        ' Fixed capacity of 11, matching array33.
        Dim charAppend33 As New StringBuilder(11, 11)
        For val8 = 0 To array33.Length - 1
            charAppend33.Append(ChrW(array33(val8)))
        Next
        ccum02 = charAppend33.ToString

#End Region

        ' This check runs only after all four strings are built. With an empty box, any key, Enter
        ' included, just returns focus to the box: no setting is written and neither pass method
        ' is called.
        If TextBox1.Text = "" Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' Keys.Enter and Keys.Return are the same enumeration value, so either test alone would
        ' match. Any other key falls through to the empty Else and does nothing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' potr = 1 selects a one-time path. The typed text is stored in ur, ursave is called,
            ' and the program restarts. Neither EncryptPass01 nor checkPass01 runs on this press,
            ' because End stops the process before the FS comparison is reached.
            If My.Settings.potr = 1 Then
                ' ur is written before ursave is called, so that method sees the new text if it
                ' reads the setting.
                My.Settings.ur = TextBox1.Text
                ursave()
                ' potr is cleared before Save, so the persisted settings no longer select this
                ' path. After the restart, the next Enter with non-empty text goes to the FS
                ' comparison below instead.
                My.Settings.potr = 0
                My.Settings.Save()

                ' Shell starts this program again without waiting for it. If it cannot be started,
                ' Shell throws before End is reached, so this instance keeps running.
                Shell(Application.ExecutablePath, AppWinStyle.MinimizedFocus)
                End
            End If
            ' An FS value equal to the marker built at the start selects EncryptPass01, and any
            ' other FS value selects checkPass01. Both receive the stored ur setting and the text
            ' just typed.
            If My.Settings.FS = firstStartMark Then
                ' currentPass is a form field, not a local, so the typed text stays available to
                ' other members of Form3 after this handler returns.
                currentPass = TextBox1.Text
                EncryptPass01(My.Settings.ur, currentPass)

            Else
                ' Assigned in both branches before the call, so currentPass always holds the
                ' latest typed text, whichever pass method runs.
                currentPass = TextBox1.Text
                checkPass01(My.Settings.ur, currentPass)
            End If

        Else
        End If

    End Sub
#End Region
End Class
