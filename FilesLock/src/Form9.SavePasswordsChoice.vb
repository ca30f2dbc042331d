' Stores the state of a check box as a 0 or 1 setting and, when the box is cleared on a visible
' form, shows a two-line tooltip beside it. The single event handler first builds two 29-character
' strings, each from its own integer array that is adjusted by rounds of additions and then turned
' into characters with ChrW. After that it writes the choice to My.Settings.psck and saves the
' settings at once, so the value is persisted before any tooltip appears. The form's CheckBox1 and
' ToolTip1 controls are the only state the handler reads besides its own local arrays.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change of CheckBox1.Checked. WinForms raises this event whether the user
    ''' clicks the box or code assigns Checked, so the handler may run while the form is still
    ''' hidden. The Visible test further down keeps the tooltip from appearing in that case, while
    ''' the setting is still written either way.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Holds the first line of the tooltip text. The empty start value is replaced after the
        ' loop below, and the string is only read in the unchecked branch.
        Dim ChineseText As String = ""
        ' New Integer(28) gives 29 elements, indices 0 through 28, because VB array bounds name
        ' the upper index rather than the length. That count matters: the StringBuilder below is
        ' capped at exactly 29 characters, one per element.
        Dim ChineseCharCodes() As Integer = New Integer(28) {8597, 13477, 31610, 14048, 25898, 18501, 26299, 16121, 14996, 7471, 3523, 26826, 12193, 30923, 5101, 12184, 25234, 4130, 27303, 19814, 14961, 12008, 27755, 14871, 31141, 20410, 9202, 9684, 24259}
        ' First of ten rounds of positive additions, one addition per element in index order. Each
        ' element's final value is its literal plus the sum of every offset applied to that index.
        ' Changing, removing or adding any single offset changes the character produced for that
        ' index.
        ChineseCharCodes(0) += 2468
        ChineseCharCodes(1) += 5028
        ChineseCharCodes(2) += 29357
        ChineseCharCodes(3) += 18343
        ChineseCharCodes(4) += 30438
        ChineseCharCodes(5) += 4434
        ChineseCharCodes(6) += 29059
        ChineseCharCodes(7) += 2756
        ChineseCharCodes(8) += 30968
        ChineseCharCodes(9) += 2599
        ChineseCharCodes(10) += 26149
        ChineseCharCodes(11) += 31416
        ChineseCharCodes(12) += 32203
        ChineseCharCodes(13) += 17116
        ChineseCharCodes(14) += 5817
        ChineseCharCodes(15) += 18467
        ChineseCharCodes(16) += 10834
        ChineseCharCodes(17) += 26668
        ChineseCharCodes(18) += 27230
        ChineseCharCodes(19) += 13754
        ChineseCharCodes(20) += 3649
        ChineseCharCodes(21) += 904
        ChineseCharCodes(22) += 23311
        ChineseCharCodes(23) += 21143
        ChineseCharCodes(24) += 17685
        ChineseCharCodes(25) += 10251
        ChineseCharCodes(26) += 16074
        ChineseCharCodes(27) += 11987
        ChineseCharCodes(28) += 10324
        ' Second round. Every positive offset in these rounds is at most 32767, and each element
        ' gets ten of them on top of a literal below 32768. The running total therefore stays
        ' under about 360,000, far inside the Integer range, so VB's default overflow checking
        ' never throws here. Because of that, the order of the rounds does not affect the result.
        ChineseCharCodes(0) += 27568
        ChineseCharCodes(1) += 11250
        ChineseCharCodes(2) += 15959
        ChineseCharCodes(3) += 30486
        ChineseCharCodes(4) += 195
        ChineseCharCodes(5) += 31987
        ChineseCharCodes(6) += 24047
        ChineseCharCodes(7) += 5828
        ChineseCharCodes(8) += 917
        ChineseCharCodes(9) += 14116
        ChineseCharCodes(10) += 11937
        ChineseCharCodes(11) += 20768
        ChineseCharCodes(12) += 20596
        ChineseCharCodes(13) += 22769
        ChineseCharCodes(14) += 15164
        ChineseCharCodes(15) += 13189
        ChineseCharCodes(16) += 30170
        ChineseCharCodes(17) += 21305
        ChineseCharCodes(18) += 7219
        ChineseCharCodes(19) += 29552
        ChineseCharCodes(20) += 5861
        ChineseCharCodes(21) += 12789
        ChineseCharCodes(22) += 3500
        ChineseCharCodes(23) += 31808
        ChineseCharCodes(24) += 20999
        ChineseCharCodes(25) += 14363
        ChineseCharCodes(26) += 11221
        ChineseCharCodes(27) += 2618
        ChineseCharCodes(28) += 32767
        ' Third round. It follows the same one-offset-per-index pattern, with index 0 first and
        ' index 28 last.
        ChineseCharCodes(0) += 29378
        ChineseCharCodes(1) += 18807
        ChineseCharCodes(2) += 30416
        ChineseCharCodes(3) += 24328
        ChineseCharCodes(4) += 1926
        ChineseCharCodes(5) += 5325
        ChineseCharCodes(6) += 6691
        ChineseCharCodes(7) += 32336
        ChineseCharCodes(8) += 16942
        ChineseCharCodes(9) += 32406
        ChineseCharCodes(10) += 26054
        ChineseCharCodes(11) += 32171
        ChineseCharCodes(12) += 9612
        ChineseCharCodes(13) += 5993
        ChineseCharCodes(14) += 7365
        ChineseCharCodes(15) += 30089
        ChineseCharCodes(16) += 933
        ChineseCharCodes(17) += 22345
        ChineseCharCodes(18) += 19686
        ChineseCharCodes(19) += 6950
        ChineseCharCodes(20) += 24850
        ChineseCharCodes(21) += 889
        ChineseCharCodes(22) += 27950
        ChineseCharCodes(23) += 29952
        ChineseCharCodes(24) += 10150
        ChineseCharCodes(25) += 9873
        ChineseCharCodes(26) += 17831
        ChineseCharCodes(27) += 13198
        ChineseCharCodes(28) += 27729
        ChineseCharCodes(0) += 20178
        ChineseCharCodes(1) += 1121
        ChineseCharCodes(2) += 559
        ChineseCharCodes(3) += 19524
        ChineseCharCodes(4) += 1719
        ChineseCharCodes(5) += 9143
        ChineseCharCodes(6) += 25697
        ChineseCharCodes(7) += 9558
        ChineseCharCodes(8) += 15308
        ChineseCharCodes(9) += 1491
        ChineseCharCodes(10) += 29491
        ChineseCharCodes(11) += 11687
        ChineseCharCodes(12) += 1987
        ChineseCharCodes(13) += 26997
        ChineseCharCodes(14) += 3837
        ChineseCharCodes(15) += 11907
        ChineseCharCodes(16) += 4037
        ChineseCharCodes(17) += 7151
        ChineseCharCodes(18) += 22862
        ChineseCharCodes(19) += 26249
        ChineseCharCodes(20) += 28166
        ChineseCharCodes(21) += 3189
        ChineseCharCodes(22) += 2854
        ChineseCharCodes(23) += 22284
        ChineseCharCodes(24) += 22940
        ChineseCharCodes(25) += 9363
        ChineseCharCodes(26) += 31589
        ChineseCharCodes(27) += 185
        ChineseCharCodes(28) += 145
        ChineseCharCodes(0) += 2559
        ChineseCharCodes(1) += 27012
        ChineseCharCodes(2) += 21370
        ChineseCharCodes(3) += 18487
        ChineseCharCodes(4) += 11665
        ChineseCharCodes(5) += 24707
        ChineseCharCodes(6) += 21915
        ChineseCharCodes(7) += 26555
        ChineseCharCodes(8) += 19344
        ChineseCharCodes(9) += 17954
        ChineseCharCodes(10) += 17964
        ChineseCharCodes(11) += 4349
        ChineseCharCodes(12) += 16687
        ChineseCharCodes(13) += 27220
        ChineseCharCodes(14) += 16038
        ChineseCharCodes(15) += 7071
        ChineseCharCodes(16) += 23383
        ChineseCharCodes(17) += 10993
        ChineseCharCodes(18) += 6097
        ChineseCharCodes(19) += 26205
        ChineseCharCodes(20) += 679
        ChineseCharCodes(21) += 32683
        ChineseCharCodes(22) += 5604
        ChineseCharCodes(23) += 25244
        ChineseCharCodes(24) += 26810
        ChineseCharCodes(25) += 579
        ChineseCharCodes(26) += 8174
        ChineseCharCodes(27) += 32325
        ChineseCharCodes(28) += 6824
        ' Sixth round. Only the total per index matters; the split of that total across rounds has
        ' no effect on the output.
        ChineseCharCodes(0) += 18173
        ChineseCharCodes(1) += 1654
        ChineseCharCodes(2) += 24531
        ChineseCharCodes(3) += 7375
        ChineseCharCodes(4) += 6481
        ChineseCharCodes(5) += 7518
        ChineseCharCodes(6) += 10411
        ChineseCharCodes(7) += 29651
        ChineseCharCodes(8) += 28899
        ChineseCharCodes(9) += 11534
        ChineseCharCodes(10) += 12716
        ChineseCharCodes(11) += 16099
        ChineseCharCodes(12) += 12981
        ChineseCharCodes(13) += 32462
        ChineseCharCodes(14) += 30216
        ChineseCharCodes(15) += 18238
        ChineseCharCodes(16) += 4763
        ChineseCharCodes(17) += 2162
        ChineseCharCodes(18) += 8274
        ChineseCharCodes(19) += 10486
        ChineseCharCodes(20) += 10480
        ChineseCharCodes(21) += 31549
        ChineseCharCodes(22) += 28120
        ChineseCharCodes(23) += 30964
        ChineseCharCodes(24) += 4232
        ChineseCharCodes(25) += 14848
        ChineseCharCodes(26) += 23602
        ChineseCharCodes(27) += 3133
        ChineseCharCodes(28) += 8421
        ChineseCharCodes(0) += 31362
        ChineseCharCodes(1) += 21787
        ChineseCharCodes(2) += 17524
        ChineseCharCodes(3) += 6318
        ChineseCharCodes(4) += 5668
        ChineseCharCodes(5) += 19584
        ChineseCharCodes(6) += 1439
        ChineseCharCodes(7) += 19548
        ChineseCharCodes(8) += 19909
        ChineseCharCodes(9) += 1239
        ChineseCharCodes(10) += 14638
        ChineseCharCodes(11) += 11575
        ChineseCharCodes(12) += 1252
        ChineseCharCodes(13) += 28082
        ChineseCharCodes(14) += 569
        ChineseCharCodes(15) += 15489
        ChineseCharCodes(16) += 14340
        ChineseCharCodes(17) += 20628
        ChineseCharCodes(18) += 1801
        ChineseCharCodes(19) += 16113
        ChineseCharCodes(20) += 12885
        ChineseCharCodes(21) += 16387
        ChineseCharCodes(22) += 29658
        ChineseCharCodes(23) += 17507
        ChineseCharCodes(24) += 18064
        ChineseCharCodes(25) += 31966
        ChineseCharCodes(26) += 6879
        ChineseCharCodes(27) += 22477
        ChineseCharCodes(28) += 3875
        ChineseCharCodes(0) += 17905
        ChineseCharCodes(1) += 21895
        ChineseCharCodes(2) += 27509
        ChineseCharCodes(3) += 31118
        ChineseCharCodes(4) += 17863
        ChineseCharCodes(5) += 2815
        ChineseCharCodes(6) += 21857
        ChineseCharCodes(7) += 8461
        ChineseCharCodes(8) += 4799
        ChineseCharCodes(9) += 32760
        ChineseCharCodes(10) += 28687
        ChineseCharCodes(11) += 15479
        ChineseCharCodes(12) += 30050
        ChineseCharCodes(13) += 21418
        ChineseCharCodes(14) += 13159
        ChineseCharCodes(15) += 9062
        ChineseCharCodes(16) += 26868
        ChineseCharCodes(17) += 19992
        ChineseCharCodes(18) += 23022
        ChineseCharCodes(19) += 11928
        ChineseCharCodes(20) += 2633
        ChineseCharCodes(21) += 25494
        ChineseCharCodes(22) += 26172
        ChineseCharCodes(23) += 30613
        ChineseCharCodes(24) += 26843
        ChineseCharCodes(25) += 4489
        ChineseCharCodes(26) += 7344
        ChineseCharCodes(27) += 15250
        ChineseCharCodes(28) += 28185
        ChineseCharCodes(0) += 30831
        ChineseCharCodes(1) += 17762
        ChineseCharCodes(2) += 26006
        ChineseCharCodes(3) += 20225
        ChineseCharCodes(4) += 22303
        ChineseCharCodes(5) += 19033
        ChineseCharCodes(6) += 987
        ChineseCharCodes(7) += 15344
        ChineseCharCodes(8) += 19281
        ChineseCharCodes(9) += 1535
        ChineseCharCodes(10) += 11383
        ChineseCharCodes(11) += 17081
        ChineseCharCodes(12) += 31584
        ChineseCharCodes(13) += 21969
        ChineseCharCodes(14) += 5435
        ChineseCharCodes(15) += 5877
        ChineseCharCodes(16) += 3407
        ChineseCharCodes(17) += 17755
        ChineseCharCodes(18) += 25308
        ChineseCharCodes(19) += 13467
        ChineseCharCodes(20) += 3851
        ChineseCharCodes(21) += 25956
        ChineseCharCodes(22) += 29520
        ChineseCharCodes(23) += 4305
        ChineseCharCodes(24) += 13295
        ChineseCharCodes(25) += 9062
        ChineseCharCodes(26) += 10107
        ChineseCharCodes(27) += 19713
        ChineseCharCodes(28) += 2957
        ' Tenth and last positive round. It ends the build-up before the single negative round
        ' that follows.
        ChineseCharCodes(0) += 13633
        ChineseCharCodes(1) += 28683
        ChineseCharCodes(2) += 8238
        ChineseCharCodes(3) += 5548
        ChineseCharCodes(4) += 27951
        ChineseCharCodes(5) += 8609
        ChineseCharCodes(6) += 27273
        ChineseCharCodes(7) += 22413
        ChineseCharCodes(8) += 2555
        ChineseCharCodes(9) += 21553
        ChineseCharCodes(10) += 10047
        ChineseCharCodes(11) += 22131
        ChineseCharCodes(12) += 22382
        ChineseCharCodes(13) += 20907
        ChineseCharCodes(14) += 12438
        ChineseCharCodes(15) += 7009
        ChineseCharCodes(16) += 13067
        ChineseCharCodes(17) += 22491
        ChineseCharCodes(18) += 2616
        ChineseCharCodes(19) += 9254
        ChineseCharCodes(20) += 18684
        ChineseCharCodes(21) += 12686
        ChineseCharCodes(22) += 9678
        ChineseCharCodes(23) += 26007
        ChineseCharCodes(24) += 7499
        ChineseCharCodes(25) += 27382
        ChineseCharCodes(26) += 21969
        ChineseCharCodes(27) += 17180
        ChineseCharCodes(28) += 13653
        ' Final round of large negative offsets, which brings each running total down to the code
        ' passed to ChrW. ChrW accepts only -32768 through 65535; a total outside that range
        ' raises ArgumentException in the loop below, and the handler would stop before saving the
        ' setting. Any edit to an earlier offset must be balanced here to keep the total in range.
        ChineseCharCodes(0) += -202568
        ChineseCharCodes(1) += -168365
        ChineseCharCodes(2) += -233047
        ChineseCharCodes(3) += -195700
        ChineseCharCodes(4) += -152006
        ChineseCharCodes(5) += -151548
        ChineseCharCodes(6) += -195574
        ChineseCharCodes(7) += -188455
        ChineseCharCodes(8) += -173817
        ChineseCharCodes(9) += -144626
        ChineseCharCodes(10) += -192473
        ChineseCharCodes(11) += -209478
        ChineseCharCodes(12) += -191426
        ChineseCharCodes(13) += -255824
        ChineseCharCodes(14) += -115024
        ChineseCharCodes(15) += -148485
        ChineseCharCodes(16) += -156918
        ChineseCharCodes(17) += -175519
        ChineseCharCodes(18) += -171318
        ChineseCharCodes(19) += -183740
        ChineseCharCodes(20) += -126587
        ChineseCharCodes(21) += -174437
        ChineseCharCodes(22) += -214007
        ChineseCharCodes(23) += -254583
        ChineseCharCodes(24) += -199539
        ChineseCharCodes(25) += -152475
        ChineseCharCodes(26) += -163878
        ChineseCharCodes(27) += -147650
        ChineseCharCodes(28) += -159024
        ' Initial capacity and maximum capacity are both 29, the exact array length. If an element
        ' were added to the array without raising the maximum, the 30th Append would throw
        ' ArgumentOutOfRangeException.
        Dim ChineseBuilder As New System.Text.StringBuilder(29, 29)
        ' Walks indices 0 through Length - 1, so characters appear in the string in the same order
        ' as the array elements.
        For Index As Integer = 0 To ChineseCharCodes.Length - 1
            ' ChrW maps each integer to exactly one Char. Negative inputs in the allowed range are
            ' mapped by adding 65536, so -1 becomes code 65535. The builder therefore grows by one
            ' character per element.
            ChineseBuilder.Append(ChrW(ChineseCharCodes(Index)))
        Next
        ' Turns the builder into the 29-character first line of the tooltip.
        ChineseText = ChineseBuilder.ToString()

        ' Holds the second tooltip line. It is built the same way as the first, but from its own
        ' array and offsets.
        Dim SecondText As String = ""
        ' Also 29 elements, matching the second builder's fixed capacity of 29. The two arrays are
        ' independent, so editing one never changes the other string.
        Dim SecondCharCodes() As Integer = New Integer(28) {8744, 5635, 16298, 15554, 31302, 31364, 2519, 15465, 4354, 25720, 29635, 28808, 25402, 21844, 20708, 5966, 19628, 14066, 11382, 29848, 4371, 20523, 15295, 2848, 146, 26535, 17814, 30193, 15190}
        ' First of ten positive rounds for the second array. The same rules apply as for the first
        ' array: one offset per index per round, and no round can overflow Integer.
        SecondCharCodes(0) += 2292
        SecondCharCodes(1) += 8998
        SecondCharCodes(2) += 30239
        SecondCharCodes(3) += 22648
        SecondCharCodes(4) += 8150
        SecondCharCodes(5) += 15856
        SecondCharCodes(6) += 2228
        SecondCharCodes(7) += 29728
        SecondCharCodes(8) += 24030
        SecondCharCodes(9) += 12047
        SecondCharCodes(10) += 6381
        SecondCharCodes(11) += 26864
        SecondCharCodes(12) += 7742
        SecondCharCodes(13) += 25536
        SecondCharCodes(14) += 8871
        SecondCharCodes(15) += 14496
        SecondCharCodes(16) += 15324
        SecondCharCodes(17) += 27425
        SecondCharCodes(18) += 22804
        SecondCharCodes(19) += 26597
        SecondCharCodes(20) += 3493
        SecondCharCodes(21) += 20793
        SecondCharCodes(22) += 9650
        SecondCharCodes(23) += 20888
        SecondCharCodes(24) += 32036
        SecondCharCodes(25) += 11065
        SecondCharCodes(26) += 4990
        SecondCharCodes(27) += 13588
        SecondCharCodes(28) += 27475
        ' Second round for the second array. Each offset here is below 32768, so the argument that
        ' totals stay within Integer still holds.
        SecondCharCodes(0) += 14593
        SecondCharCodes(1) += 31333
        SecondCharCodes(2) += 992
        SecondCharCodes(3) += 22449
        SecondCharCodes(4) += 16358
        SecondCharCodes(5) += 32507
        SecondCharCodes(6) += 12942
        SecondCharCodes(7) += 32148
        SecondCharCodes(8) += 691
        SecondCharCodes(9) += 14959
        SecondCharCodes(10) += 4322
        SecondCharCodes(11) += 23489
        SecondCharCodes(12) += 31469
        SecondCharCodes(13) += 7871
        SecondCharCodes(14) += 27959
        SecondCharCodes(15) += 23098
        SecondCharCodes(16) += 14172
        SecondCharCodes(17) += 27432
        SecondCharCodes(18) += 1823
        SecondCharCodes(19) += 599
        SecondCharCodes(20) += 966
        SecondCharCodes(21) += 17633
        SecondCharCodes(22) += 5450
        SecondCharCodes(23) += 32024
        SecondCharCodes(24) += 15870
        SecondCharCodes(25) += 18440
        SecondCharCodes(26) += 25257
        SecondCharCodes(27) += 19386
        SecondCharCodes(28) += 31774
        SecondCharCodes(0) += 9437
        SecondCharCodes(1) += 18130
        SecondCharCodes(2) += 28296
        SecondCharCodes(3) += 26640
        SecondCharCodes(4) += 7470
        SecondCharCodes(5) += 32167
        SecondCharCodes(6) += 28148
        SecondCharCodes(7) += 29779
        SecondCharCodes(8) += 30226
        SecondCharCodes(9) += 8754
        SecondCharCodes(10) += 31206
        SecondCharCodes(11) += 19963
        SecondCharCodes(12) += 12762
        SecondCharCodes(13) += 20692
        SecondCharCodes(14) += 4948
        SecondCharCodes(15) += 12282
        SecondCharCodes(16) += 9797
        SecondCharCodes(17) += 13471
        SecondCharCodes(18) += 29715
        SecondCharCodes(19) += 31647
        SecondCharCodes(20) += 17139
        SecondCharCodes(21) += 1024
        SecondCharCodes(22) += 10477
        SecondCharCodes(23) += 14940
        SecondCharCodes(24) += 7196
        SecondCharCodes(25) += 12449
        SecondCharCodes(26) += 4595
        SecondCharCodes(27) += 27852
        SecondCharCodes(28) += 3458
        SecondCharCodes(0) += 20109
        SecondCharCodes(1) += 15636
        SecondCharCodes(2) += 19188
        SecondCharCodes(3) += 2468
        SecondCharCodes(4) += 30358
        SecondCharCodes(5) += 20207
        SecondCharCodes(6) += 22986
        SecondCharCodes(7) += 26933
        SecondCharCodes(8) += 10228
        SecondCharCodes(9) += 28134
        SecondCharCodes(10) += 31219
        SecondCharCodes(11) += 20172
        SecondCharCodes(12) += 27950
        SecondCharCodes(13) += 25460
        SecondCharCodes(14) += 21457
        SecondCharCodes(15) += 29405
        SecondCharCodes(16) += 18494
        SecondCharCodes(17) += 26560
        SecondCharCodes(18) += 17597
        SecondCharCodes(19) += 27624
        SecondCharCodes(20) += 10736
        SecondCharCodes(21) += 19314
        SecondCharCodes(22) += 12689
        SecondCharCodes(23) += 18160
        SecondCharCodes(24) += 30859
        SecondCharCodes(25) += 29637
        SecondCharCodes(26) += 25194
        SecondCharCodes(27) += 1071
        SecondCharCodes(28) += 27059
        ' Fifth round for the second array. Reordering whole rounds leaves every final total
        ' unchanged.
        SecondCharCodes(0) += 23773
        SecondCharCodes(1) += 19372
        SecondCharCodes(2) += 19464
        SecondCharCodes(3) += 13198
        SecondCharCodes(4) += 5724
        SecondCharCodes(5) += 26694
        SecondCharCodes(6) += 28733
        SecondCharCodes(7) += 22822
        SecondCharCodes(8) += 28208
        SecondCharCodes(9) += 2359
        SecondCharCodes(10) += 3426
        SecondCharCodes(11) += 5646
        SecondCharCodes(12) += 15790
        SecondCharCodes(13) += 15953
        SecondCharCodes(14) += 24722
        SecondCharCodes(15) += 11593
        SecondCharCodes(16) += 3301
        SecondCharCodes(17) += 15420
        SecondCharCodes(18) += 9568
        SecondCharCodes(19) += 8039
        SecondCharCodes(20) += 44
        SecondCharCodes(21) += 25535
        SecondCharCodes(22) += 4112
        SecondCharCodes(23) += 3057
        SecondCharCodes(24) += 17406
        SecondCharCodes(25) += 20027
        SecondCharCodes(26) += 14344
        SecondCharCodes(27) += 16903
        SecondCharCodes(28) += 27400
        SecondCharCodes(0) += 888
        SecondCharCodes(1) += 1665
        SecondCharCodes(2) += 17480
        SecondCharCodes(3) += 29311
        SecondCharCodes(4) += 15524
        SecondCharCodes(5) += 32130
        SecondCharCodes(6) += 17394
        SecondCharCodes(7) += 24759
        SecondCharCodes(8) += 22681
        SecondCharCodes(9) += 27407
        SecondCharCodes(10) += 22346
        SecondCharCodes(11) += 12786
        SecondCharCodes(12) += 25951
        SecondCharCodes(13) += 23710
        SecondCharCodes(14) += 28479
        SecondCharCodes(15) += 1910
        SecondCharCodes(16) += 25330
        SecondCharCodes(17) += 26314
        SecondCharCodes(18) += 20554
        SecondCharCodes(19) += 19682
        SecondCharCodes(20) += 9029
        SecondCharCodes(21) += 5451
        SecondCharCodes(22) += 4760
        SecondCharCodes(23) += 18369
        SecondCharCodes(24) += 27526
        SecondCharCodes(25) += 5926
        SecondCharCodes(26) += 28011
        SecondCharCodes(27) += 17760
        SecondCharCodes(28) += 15012
        SecondCharCodes(0) += 31521
        SecondCharCodes(1) += 20926
        SecondCharCodes(2) += 23261
        SecondCharCodes(3) += 22799
        SecondCharCodes(4) += 4218
        SecondCharCodes(5) += 6184
        SecondCharCodes(6) += 27521
        SecondCharCodes(7) += 5567
        SecondCharCodes(8) += 16344
        SecondCharCodes(9) += 17922
        SecondCharCodes(10) += 26959
        SecondCharCodes(11) += 21623
        SecondCharCodes(12) += 28802
        SecondCharCodes(13) += 11724
        SecondCharCodes(14) += 989
        SecondCharCodes(15) += 20811
        SecondCharCodes(16) += 19919
        SecondCharCodes(17) += 28365
        SecondCharCodes(18) += 14691
        SecondCharCodes(19) += 15712
        SecondCharCodes(20) += 222
        SecondCharCodes(21) += 6138
        SecondCharCodes(22) += 32274
        SecondCharCodes(23) += 6387
        SecondCharCodes(24) += 12934
        SecondCharCodes(25) += 29209
        SecondCharCodes(26) += 28071
        SecondCharCodes(27) += 28316
        SecondCharCodes(28) += 27024
        SecondCharCodes(0) += 13606
        SecondCharCodes(1) += 15167
        SecondCharCodes(2) += 21460
        SecondCharCodes(3) += 6436
        SecondCharCodes(4) += 11510
        SecondCharCodes(5) += 21357
        SecondCharCodes(6) += 21174
        SecondCharCodes(7) += 29570
        SecondCharCodes(8) += 4378
        SecondCharCodes(9) += 25738
        SecondCharCodes(10) += 8450
        SecondCharCodes(11) += 21747
        SecondCharCodes(12) += 5126
        SecondCharCodes(13) += 16716
        SecondCharCodes(14) += 18535
        SecondCharCodes(15) += 23294
        SecondCharCodes(16) += 28019
        SecondCharCodes(17) += 20890
        SecondCharCodes(18) += 9218
        SecondCharCodes(19) += 31710
        SecondCharCodes(20) += 25601
        SecondCharCodes(21) += 1439
        SecondCharCodes(22) += 22306
        SecondCharCodes(23) += 12852
        SecondCharCodes(24) += 6689
        SecondCharCodes(25) += 32542
        SecondCharCodes(26) += 8526
        SecondCharCodes(27) += 4346
        SecondCharCodes(28) += 8754
        SecondCharCodes(0) += 25861
        SecondCharCodes(1) += 13193
        SecondCharCodes(2) += 21432
        SecondCharCodes(3) += 7658
        SecondCharCodes(4) += 5444
        SecondCharCodes(5) += 27348
        SecondCharCodes(6) += 16122
        SecondCharCodes(7) += 27896
        SecondCharCodes(8) += 10463
        SecondCharCodes(9) += 5109
        SecondCharCodes(10) += 25857
        SecondCharCodes(11) += 12007
        SecondCharCodes(12) += 32322
        SecondCharCodes(13) += 7287
        SecondCharCodes(14) += 8889
        SecondCharCodes(15) += 7238
        SecondCharCodes(16) += 15830
        SecondCharCodes(17) += 21746
        SecondCharCodes(18) += 26859
        SecondCharCodes(19) += 31494
        SecondCharCodes(20) += 3281
        SecondCharCodes(21) += 10380
        SecondCharCodes(22) += 9652
        SecondCharCodes(23) += 12835
        SecondCharCodes(24) += 25170
        SecondCharCodes(25) += 28096
        SecondCharCodes(26) += 25142
        SecondCharCodes(27) += 16519
        SecondCharCodes(28) += 12973
        ' Tenth positive round. The negative round below must bring each total back into ChrW's
        ' accepted range.
        SecondCharCodes(0) += 13406
        SecondCharCodes(1) += 26765
        SecondCharCodes(2) += 6955
        SecondCharCodes(3) += 25859
        SecondCharCodes(4) += 13523
        SecondCharCodes(5) += 1540
        SecondCharCodes(6) += 13951
        SecondCharCodes(7) += 18199
        SecondCharCodes(8) += 17579
        SecondCharCodes(9) += 15753
        SecondCharCodes(10) += 16140
        SecondCharCodes(11) += 29532
        SecondCharCodes(12) += 29780
        SecondCharCodes(13) += 32351
        SecondCharCodes(14) += 17751
        SecondCharCodes(15) += 23891
        SecondCharCodes(16) += 14885
        SecondCharCodes(17) += 13075
        SecondCharCodes(18) += 24841
        SecondCharCodes(19) += 30739
        SecondCharCodes(20) += 20126
        SecondCharCodes(21) += 15537
        SecondCharCodes(22) += 3918
        SecondCharCodes(23) += 11049
        SecondCharCodes(24) += 7666
        SecondCharCodes(25) += 11831
        SecondCharCodes(26) += 20603
        SecondCharCodes(27) += 2467
        SecondCharCodes(28) += 29378
        ' Negative round for the second array, producing the final character codes. An
        ' out-of-range total here throws from ChrW, just as with the first array.
        SecondCharCodes(0) += -164113
        SecondCharCodes(1) += -176705
        SecondCharCodes(2) += -204964
        SecondCharCodes(3) += -194988
        SecondCharCodes(4) += -149465
        SecondCharCodes(5) += -247250
        SecondCharCodes(6) += -193617
        SecondCharCodes(7) += -262834
        SecondCharCodes(8) += -169115
        SecondCharCodes(9) += -183794
        SecondCharCodes(10) += -205840
        SecondCharCodes(11) += -222540
        SecondCharCodes(12) += -242982
        SecondCharCodes(13) += -209112
        SecondCharCodes(14) += -183236
        SecondCharCodes(15) += -173879
        SecondCharCodes(16) += -184584
        SecondCharCodes(17) += -234648
        SecondCharCodes(18) += -188941
        SecondCharCodes(19) += -253577
        SecondCharCodes(20) += -94887
        SecondCharCodes(21) += -143735
        SecondCharCodes(22) += -130485
        SecondCharCodes(23) += -153292
        SecondCharCodes(24) += -183382
        SecondCharCodes(25) += -225641
        SecondCharCodes(26) += -202436
        SecondCharCodes(27) += -178291
        SecondCharCodes(28) += -225451
        ' Capped at 29 characters like the first builder, one per element of SecondCharCodes.
        Dim SecondBuilder As New System.Text.StringBuilder(29, 29)
        ' Same index order as the first loop: element 0 becomes the first character.
        For Index As Integer = 0 To SecondCharCodes.Length - 1
            ' Appends exactly one Char per element, so the finished string is 29 characters long.
            SecondBuilder.Append(ChrW(SecondCharCodes(Index)))
        Next
        ' Second line of the tooltip. Both strings are computed before the branch, so they exist
        ' on both paths, though only the unchecked path reads them.
        SecondText = SecondBuilder.ToString()

        ' Branches on the new state, because CheckedChanged fires after Checked has already
        ' changed.
        If CheckBox1.Checked = True Then
            ' Stores 1 for the checked state. The setting only ever receives 1 or 0 from this
            ' handler, so code reading psck can treat it as a two-state flag.
            My.Settings.psck = 1
            ' Save persists the user settings right away rather than waiting for the application
            ' to exit. The choice is then kept even if the program ends without a normal shutdown.
            My.Settings.Save()
        Else
            ' Stores 0 for the unchecked state, the counterpart of the 1 above.
            My.Settings.psck = 0
            ' Saved immediately, before the tooltip is shown, so the stored value does not depend
            ' on the tooltip succeeding.
            My.Settings.Save()
            ' Shows the tooltip only when the form is on screen. When Checked is set while the
            ' form is hidden, for example while loading a stored value, the event still fires.
            ' Without this test a tooltip could pop up for a window the user cannot see.
            If Me.Visible = True Then
                ' Joins the two built strings with vbCrLf, so the tooltip shows them on two lines.
                ' It is anchored to CheckBox1, so it appears next to the box the user just
                ' cleared.
                ToolTip1.Show(ChineseText & vbCrLf & SecondText, CheckBox1)
            Else
            End If
        End If
    End Sub

End Class
