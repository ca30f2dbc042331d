Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PassCheck validates the text in TextBox1 and opens Form1 only for a matching entry. It first
    ''' rejects any length outside 4 to 9. It then builds many substituted copies of the input,
    ''' hashes each one and combines the hashes into a single Double. That Double's hash, as decimal
    ''' text, is compared with My.Settings.Pass. Both failure paths show the same message box, built
    ''' from stringone and chartwo, and then clear and refocus the box.
    ''' </summary>
    Private Sub PassCheck()
#Region " Minuteus String "
        ' Starts empty and is filled once the loop below finishes; it is then the message text for
        ' both rejection boxes.
        Dim stringone As String = ""
        Dim msgone As Integer()
        ' Each of the 17 slots ends up as its start value plus every later addition for the same
        ' index, so the order of the adds within one slot does not matter. Every running total
        ' stays far inside the Integer range, so no step can overflow.
        msgone = New Integer() {26918, 892, 28038, 6008, 26597, 14467, 15081, 26922, 18300, 5366, 18470, 7404, 20493, 27905, 21261, 2650, 1936}
        msgone(0) += 18504
        msgone(1) += 14338
        msgone(2) += 607
        msgone(3) += 2331
        msgone(4) += 27678
        msgone(5) += 9051
        msgone(6) += 19202
        msgone(7) += 24929
        msgone(8) += 22008
        msgone(9) += 29194
        msgone(10) += 3459
        msgone(11) += 5242
        msgone(12) += 14881
        msgone(13) += 1404
        msgone(14) += 27303
        msgone(15) += 12514
        msgone(16) += 23215
        ' Further rounds of additions follow the same pattern, one add per slot per round.
        ' Changing any single addend shifts that slot's final character unless the closing
        ' negative offset is adjusted by the same amount.
        msgone(0) += 3777
        msgone(1) += 10576
        msgone(2) += 5059
        msgone(3) += 19125
        msgone(4) += 5356
        msgone(5) += 13136
        msgone(6) += 17015
        msgone(7) += 29114
        msgone(8) += 15037
        msgone(9) += 21631
        msgone(10) += 32072
        msgone(11) += 25450
        msgone(12) += 1917
        msgone(13) += 28684
        msgone(14) += 28539
        msgone(15) += 24460
        msgone(16) += 14122
        msgone(0) += 8208
        msgone(1) += 8334
        msgone(2) += 3636
        msgone(3) += 21972
        msgone(4) += 29545
        msgone(5) += 2749
        msgone(6) += 19514
        msgone(7) += 10823
        msgone(8) += 15813
        msgone(9) += 31435
        msgone(10) += 7146
        msgone(11) += 13290
        msgone(12) += 11773
        msgone(13) += 7422
        msgone(14) += 3581
        msgone(15) += 16359
        msgone(16) += 7845
        msgone(0) += 23404
        msgone(1) += 14025
        msgone(2) += 22924
        msgone(3) += 21729
        msgone(4) += 29045
        msgone(5) += 948
        msgone(6) += 6642
        msgone(7) += 8569
        msgone(8) += 22673
        msgone(9) += 1262
        msgone(10) += 6876
        msgone(11) += 6192
        msgone(12) += 29260
        msgone(13) += 32608
        msgone(14) += 4321
        msgone(15) += 20818
        msgone(16) += 5006
        msgone(0) += 23263
        msgone(1) += 20686
        msgone(2) += 27021
        msgone(3) += 21792
        msgone(4) += 16550
        msgone(5) += 17478
        msgone(6) += 13313
        msgone(7) += 19820
        msgone(8) += 32259
        msgone(9) += 4523
        msgone(10) += 21146
        msgone(11) += 6020
        msgone(12) += 32592
        msgone(13) += 31554
        msgone(14) += 10398
        msgone(15) += 19302
        msgone(16) += 30501
        msgone(0) += 14737
        msgone(1) += 23426
        msgone(2) += 19327
        msgone(3) += 1484
        msgone(4) += 21772
        msgone(5) += 22018
        msgone(6) += 2925
        msgone(7) += 29941
        msgone(8) += 17137
        msgone(9) += 369
        msgone(10) += 13321
        msgone(11) += 23467
        msgone(12) += 18801
        msgone(13) += 10573
        msgone(14) += 18597
        msgone(15) += 16007
        msgone(16) += 28432
        msgone(0) += 15638
        msgone(1) += 12690
        msgone(2) += 36
        msgone(3) += 31054
        msgone(4) += 25696
        msgone(5) += 20454
        msgone(6) += 13778
        msgone(7) += 16007
        msgone(8) += 6440
        msgone(9) += 32379
        msgone(10) += 13455
        msgone(11) += 20248
        msgone(12) += 15460
        msgone(13) += 9275
        msgone(14) += 27187
        msgone(15) += 14787
        msgone(16) += 22749
        msgone(0) += 15259
        msgone(1) += 22250
        msgone(2) += 28501
        msgone(3) += 2113
        msgone(4) += 29542
        msgone(5) += 15079
        msgone(6) += 2437
        msgone(7) += 11892
        msgone(8) += 19644
        msgone(9) += 19543
        msgone(10) += 31008
        msgone(11) += 32552
        msgone(12) += 23130
        msgone(13) += 2452
        msgone(14) += 24419
        msgone(15) += 429
        msgone(16) += 1308
        msgone(0) += 31644
        msgone(1) += 5800
        msgone(2) += 1802
        msgone(3) += 31167
        msgone(4) += 31937
        msgone(5) += 11846
        msgone(6) += 17996
        msgone(7) += 9196
        msgone(8) += 22434
        msgone(9) += 23986
        msgone(10) += 4894
        msgone(11) += 23154
        msgone(12) += 21081
        msgone(13) += 13034
        msgone(14) += 25242
        msgone(15) += 8404
        msgone(16) += 31222
        msgone(0) += 19
        msgone(1) += 4703
        msgone(2) += 8707
        msgone(3) += 16941
        msgone(4) += 19552
        msgone(5) += 9700
        msgone(6) += 18540
        msgone(7) += 19787
        msgone(8) += 19511
        msgone(9) += 28172
        msgone(10) += 5941
        msgone(11) += 28782
        msgone(12) += 9359
        msgone(13) += 20218
        msgone(14) += 10436
        msgone(15) += 18422
        msgone(16) += 32157
        ' This last negative offset per slot brings each accumulated total down to its final code.
        ' ChrW below accepts only -32768 to 65535 and throws an ArgumentException for anything
        ' outside that range.
        msgone(0) += -181298
        msgone(1) += -137610
        msgone(2) += -145540
        msgone(3) += -175619
        msgone(4) += -263162
        msgone(5) += -136821
        msgone(6) += -146343
        msgone(7) += -206968
        msgone(8) += -211144
        msgone(9) += -197763
        msgone(10) += -157673
        msgone(11) += -191686
        msgone(12) += -198628
        msgone(13) += -185018
        msgone(14) += -201170
        msgone(15) += -154052
        msgone(16) += -198460
        ' Capacity and maximum capacity are both 17, matching msgone.Length. Appending an 18th
        ' character would raise ArgumentOutOfRangeException, so any change to the array length
        ' must change both numbers here.
        Dim resone As New System.Text.StringBuilder(17, 17)
        Dim intone As Integer
        ' Turns each Integer into exactly one UTF-16 character, in array order, so slot 0 becomes
        ' the first character of stringone.
        For intone = 0 To msgone.Length - 1
            resone.Append(ChrW(msgone(intone)))
        Next
        stringone = resone.ToString()
#End Region
#Region " Minuteus Char "
        ' Becomes the caption of both rejection message boxes, built the same way as stringone.
        Dim chartwo As String = ""
        Dim msgtwo As Integer()
        ' There are five slots, and each ends as its start value plus all of the additions for its
        ' index below.
        msgtwo = New Integer() {27536, 725, 29262, 31990, 9972}
        msgtwo(0) += 2955
        msgtwo(1) += 13510
        msgtwo(2) += 30723
        msgtwo(3) += 26031
        msgtwo(4) += 23030
        msgtwo(0) += 23283
        msgtwo(1) += 15729
        msgtwo(2) += 10436
        msgtwo(3) += 9433
        msgtwo(4) += 21276
        msgtwo(0) += 2750
        msgtwo(1) += 24265
        msgtwo(2) += 27464
        msgtwo(3) += 32664
        msgtwo(4) += 23089
        msgtwo(0) += 29942
        msgtwo(1) += 4456
        msgtwo(2) += 28806
        msgtwo(3) += 1473
        msgtwo(4) += 32380
        msgtwo(0) += 14966
        msgtwo(1) += 26046
        msgtwo(2) += 4404
        msgtwo(3) += 26135
        msgtwo(4) += 1034
        msgtwo(0) += 11527
        msgtwo(1) += 24452
        msgtwo(2) += 24039
        msgtwo(3) += 1693
        msgtwo(4) += 12426
        msgtwo(0) += 22406
        msgtwo(1) += 380
        msgtwo(2) += 16201
        msgtwo(3) += 18822
        msgtwo(4) += 15309
        msgtwo(0) += 24112
        msgtwo(1) += 18129
        msgtwo(2) += 11078
        msgtwo(3) += 14797
        msgtwo(4) += 21945
        msgtwo(0) += 31201
        msgtwo(1) += 31312
        msgtwo(2) += 29756
        msgtwo(3) += 3838
        msgtwo(4) += 30359
        msgtwo(0) += 25568
        msgtwo(1) += 3262
        msgtwo(2) += 26922
        msgtwo(3) += 4929
        msgtwo(4) += 18836
        ' These final negative offsets play the same role as the last round in the block above,
        ' bringing each slot to its character code.
        msgtwo(0) += -216177
        msgtwo(1) += -162152
        msgtwo(2) += -238977
        msgtwo(3) += -171694
        msgtwo(4) += -209542
        ' The 5 and 5 must track msgtwo.Length, for the same reason as the 17 and 17 above.
        Dim restwo As New System.Text.StringBuilder(5, 5)
        Dim inttwo As Integer
        For inttwo = 0 To msgtwo.Length - 1
            restwo.Append(ChrW(msgtwo(inttwo)))
        Next
        chartwo = restwo.ToString()
#End Region

        Dim indentity As String
        ' The raw text is used as typed, with no trimming or case folding. Leading and trailing
        ' spaces therefore count toward the length check and change every hash below.
        indentity = TextBox1.Text

        ' Accepts 4 through 9 characters. For example, "abc" (3) and "abcdefghij" (10) both fail.
        ' On failure the box is cleared and refocused, and the method exits before any hashing.
        If indentity.Length < 4 Or indentity.Length >= 10 Then
            MessageBox.Show(stringone, chartwo, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            TextBox1.Text = ""
            TextBox1.Focus()
            Exit Sub
        End If

        ' Each variant is a separate, unchained substitution on the original input. With "abca",
        ' strA is "d1bcd1" and strB is "a78ca". An input without the target character gives a copy
        ' equal to the input. String.Replace here is case-sensitive, so "A" is never replaced by
        ' this rule.
        Dim strA As String = indentity.Replace("a", "d1")
        Dim strB As String = indentity.Replace("b", "a78")
        Dim strC As String = indentity.Replace("c", "f101")
        Dim strD As String = indentity.Replace("d", "eee1")
        Dim strE As String = indentity.Replace("e", "bbb122")
        Dim strF As String = indentity.Replace("f", "hhht001")
        Dim strG As String = indentity.Replace("g", "aba123")
        Dim strH As String = indentity.Replace("h", "087aj")
        Dim strI As String = indentity.Replace("i", "hhi45")
        Dim strJ As String = indentity.Replace("j", "998kki")
        Dim strK As String = indentity.Replace("k", "oko13w")
        Dim strL As String = indentity.Replace("l", "ne128")
        Dim strM As String = indentity.Replace("m", "03khf")
        Dim strN As String = indentity.Replace("n", "pp339")
        Dim strO As String = indentity.Replace("o", "nnpp2")
        Dim strP As String = indentity.Replace("p", "88ytw")
        Dim strQ As String = indentity.Replace("q", "llde20")
        Dim strR As String = indentity.Replace("r", "do45")
        Dim strS As String = indentity.Replace("s", "ie874")
        Dim strT As String = indentity.Replace("t", "00347v")
        Dim strU As String = indentity.Replace("u", "ookje4")
        Dim strV As String = indentity.Replace("v", "llkrte")
        Dim strW As String = indentity.Replace("w", "9845kjdd")
        Dim strX As String = indentity.Replace("x", "oopew9847")
        Dim strY As String = indentity.Replace("y", "spdopa43")
        Dim strZ As String = indentity.Replace("z", "oopee845")
        ' The symbol group reuses the replacement texts of the letter group in the same order.
        ' Backslash maps to "d1" like "a", "]" to "a78" like "b", and so on through "!" matching
        ' "q".
        Dim strReneg As String = indentity.Replace("\", "d1")
        Dim strRtwo As String = indentity.Replace("]", "a78")
        Dim strRthree As String = indentity.Replace("[", "f101")
        Dim strRfour As String = indentity.Replace("+", "eee1")
        Dim strRfive As String = indentity.Replace("=", "bbb122")
        Dim strRsix As String = indentity.Replace("_", "hhht001")
        Dim strRseven As String = indentity.Replace("-", "aba123")
        Dim strReight As String = indentity.Replace(")", "087aj")
        Dim strRnine As String = indentity.Replace("(", "hhi45")
        Dim strRten As String = indentity.Replace("*", "998kki")
        Dim strReleven As String = indentity.Replace("&", "oko13w")
        Dim strRtwelve As String = indentity.Replace("^", "ne128")
        Dim strRthirteen As String = indentity.Replace("%", "03khf")
        Dim strRfourteen As String = indentity.Replace("$", "pp339")
        Dim strRfifteen As String = indentity.Replace("#", "nnpp2")
        Dim strRsixteen As String = indentity.Replace("@", "88ytw")
        Dim strRseventeen As String = indentity.Replace("!", "llde20")
        ' The digits 9 down to 1 continue the sequence with the texts of "r" through "z". There is
        ' no rule for "0", so zeros pass through every variant unchanged.
        Dim strReighteen As String = indentity.Replace("9", "do45")
        Dim strRnineteen As String = indentity.Replace("8", "ie874")
        Dim strRtwenty As String = indentity.Replace("7", "00347v")
        Dim strRtwentyone As String = indentity.Replace("6", "ookje4")
        Dim strRtwentytwo As String = indentity.Replace("5", "llkrte")
        Dim strRtwentythree As String = indentity.Replace("4", "9845kjdd")
        Dim strRtwentyfour As String = indentity.Replace("3", "oopew9847")
        Dim strRtwentyfive As String = indentity.Replace("2", "spdopa43")
        Dim strRtwentysix As String = indentity.Replace("1", "oopee845")
        ' The third group restarts at the texts of "a" through "m" for brackets, quotes and
        ' punctuation.
        Dim strPRa As String = indentity.Replace("{", "d1")
        Dim strPRb As String = indentity.Replace("}", "a78")
        Dim strPRc As String = indentity.Replace("|", "f101")
        Dim strPRd As String = indentity.Replace("""", "eee1")
        Dim strPRe As String = indentity.Replace("'", "bbb122")
        Dim strPRf As String = indentity.Replace("/", "hhht001")
        Dim strPRg As String = indentity.Replace("?", "aba123")
        Dim strPRh As String = indentity.Replace(".", "087aj")
        Dim strPRi As String = indentity.Replace(",", "hhi45")
        Dim strPRj As String = indentity.Replace(">", "998kki")
        Dim strPRk As String = indentity.Replace("<", "oko13w")
        Dim strPRl As String = indentity.Replace("`", "ne128")
        Dim strPRm As String = indentity.Replace("~", "03khf")

        'Lowecase
        Dim intWa As Integer
        ' The names run backwards: intWa holds the hash of strZ, and intWz, at the end, holds the
        ' hash of strA. Keep that pairing in mind when reading the formula terms below.
        intWa = strZ.GetHashCode
        Dim intWb As Integer
        intWb = strY.GetHashCode
        Dim intWc As Integer
        intWc = strX.GetHashCode
        Dim intWd As Integer
        intWd = strW.GetHashCode
        Dim intWe As Integer
        intWe = strV.GetHashCode
        Dim intWf As Integer
        intWf = strU.GetHashCode
        Dim intWg As Integer
        intWg = strT.GetHashCode
        Dim intWh As Integer
        intWh = strS.GetHashCode
        Dim intWi As Integer
        intWi = strR.GetHashCode
        Dim intWj As Integer
        intWj = strQ.GetHashCode
        Dim intWk As Integer
        intWk = strP.GetHashCode
        Dim intWl As Integer
        intWl = strO.GetHashCode
        Dim intWm As Integer
        intWm = strN.GetHashCode
        Dim intWn As Integer
        intWn = strM.GetHashCode
        Dim intWo As Integer
        intWo = strL.GetHashCode
        Dim intWp As Integer
        intWp = strK.GetHashCode
        Dim intWq As Integer
        intWq = strJ.GetHashCode
        Dim intWr As Integer
        intWr = strI.GetHashCode
        Dim intWs As Integer
        intWs = strH.GetHashCode
        Dim intWt As Integer
        intWt = strG.GetHashCode
        Dim intWu As Integer
        intWu = strF.GetHashCode
        Dim intWv As Integer
        intWv = strE.GetHashCode
        Dim intWw As Integer
        intWw = strD.GetHashCode
        Dim intWx As Integer
        intWx = strC.GetHashCode
        Dim intWy As Integer
        intWy = strB.GetHashCode
        Dim intWz As Integer
        intWz = strA.GetHashCode

        ' These hold Integer hash codes but are declared As String. Each hash is stored as decimal
        ' text and converted back to a number when it is used in the Double arithmetic below.
        Dim intWaa, intWbb, intWcc, intWdd, intWee, intWff, intWgg, intWhh, intWii, intWjj, intWkk, intWll, intWmm, intWnn, _
        intWoo, intWpp, intWqq, intWrr, intWss, intWtt, intWuu, intWvv, intWww, intWxx, intWyy, intWzz, intWaaa, _
        intWbbb, intWccc, intWddd, intWeee, intWfff, intWggg, intWhhh, intWiii, intWjjj, intWkkk, intWlll, intWmmm As String

        ' intWdd and intWddd both hash strRten, and intWee and intWeee both hash strRnine. So a
        ' "*" or "(" in the input contributes twice to the final value.
        intWaa = strPRm.GetHashCode
        intWbb = strPRl.GetHashCode
        intWcc = strPRk.GetHashCode
        intWdd = strRten.GetHashCode
        intWee = strRnine.GetHashCode
        intWff = strPRh.GetHashCode
        intWgg = strPRg.GetHashCode
        intWhh = strPRf.GetHashCode
        intWii = strPRe.GetHashCode
        intWjj = strPRd.GetHashCode
        intWkk = strPRc.GetHashCode
        intWll = strPRb.GetHashCode
        intWmm = strPRa.GetHashCode
        intWnn = strRtwentysix.GetHashCode
        intWoo = strRtwentyfive.GetHashCode
        intWpp = strRtwentyfour.GetHashCode
        intWqq = strRtwentythree.GetHashCode
        intWrr = strRtwentytwo.GetHashCode
        intWss = strRtwentyone.GetHashCode
        intWtt = strRtwenty.GetHashCode
        intWuu = strRnineteen.GetHashCode
        intWvv = strReighteen.GetHashCode
        intWww = strRseventeen.GetHashCode
        intWxx = strRsixteen.GetHashCode
        intWyy = strRfifteen.GetHashCode
        intWzz = strRfourteen.GetHashCode

        ' This group covers the symbol and digit variants that the double-letter block left out,
        ' so every hashed copy is available to the formulas.
        intWaaa = strRthirteen.GetHashCode
        intWbbb = strRtwelve.GetHashCode
        intWccc = strReleven.GetHashCode
        intWddd = strRten.GetHashCode
        intWeee = strRnine.GetHashCode
        intWfff = strReight.GetHashCode
        intWggg = strRseven.GetHashCode
        intWhhh = strRsix.GetHashCode
        intWiii = strRfive.GetHashCode
        intWjjj = strRfour.GetHashCode
        intWkkk = strRthree.GetHashCode
        intWlll = strRtwo.GetHashCode
        intWmmm = strReneg.GetHashCode

        ' Thirteen partial terms; each one mixes five hashes drawn from different groups.
        Dim intDekr1 As Double
        Dim intDekr2 As Double
        Dim intDekr3 As Double
        Dim intDekr4 As Double
        Dim intDekr5 As Double
        Dim intDekr6 As Double
        Dim intDekr7 As Double
        Dim intDekr8 As Double
        Dim intDekr9 As Double
        Dim intDekr10 As Double
        Dim intDekr11 As Double
        Dim intDekr12 As Double
        Dim intDekr13 As Double

        Dim intultimate As Double

        ' VB's "/" always does floating division, so each hash is scaled down by its own constant
        ' and the five results are multiplied together. Hashes can be negative, so a term's sign
        ' depends on how many of its factors are negative. Example: five hashes of 1,000,000, each
        ' divided by about 890, give roughly 1123.6 each. Their product, about 1.79e15, divided by
        ' 10000 is about 1.79e11.
        intDekr1 = (intWg / 895 * intWh / 896 * intWi / 897 * intWff / 1478 * intWgg / 791) / 10000
        intDekr2 = (intWmm / 875 * intWnn / 876 * intWoo / 877 * intWpp / 878 * intWm / 1742) / 10000
        intDekr3 = (intWii / 793 * intWjj / 794 * intWkk / 795 * intWc / 891 * intWd / 892) / 10000
        intDekr4 = (intWq / 879 * intWx / 886 * intWvv / 884 * intWww / 885 * intWxx / 886) / 10000
        ' The divisor 274 is much smaller than the rest, so intWdd (the "*" variant) carries more
        ' weight in this term than any other single hash.
        intDekr5 = (intWcc / 787 * intWdd / 274 * intWee / 1587 * intWt / 882 * intWu / 883) / 10000
        intDekr6 = (intWeee / 893 * intWfff / 894 * intWggg / 895 * intWo / 877 * intWp / 878) / 10000
        intDekr7 = (intWr / 880 * intWs / 1745 * intWjjj / 898 * intWkkk / 1740 * intWlll / 1741) / 10000
        intDekr8 = (intWqq / 879 * intWrr / 880 * intWss / 1745 * intWtt / 882 * intWn / 876) / 10000
        intDekr9 = (intWe / 893 * intWf / 1894 * intWzz / 888 * intWaaa / 874 * intWbbb / 890) / 10000
        intDekr10 = (intWccc / 891 * intWddd / 892 * intWv / 884 * intWw / 885 * intWyy / 887) / 10000
        intDekr11 = (intWhhh / 896 * intWiii / 897 * intWmmm / 1742 * intWy / 887 * intWz / 888) / 10000
        ' 451 is the other small divisor, and it amplifies intWbb, the hash of the backtick
        ' variant.
        intDekr12 = (intWaa / 785 * intWbb / 451 * intWk / 1740 * intWl / 1741 * intWll / 796) / 10000
        intDekr13 = (intWhh / 792 * intWuu / 883 * intWj / 898 * intWa / 874 * intWb / 890) / 10000

        ' All thirteen terms are summed and divided again by 10000. Because the terms can have
        ' opposite signs, they can partly cancel, and the total can be very small or negative.
        intultimate = (intDekr1 + intDekr2 + intDekr3 + intDekr4 + intDekr5 + intDekr6 + intDekr7 + intDekr8 + intDekr9 + intDekr10 + intDekr11 + intDekr12 + intDekr13) / 10000

        ' Double.GetHashCode reduces the total to an Integer, and ToString writes it as signed
        ' decimal text, which may include a leading "-". Only this text is kept for the
        ' comparison.
        Dim strultimate As String = intultimate.GetHashCode.ToString

        ' My.Settings.Pass must hold exactly the decimal text that the line above produces for the
        ' accepted entry. Any change to the substitutions, divisors or scaling changes that text
        ' for the same input.
        If strultimate = My.Settings.Pass Then
            ' Form1 is opened through VB's default form instance. Me.Hide leaves this form loaded
            ' but invisible rather than closing it, so this form stays alive while Form1 is in
            ' use.
            Form1.Show()
            Me.Hide()
        Else
            ' The mismatch path repeats the length-failure response with the same text, caption
            ' and icon. It needs no Exit Sub because nothing follows in the method.
            MessageBox.Show(stringone, chartwo, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            TextBox1.Text = ""
            TextBox1.Focus()
        End If

    End Sub

End Class
