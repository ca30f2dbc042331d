Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a 27-character notice from integer codes, then shows Form5 with that text as its
    ''' window title.
    ''' </summary>
    Private Sub noLic()
        ' Both the capacity and the maximum capacity are 27, one for each array slot. Appending a
        ' 28th character throws ArgumentOutOfRangeException, so this limit and the array size must
        ' change together.
        Dim sb As New Text.StringBuilder(27, 27)

        Dim ws As [String] = ""
        'noLic
        Dim A As [Int32]() = New Int32(26) {}
        ' In Visual Basic, New Int32(26) gives the upper bound, not the length. The array
        ' therefore has 27 elements, indexed 0 to 26.
        A(0) = 28499
        A(1) = 25777
        A(2) = 23545
        A(3) = 20012
        A(4) = 5347
        A(5) = 14460
        A(6) = 14179
        A(7) = 19145
        A(8) = 14518
        A(9) = 11590
        A(10) = 12419
        A(11) = 28722
        A(12) = 20572
        A(13) = 8167
        A(14) = 14364
        A(15) = 5678
        A(16) = 5717
        A(17) = 23417
        A(18) = 15670
        A(19) = 16051
        A(20) = 22412
        A(21) = 16580
        A(22) = 1732
        A(23) = 6396
        A(24) = 14881
        A(25) = 506
        A(26) = 20611
        ' dsf refers to the same array object as A, not a copy. Every += below changes A, and the
        ' loop at the end reads A.
        Dim dsf As [Int32]() = A
        ' Each slot's final code is its starting value plus every increment applied to it,
        ' including the negative one at the end. Rounds may be reordered, but removing or changing
        ' any addend changes that character. Integer arithmetic is overflow-checked by default in
        ' Visual Basic, so any running sum outside the Int32 range throws OverflowException.
        dsf(0) += 15066
        dsf(1) += 24939
        dsf(2) += 18085
        dsf(3) += 12069
        dsf(4) += 1103
        dsf(5) += 4926
        dsf(6) += 19421
        dsf(7) += 32687
        dsf(8) += 24921
        dsf(9) += 17001
        dsf(10) += 21694
        dsf(11) += 26144
        dsf(12) += 24076
        dsf(13) += 8835
        dsf(14) += 32537
        dsf(15) += 8019
        dsf(16) += 16611
        dsf(17) += 10472
        dsf(18) += 20586
        dsf(19) += 10790
        dsf(20) += 8024
        dsf(21) += 7934
        dsf(22) += 3850
        dsf(23) += 3036
        dsf(24) += 8370
        dsf(25) += 10685
        dsf(26) += 15270
        dsf(0) += 13248
        dsf(1) += 25375
        dsf(2) += 27246
        dsf(3) += 16112
        dsf(4) += 16907
        dsf(5) += 14082
        dsf(6) += 7346
        dsf(7) += 8084
        dsf(8) += 13832
        dsf(9) += 9358
        dsf(10) += 21959
        dsf(11) += 21614
        dsf(12) += 18294
        dsf(13) += 28564
        dsf(14) += 18695
        dsf(15) += 1786
        dsf(16) += 28462
        dsf(17) += 3481
        dsf(18) += 13745
        dsf(19) += 23052
        dsf(20) += 25350
        dsf(21) += 16940
        dsf(22) += 25068
        dsf(23) += 2241
        dsf(24) += 2292
        dsf(25) += 21879
        dsf(26) += 18185
        dsf(0) += 29109
        dsf(1) += 9591
        dsf(2) += 6419
        dsf(3) += 21257
        dsf(4) += 25206
        dsf(5) += 18738
        dsf(6) += 12065
        dsf(7) += 25439
        dsf(8) += 14137
        dsf(9) += 16858
        dsf(10) += 18326
        dsf(11) += 23799
        dsf(12) += 8908
        dsf(13) += 4691
        dsf(14) += 18390
        dsf(15) += 1398
        dsf(16) += 13004
        dsf(17) += 13846
        dsf(18) += 4229
        dsf(19) += 452
        dsf(20) += 25624
        dsf(21) += 13270
        dsf(22) += 21913
        dsf(23) += 7624
        dsf(24) += 23429
        dsf(25) += 17251
        dsf(26) += 15540
        dsf(0) += 16754
        dsf(1) += 5844
        dsf(2) += 2766
        dsf(3) += 13746
        dsf(4) += 14079
        dsf(5) += 10721
        dsf(6) += 14030
        dsf(7) += 16765
        dsf(8) += 9848
        dsf(9) += 23580
        dsf(10) += 29282
        dsf(11) += 6953
        dsf(12) += 27260
        dsf(13) += 14909
        dsf(14) += 440
        dsf(15) += 30525
        dsf(16) += 8768
        dsf(17) += 28724
        dsf(18) += 1102
        dsf(19) += 19790
        dsf(20) += 9428
        dsf(21) += 32607
        dsf(22) += 8791
        dsf(23) += 24531
        dsf(24) += 14760
        dsf(25) += 9472
        dsf(26) += 10592
        dsf(0) += 30260
        dsf(1) += 14926
        dsf(2) += 1262
        dsf(3) += 23603
        dsf(4) += 32036
        dsf(5) += 385
        dsf(6) += 27787
        dsf(7) += 31228
        dsf(8) += 305
        dsf(9) += 19303
        dsf(10) += 16885
        dsf(11) += 16554
        dsf(12) += 14233
        dsf(13) += 27411
        dsf(14) += 29569
        dsf(15) += 28312
        dsf(16) += 2400
        dsf(17) += 31054
        dsf(18) += 31589
        dsf(19) += 1901
        dsf(20) += 21663
        dsf(21) += 24727
        dsf(22) += 19380
        dsf(23) += 24641
        dsf(24) += 22559
        dsf(25) += 27240
        dsf(26) += 13968
        dsf(0) += 14081
        dsf(1) += 32038
        dsf(2) += 12731
        dsf(3) += 9883
        dsf(4) += 22804
        dsf(5) += 29585
        dsf(6) += 7885
        dsf(7) += 15278
        dsf(8) += 7486
        dsf(9) += 21539
        dsf(10) += 20514
        dsf(11) += 8142
        dsf(12) += 13509
        dsf(13) += 15645
        dsf(14) += 5321
        dsf(15) += 10331
        dsf(16) += 6099
        dsf(17) += 7439
        dsf(18) += 23521
        dsf(19) += 6027
        dsf(20) += 4380
        dsf(21) += 8173
        dsf(22) += 15708
        dsf(23) += 4631
        dsf(24) += 11456
        dsf(25) += 29285
        dsf(26) += 3
        dsf(0) += 7476
        dsf(1) += 3699
        dsf(2) += 20336
        dsf(3) += 16570
        dsf(4) += 14533
        dsf(5) += 29403
        dsf(6) += 3112
        dsf(7) += 7942
        dsf(8) += 27087
        dsf(9) += 24633
        dsf(10) += 5593
        dsf(11) += 4812
        dsf(12) += 18733
        dsf(13) += 19020
        dsf(14) += 5722
        dsf(15) += 20316
        dsf(16) += 27269
        dsf(17) += 11635
        dsf(18) += 12958
        dsf(19) += 22445
        dsf(20) += 12154
        dsf(21) += 25873
        dsf(22) += 6022
        dsf(23) += 10218
        dsf(24) += 23331
        dsf(25) += 16693
        dsf(26) += 18681
        dsf(0) += 6190
        dsf(1) += 31164
        dsf(2) += 8059
        dsf(3) += 26423
        dsf(4) += 23693
        dsf(5) += 28828
        dsf(6) += 2861
        dsf(7) += 24170
        dsf(8) += 18003
        dsf(9) += 19047
        dsf(10) += 10414
        dsf(11) += 13439
        dsf(12) += 10896
        dsf(13) += 4997
        dsf(14) += 28697
        dsf(15) += 26931
        dsf(16) += 4564
        dsf(17) += 23251
        dsf(18) += 31525
        dsf(19) += 7281
        dsf(20) += 5431
        dsf(21) += 10904
        dsf(22) += 27212
        dsf(23) += 28379
        dsf(24) += 3228
        dsf(25) += 3514
        dsf(26) += 9516
        dsf(0) += 20647
        dsf(1) += 29239
        dsf(2) += 30002
        dsf(3) += 31277
        dsf(4) += 12972
        dsf(5) += 8013
        dsf(6) += 4541
        dsf(7) += 24932
        dsf(8) += 19900
        dsf(9) += 17979
        dsf(10) += 30164
        dsf(11) += 26295
        dsf(12) += 29749
        dsf(13) += 19898
        dsf(14) += 5087
        dsf(15) += 32578
        dsf(16) += 8659
        dsf(17) += 29025
        dsf(18) += 27814
        dsf(19) += 19962
        dsf(20) += 15816
        dsf(21) += 19308
        dsf(22) += 520
        dsf(23) += 7056
        dsf(24) += 17167
        dsf(25) += 11195
        dsf(26) += 25071
        dsf(0) += 1433
        dsf(1) += 17149
        dsf(2) += 24606
        dsf(3) += 23939
        dsf(4) += 10475
        dsf(5) += 30233
        dsf(6) += 20943
        dsf(7) += 16542
        dsf(8) += 19274
        dsf(9) += 20269
        dsf(10) += 7232
        dsf(11) += 7552
        dsf(12) += 18500
        dsf(13) += 17565
        dsf(14) += 279
        dsf(15) += 197
        dsf(16) += 17753
        dsf(17) += 17400
        dsf(18) += 23927
        dsf(19) += 8596
        dsf(20) += 29023
        dsf(21) += 973
        dsf(22) += 1154
        dsf(23) += 25112
        dsf(24) += 21285
        dsf(25) += 10176
        dsf(26) += 8988
        ' This last round brings each slot down to its final code. Each result must lie between 0
        ' and 65535, or ChrW throws ArgumentException.
        dsf(0) += -182681
        dsf(1) += -219640
        dsf(2) += -174954
        dsf(3) += -214786
        dsf(4) += -179040
        dsf(5) += -189258
        dsf(6) += -134069
        dsf(7) += -222098
        dsf(8) += -169279
        dsf(9) += -201041
        dsf(10) += -194371
        dsf(11) += -183994
        dsf(12) += -204613
        dsf(13) += -169587
        dsf(14) += -159000
        dsf(15) += -166039
        dsf(16) += -139190
        dsf(17) += -199640
        dsf(18) += -206565
        dsf(19) += -136315
        dsf(20) += -179193
        dsf(21) += -177175
        dsf(22) += -131239
        dsf(23) += -143762
        dsf(24) += -162644
        dsf(25) += -157799
        dsf(26) += -156316

        ' Reading A or dsf gives the same values here because both name one array.
        For i As Integer = 0 To A.Length - 1
            sb.Append(ChrW(A(i)))
        Next


        ws = sb.ToString()
        ' Form5 is used through its Visual Basic default instance. No new form is created for this
        ' call.
        Form5.Show()
        ' This replaces Form5's title with the assembled text. The title is set after Show, so
        ' Form5's own load code cannot overwrite it.
        Form5.Text = ws
    End Sub
End Class
