Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the text in TextBox1, turns it into a numeric passcode string, saves it to the
    ''' application settings and then shows Form1. If the input is too short or too long, it shows
    ''' an error box and clears the box instead. The text and caption of that error box are built at
    ''' run time from integer tables.
    ''' </summary>
    Private Sub PassSet()
        ' x holds the error box's message text and y its caption. Both are filled before the
        ' length check so that either error path can use them.
        Dim x As String = ""
        Dim y As String
        ' Base code points for the 17-character message text. A slot only gets its final value
        ' after the loop below has added all matching entries of aryCharsAdd to it.
        Dim aryChars() As Integer = {26918, 892, 28038, 6008, 26597, 14467, 15081, 26922, 18300, 5366, 18470, 7404, 20493, 27905, 21261, 2650, 1936}
        ' The entries of this table are added onto aryChars in order. The last 17 entries are
        ' large negative numbers, each of which lands on a different slot in the last round of the
        ' fold.
        Dim aryCharsAdd() As Integer = {18504, 14338, 607, 2331, 27678, 9051, 19202, 24929, 22008, 29194, 3459, 5242, 14881, 1404, 27303, 12514, 23215,
                                        3777, 10576, 5059, 19125, 5356, 13136, 17015, 29114, 15037, 21631, 32072, 25450, 1917, 28684, 28539, 24460, 14122,
                                        8208, 8334, 3636, 21972, 29545, 2749, 19514, 10823, 15813, 31435, 7146, 13290, 11773, 7422, 3581, 16359, 7845,
                                        23404, 14025, 22924, 21729, 29045, 948, 6642, 8569, 22673, 1262, 6876, 6192, 29260, 32608, 4321, 20818, 5006,
                                        23263, 20686, 27021, 21792, 16550, 17478, 13313, 19820, 32259, 4523, 21146, 6020, 32592, 31554, 10398, 19302, 30501,
                                        14737, 23426, 19327, 1484, 21772, 22018, 2925, 29941, 17137, 369, 13321, 23467, 18801, 10573, 18597, 16007, 28432,
                                        15638, 12690, 36, 31054, 25696, 20454, 13778, 16007, 6440, 32379, 13455, 20248, 15460, 9275, 27187, 14787, 22749,
                                        15259, 22250, 28501, 2113, 29542, 15079, 2437, 11892, 19644, 19543, 31008, 32552, 23130, 2452, 24419, 429, 1308,
                                        31644, 5800, 1802, 31167, 31937, 11846, 17996, 9196, 22434, 23986, 4894, 23154, 21081, 13034, 25242, 8404, 31222,
                                        19, 4703, 8707, 16941, 19552, 9700, 18540, 19787, 19511, 28172, 5941, 28782, 9359, 20218, 10436, 18422, 32157,
                                        -181298, -137610, -145540, -175619, -263162, -136821, -146343, -206968, -211144, -197763, -157673, -191686, -198628, -185018, -201170, -154052, -198460}
        ' Folds the long table onto the short one. Entry k is added to slot k Mod 17, so entries
        ' 0, 17, 34 and so on all add to slot 0. Changing any value or either table's length
        ' changes the characters that result.
        For k As Integer = 0 To aryCharsAdd.Length - 1
            aryChars(k Mod aryChars.Length) += aryCharsAdd(k)
        Next
        ' Capacity and maximum capacity are both 17, so exactly aryChars.Length characters fit.
        ' Appending an 18th character would throw ArgumentOutOfRangeException.
        Dim aryCharsString As New System.Text.StringBuilder(17, 17)
        For i As Integer = 0 To aryChars.Length - 1
            ' ChrW throws if a folded sum falls outside the range it accepts, so every slot must
            ' end up as a valid UTF-16 code value.
            aryCharsString.Append(ChrW(aryChars(i)))
        Next
        x = aryCharsString.ToString

        y = ""
        ' The caption y uses the same fold scheme with 5 base values. Each base value receives
        ' every fifth entry of aryCharAdd.
        Dim aryChar() As Integer = {27536, 725, 29262, 31990, 9972}
        Dim aryCharAdd() As Integer = {2955, 13510, 30723, 26031, 23030,
                                       23283, 15729, 10436, 9433, 21276,
                                       2750, 24265, 27464, 32664, 23089,
                                       29942, 4456, 28806, 1473, 32380,
                                       14966, 26046, 4404, 26135, 1034,
                                       11527, 24452, 24039, 1693, 12426,
                                       22406, 380, 16201, 18822, 15309,
                                       24112, 18129, 11078, 14797, 21945,
                                       31201, 31312, 29756, 3838, 30359,
                                       25568, 3262, 26922, 4929, 18836,
                                       -216177, -162152, -238977, -171694, -209542}
        ' With five slots, entry k goes to slot k Mod 5. For example, entries 0, 5 and 10 all add
        ' to slot 0.
        For k As Integer = 0 To aryCharAdd.Length - 1
            aryChar(k Mod aryChar.Length) += aryCharAdd(k)
        Next
        ' Fixed at 5 characters, for the same reason as the 17-character builder above.
        Dim aryCharString As New System.Text.StringBuilder(5, 5)
        For j As Integer = 0 To aryChar.Length - 1
            aryCharString.Append(ChrW(aryChar(j)))
        Next
        y = aryCharString.ToString

        ' Lengths 4 through 9 are accepted. For example, "abc" (3) and "abcdefghij" (10) are both
        ' rejected, and an empty box (length 0) fails too.
        Dim z As String = TextBox1.Text
        ' Or evaluates both comparisons without short-circuiting, which does no harm here because
        ' both are plain length tests.
        If (z.Length < 4) Or (z.Length >= 10) Then
            ' The error box uses the run-time strings, with x as its text and y as its caption.
            MessageBox.Show(x, y, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Clearing the box and refocusing it lets the user retype without leaving the form.
            ' Nothing is saved on this path.
            TextBox1.Text = ""
            TextBox1.Focus()
        Else
            'Utilisé pour la suite
            Dim char_a As String = z.Replace("a", "d1")
            ' Each variable applies a single Replace to the original z, not to the previous
            ' result, so each one holds z with only one character expanded. For "abca", char_a is
            ' "d1bcd1" while char_b is "aa78ca". Replace is case-sensitive, so "A" is left alone.
            ' When z lacks the character, the variable equals z.
            Dim char_b As String = z.Replace("b", "a78")
            Dim char_c As String = z.Replace("c", "f101")
            Dim char_d As String = z.Replace("d", "eee1")
            Dim char_e As String = z.Replace("e", "bbb122")
            Dim char_f As String = z.Replace("f", "hhht001")
            Dim char_g As String = z.Replace("g", "aba123")
            Dim char_h As String = z.Replace("h", "087aj")
            Dim char_i As String = z.Replace("i", "hhi45")
            Dim char_j As String = z.Replace("j", "998kki")
            Dim char_k As String = z.Replace("k", "oko13w")
            Dim char_l As String = z.Replace("l", "ne128")
            Dim char_m As String = z.Replace("m", "03khf")
            Dim char_n As String = z.Replace("n", "pp339")
            Dim char_o As String = z.Replace("o", "nnpp2")
            Dim char_p As String = z.Replace("p", "88ytw")
            Dim char_q As String = z.Replace("q", "llde20")
            Dim char_r As String = z.Replace("r", "do45")
            Dim char_s As String = z.Replace("s", "ie874")
            Dim char_t As String = z.Replace("t", "00347v")
            Dim char_u As String = z.Replace("u", "ookje4")
            Dim char_v As String = z.Replace("v", "llkrte")
            Dim char_w As String = z.Replace("w", "9845kjdd")
            Dim char_x As String = z.Replace("x", "oopew9847")
            Dim char_y As String = z.Replace("y", "spdopa43")
            Dim char_z As String = z.Replace("z", "oopee845")
            Dim char_AntiSlash As String = z.Replace("\", "d1")
            Dim char_DexPG As String = z.Replace("]", "a78")
            Dim char_DexPD As String = z.Replace("[", "f101")
            Dim char_Plus As String = z.Replace("+", "eee1")
            Dim char_Egal As String = z.Replace("=", "bbb122")
            Dim char_Souli As String = z.Replace("_", "hhht001")
            Dim char_Tiret As String = z.Replace("-", "aba123")
            Dim char_PPFD As String = z.Replace(")", "087aj")
            Dim char_PPFG As String = z.Replace("(", "hhi45")
            Dim char_Etoil As String = z.Replace("*", "998kki")
            Dim char_Et As String = z.Replace("&", "oko13w")
            Dim char_Expos As String = z.Replace("^", "ne128")
            Dim char_Pourc As String = z.Replace("%", "03khf")
            Dim char_Dollar As String = z.Replace("$", "pp339")
            Dim char_DieS As String = z.Replace("#", "nnpp2")
            Dim char_Arob As String = z.Replace("@", "88ytw")
            Dim char_Excla As String = z.Replace("!", "llde20")
            Dim char_9 As String = z.Replace("9", "do45")
            Dim char_8 As String = z.Replace("8", "ie874")
            Dim char_7 As String = z.Replace("7", "00347v")
            Dim char_6 As String = z.Replace("6", "ookje4")
            Dim char_5 As String = z.Replace("5", "llkrte")
            Dim char_4 As String = z.Replace("4", "9845kjdd")
            Dim char_3 As String = z.Replace("3", "oopew9847")
            Dim char_2 As String = z.Replace("2", "spdopa43")
            Dim char_1 As String = z.Replace("1", "oopee845")
            Dim char_PG As String = z.Replace("{", "d1")
            Dim char_PD As String = z.Replace("}", "a78")
            Dim char_Tube As String = z.Replace("|", "f101")
            ' Chr(34) is the double-quote character, used here so no doubled quote is needed
            ' inside a string literal.
            Dim char_Guime As String = z.Replace(Chr(34), "eee1")
            Dim char_Apostro As String = z.Replace("'", "bbb122")
            Dim char_Slash As String = z.Replace("/", "hhht001")
            Dim char_Interr As String = z.Replace("?", "aba123")
            Dim char_Point As String = z.Replace(".", "087aj")
            Dim char_Virgule As String = z.Replace(",", "hhi45")
            Dim char_Sup As String = z.Replace(">", "998kki")
            Dim char_Inf As String = z.Replace("<", "oko13w")
            Dim char_BackQuote As String = z.Replace("`", "ne128")
            Dim char_florest As String = z.Replace("~", "03khf")

            'Génération de la clée
            Dim hash_z As Integer = char_z.GetHashCode
            ' Each value is String.GetHashCode of one variant. The letter hashes stay Integers,
            ' while the symbol and digit hashes below go through a string form.
            Dim hash_y As Integer = char_y.GetHashCode
            Dim hash_x As Integer = char_x.GetHashCode
            Dim hash_w As Integer = char_w.GetHashCode
            Dim hash_v As Integer = char_v.GetHashCode
            Dim hash_u As Integer = char_u.GetHashCode
            Dim hash_t As Integer = char_t.GetHashCode
            Dim hash_s As Integer = char_s.GetHashCode
            Dim hash_r As Integer = char_r.GetHashCode
            Dim hash_q As Integer = char_q.GetHashCode
            Dim hash_p As Integer = char_p.GetHashCode
            Dim hash_o As Integer = char_o.GetHashCode
            Dim hash_n As Integer = char_n.GetHashCode
            Dim hash_m As Integer = char_m.GetHashCode
            Dim hash_l As Integer = char_l.GetHashCode
            Dim hash_k As Integer = char_k.GetHashCode
            Dim hash_j As Integer = char_j.GetHashCode
            Dim hash_i As Integer = char_i.GetHashCode
            Dim hash_h As Integer = char_h.GetHashCode
            Dim hash_g As Integer = char_g.GetHashCode
            Dim hash_f As Integer = char_f.GetHashCode
            Dim hash_e As Integer = char_e.GetHashCode
            Dim hash_d As Integer = char_d.GetHashCode
            Dim hash_c As Integer = char_c.GetHashCode
            Dim hash_b As Integer = char_b.GetHashCode
            Dim hash_a As Integer = char_a.GetHashCode

            ' CStr gives the decimal text of the Integer hash, for example "-1234567". CDbl later
            ' parses it back to the same number, so these values enter the formula just as the
            ' Integer hashes do.
            Dim str_florest As String = CStr(char_florest.GetHashCode())
            Dim str_BackQuote As String = CStr(char_BackQuote.GetHashCode())
            Dim str_Inf As String = CStr(char_Inf.GetHashCode())
            ' char_Etoil and char_PPFG are each hashed twice, here and again as str_Etoil and
            ' str_PPFG. Each pair therefore holds equal values, and each of these two hashes
            ' appears in two different terms.
            Dim str_Etoil2 As String = CStr(char_Etoil.GetHashCode())
            Dim str_PPFG2 As String = CStr(char_PPFG.GetHashCode())
            Dim str_Point As String = CStr(char_Point.GetHashCode())
            Dim str_Interr As String = CStr(char_Interr.GetHashCode())
            Dim str_Slash As String = CStr(char_Slash.GetHashCode())
            Dim str_Apostro As String = CStr(char_Apostro.GetHashCode())
            Dim str_Guime As String = CStr(char_Guime.GetHashCode())
            Dim str_Tube As String = CStr(char_Tube.GetHashCode())
            Dim str_PD As String = CStr(char_PD.GetHashCode())
            Dim str_PG As String = CStr(char_PG.GetHashCode())
            Dim str_1 As String = CStr(char_1.GetHashCode())
            Dim str_2 As String = CStr(char_2.GetHashCode())
            Dim str_3 As String = CStr(char_3.GetHashCode())
            Dim str_4 As String = CStr(char_4.GetHashCode())
            Dim str_5 As String = CStr(char_5.GetHashCode())
            Dim str_6 As String = CStr(char_6.GetHashCode())
            Dim str_7 As String = CStr(char_7.GetHashCode())
            Dim str_8 As String = CStr(char_8.GetHashCode())
            Dim str_9 As String = CStr(char_9.GetHashCode())
            Dim str_Excla As String = CStr(char_Excla.GetHashCode())
            Dim str_Arob As String = CStr(char_Arob.GetHashCode())
            Dim str_DieS As String = CStr(char_DieS.GetHashCode())
            Dim str_Dollar As String = CStr(char_Dollar.GetHashCode())
            Dim str_Pourc As String = CStr(char_Pourc.GetHashCode())
            Dim str_Expos As String = CStr(char_Expos.GetHashCode())
            Dim str_Et As String = CStr(char_Et.GetHashCode())
            Dim str_Etoil As String = CStr(char_Etoil.GetHashCode())
            Dim str_PPFG As String = CStr(char_PPFG.GetHashCode())
            Dim str_PPFD As String = CStr(char_PPFD.GetHashCode())
            Dim str_Tiret As String = CStr(char_Tiret.GetHashCode())
            Dim str_Souli As String = CStr(char_Souli.GetHashCode())
            Dim str_Egal As String = CStr(char_Egal.GetHashCode())
            Dim str_Plus As String = CStr(char_Plus.GetHashCode())
            Dim str_DexPD As String = CStr(char_DexPD.GetHashCode())
            Dim str_DexPG As String = CStr(char_DexPG.GetHashCode())
            Dim str_AntiSlash As String = CStr(char_AntiSlash.GetHashCode())

            ' Each term multiplies five hashes, each divided by its own constant, and then divides
            ' by 10000. With Integer operands, VB's / already yields a Double, so nothing is
            ' truncated. The signs of the hashes decide the sign of the term. As a worked example,
            ' five hashes of 1,000,000 here give 1e30 divided by about 8.4e14, which is about
            ' 1.2e15, and then about 1.2e11 after the division by 10000.
            Dim cN1 As Double = (hash_t / 895 * hash_s / 896 * hash_r / 897 * CDbl(str_Point) / 1478 * CDbl(str_Interr) / 791) / 10000
            Dim cN2 As Double = (CDbl(str_PG) / 875 * CDbl(str_1) / 876 * CDbl(str_2) / 877 * CDbl(str_3) / 878 * hash_n / 1742) / 10000
            Dim cN3 As Double = (CDbl(str_Apostro) / 793 * CDbl(str_Guime) / 794 * CDbl(str_Tube) / 795 * hash_x / 891 * hash_w / 892) / 10000
            Dim cN4 As Double = (hash_j / 879 * hash_c / 886 * CDbl(str_9) / 884 * CDbl(str_Excla) / 885 * CDbl(str_Arob) / 886) / 10000
            ' A hash is at most about 2.1e9 in magnitude, so five of them multiply to at most
            ' about 4.6e46, well inside Double range. No term can overflow to infinity.
            Dim cN5 As Double = (CDbl(str_Inf) / 787 * CDbl(str_Etoil2) / 274 * CDbl(str_PPFG2) / 1587 * hash_g / 882 * hash_f / 883) / 10000
            Dim cN6 As Double = (CDbl(str_PPFG) / 893 * CDbl(str_PPFD) / 894 * CDbl(str_Tiret) / 895 * hash_l / 877 * hash_k / 878) / 10000
            Dim cN7 As Double = (hash_i / 880 * hash_h / 1745 * CDbl(str_Plus) / 898 * CDbl(str_DexPD) / 1740 * CDbl(str_DexPG) / 1741) / 10000
            Dim cN8 As Double = (CDbl(str_4) / 879 * CDbl(str_5) / 880 * CDbl(str_6) / 1745 * CDbl(str_7) / 882 * hash_m / 876) / 10000
            Dim cN9 As Double = (hash_v / 893 * hash_u / 1894 * CDbl(str_Dollar) / 888 * CDbl(str_Pourc) / 874 * CDbl(str_Expos) / 890) / 10000
            Dim cN10 As Double = (CDbl(str_Et) / 891 * CDbl(str_Etoil) / 892 * hash_e / 884 * hash_d / 885 * CDbl(str_DieS) / 887) / 10000
            Dim cN11 As Double = (CDbl(str_Souli) / 896 * CDbl(str_Egal) / 897 * CDbl(str_AntiSlash) / 1742 * hash_b / 887 * hash_a / 888) / 10000
            Dim cN12 As Double = (CDbl(str_florest) / 785 * CDbl(str_BackQuote) / 451 * hash_p / 1740 * hash_o / 1741 * CDbl(str_PD) / 796) / 10000
            Dim cN13 As Double = (CDbl(str_Slash) / 792 * CDbl(str_8) / 883 * hash_q / 898 * hash_z / 874 * hash_y / 890) / 10000

            ' Across the thirteen terms, each of the 26 letter hashes is used exactly once. Their
            ' sum is scaled down by a further 10000.
            Dim cF As Double = (cN1 + cN2 + cN3 + cN4 + cN5 + cN6 + cN7 + cN8 + cN9 + cN10 + cN11 + cN12 + cN13) / 10000

            ' Double.GetHashCode folds the 64-bit value into an Integer, and ToString gives its
            ' decimal text, possibly with a leading minus sign. This text is what gets stored as
            ' the passcode.
            Dim str_pass As String = cF.GetHashCode().ToString

            'Sauvegarde du passcode
            My.Settings.Pass = str_pass
            My.Settings.FS = 1
            ' Save writes both Pass and FS to the user settings, so they are still present the
            ' next time the application starts.
            My.Settings.Save()


            If str_pass = My.Settings.Pass Then
                ' Form1 is shown through its default instance before this form is hidden. Hide
                ' keeps Form3 loaded rather than closing or disposing it.
                Form1.Show()
                Me.Hide()
            Else
                ' Same reset as the length-failure branch: the error box with x and y, then the
                ' text box is cleared and refocused.
                MessageBox.Show(x, y, MessageBoxButtons.OK, MessageBoxIcon.Error)
                TextBox1.Text = ""
                TextBox1.Focus()
            End If
        End If
    End Sub

End Class
