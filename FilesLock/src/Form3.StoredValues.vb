' Keeps a few values for Form3 in the assembly's machine-level isolated storage, each in a small
' file whose name is built at run time from integer arrays instead of a string literal. protsave
' and ursave write the folder to lock and the text of TextBox1. protfolder, urret and licret each
' read the first line of a file back into My.Settings and save the settings. Each writer and its
' reader (protsave with protfolder, ursave with urret) build their names from identical arrays, so
' what one writes the other finds. The readers swallow exceptions from opening and reading, so a
' missing file leaves the settings as they were.
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.IO.IsolatedStorage


Imports Microsoft.Win32
Imports System.Security.Permissions


Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' ursave saves the Text of this field, so it must refer to a control before ursave runs. If it
    ''' is Nothing, reading Text throws inside ursave's Try and nothing is written.
    ''' </summary>
    Friend WithEvents TextBox1 As TextBox


    ''' <summary>
    ''' Restores My.Settings.FolderToLock from the file that protsave writes. Its array values match
    ''' protsave's element for element, so both build the same name. Changing one method without the
    ''' other breaks the round trip.
    ''' </summary>
    Sub protfolder()

        Dim fol As String = ""


        ' Each element is a running total: a starting value, ten positive additions and a final
        ' negative one. The final total is used as a UTF-16 character code.
        Dim folder(5) As Integer

        folder(0) = 13361
        folder(1) = 1506
        folder(2) = 10739
        folder(3) = 3268
        folder(4) = 26612
        folder(5) = 14698

        folder(0) += 4641
        folder(1) += 32290
        folder(2) += 32605
        folder(3) += 29924
        folder(4) += 3545
        folder(5) += 26317

        folder(0) += 32549
        folder(1) += 24691
        folder(2) += 16830
        folder(3) += 16810
        folder(4) += 31790
        folder(5) += 27836

        folder(0) += 3569
        folder(1) += 6182
        folder(2) += 7356
        folder(3) += 8010
        folder(4) += 14561
        folder(5) += 20930

        folder(0) += 14817
        folder(1) += 32305
        folder(2) += 15461
        folder(3) += 7374
        folder(4) += 13625
        folder(5) += 24306

        folder(0) += 26888
        folder(1) += 21620
        folder(2) += 22232
        folder(3) += 7327
        folder(4) += 21411
        folder(5) += 2041

        folder(0) += 18305
        folder(1) += 31040
        folder(2) += 16690
        folder(3) += 1856
        folder(4) += 31512
        folder(5) += 11892

        folder(0) += 1248
        folder(1) += 6288
        folder(2) += 8026
        folder(3) += 29020
        folder(4) += 1124
        folder(5) += 15254

        folder(0) += 25292
        folder(1) += 28084
        folder(2) += 22160
        folder(3) += 7598
        folder(4) += 10225
        folder(5) += 31811

        folder(0) += 12327
        folder(1) += 9054
        folder(2) += 30912
        folder(3) += 6262
        folder(4) += 4848
        folder(5) += 11043

        folder(0) += 20053
        folder(1) += 22856
        folder(2) += 29448
        folder(3) += 28017
        folder(4) += 231
        folder(5) += 29028

        ' ChrW accepts only totals from -32768 to 65535 and throws ArgumentException outside that
        ' range. The name is built outside the Try, so such an error would reach the caller.
        folder(0) += -172938
        folder(1) += -215814
        folder(2) += -212413
        folder(3) += -145366
        folder(4) += -159387
        folder(5) += -215040


        Dim builder As StringBuilder
        ' Capacity and maximum capacity are both 6, one slot per array element. Appending a
        ' seventh character would throw ArgumentOutOfRangeException.
        builder = New StringBuilder(6, 6)


        For i As Integer = 0 To folder.Length - 1

            ' Characters are appended in array order, so element 0 becomes the first character of
            ' the file name.
            builder.Append(ChrW(folder(i)))
        Next

        fol = builder.ToString()


        Dim isoFile As IsolatedStorageFile
        Dim isoStream As IsolatedStorageFileStream
        Dim reader As StreamReader

        Dim textLine As String


        Try


            isoFile = IsolatedStorageFile.GetMachineStoreForAssembly()
            ' FileMode.Open throws when the file does not exist, for example before protsave has
            ' ever run. The Catch then leaves the settings unchanged.
            isoStream = New IsolatedStorageFileStream(fol, FileMode.Open, isoFile)
            reader = New StreamReader(isoStream)

            ' Only the first line is read. protsave writes with Write and adds no line break, so a
            ' one-line path comes back whole. On an empty file ReadLine returns Nothing, and VB's
            ' = treats Nothing as equal to "", so the settings are not touched.
            textLine = reader.ReadLine
            reader.Close()


            If (textLine = "") Then

            Else

                ' Any non-empty first line replaces FolderToLock. Its contents are not checked.
                My.Settings.FolderToLock = textLine
                ' FS is set to 0 each time a folder is restored, and Save persists both values
                ' together.
                My.Settings.FS = 0
                My.Settings.Save()

            End If

        Catch e As Exception


        End Try

    End Sub



    ''' <summary>
    ''' Stores the folder chosen in the main window in the file that protfolder reads back.
    ''' </summary>
    Sub protsave(ByVal folderToLock As String)

        ' The name built below must stay identical to the one protfolder builds, or the folder
        ' saved here is never read back.
        Dim fol As String = ""


        Dim folder(5) As Integer

        folder(0) = 13361
        folder(1) = 1506
        folder(2) = 10739
        folder(3) = 3268
        folder(4) = 26612
        folder(5) = 14698

        folder(0) += 4641
        folder(1) += 32290
        folder(2) += 32605
        folder(3) += 29924
        folder(4) += 3545
        folder(5) += 26317

        folder(0) += 32549
        folder(1) += 24691
        folder(2) += 16830
        folder(3) += 16810
        folder(4) += 31790
        folder(5) += 27836

        folder(0) += 3569
        folder(1) += 6182
        folder(2) += 7356
        folder(3) += 8010
        folder(4) += 14561
        folder(5) += 20930

        folder(0) += 14817
        folder(1) += 32305
        folder(2) += 15461
        folder(3) += 7374
        folder(4) += 13625
        folder(5) += 24306

        folder(0) += 26888
        folder(1) += 21620
        folder(2) += 22232
        folder(3) += 7327
        folder(4) += 21411
        folder(5) += 2041

        folder(0) += 18305
        folder(1) += 31040
        folder(2) += 16690
        folder(3) += 1856
        folder(4) += 31512
        folder(5) += 11892

        folder(0) += 1248
        folder(1) += 6288
        folder(2) += 8026
        folder(3) += 29020
        folder(4) += 1124
        folder(5) += 15254

        folder(0) += 25292
        folder(1) += 28084
        folder(2) += 22160
        folder(3) += 7598
        folder(4) += 10225
        folder(5) += 31811

        folder(0) += 12327
        folder(1) += 9054
        folder(2) += 30912
        folder(3) += 6262
        folder(4) += 4848
        folder(5) += 11043

        folder(0) += 20053
        folder(1) += 22856
        folder(2) += 29448
        folder(3) += 28017
        folder(4) += 231
        folder(5) += 29028

        folder(0) += -172938
        folder(1) += -215814
        folder(2) += -212413
        folder(3) += -145366
        folder(4) += -159387
        folder(5) += -215040


        Dim builder As StringBuilder
        builder = New StringBuilder(6, 6)


        For i As Integer = 0 To folder.Length - 1

            builder.Append(ChrW(folder(i)))
        Next

        fol = builder.ToString()


        Dim isoFile As IsolatedStorageFile
        ' This is the same machine store that protfolder opens, so the file written here is the
        ' one it reads.
        isoFile = IsolatedStorageFile.GetMachineStoreForAssembly

        ' FileMode.Create overwrites any existing file, so only the latest folder is kept. Nothing
        ' here is inside a Try, so a failure to open or write reaches the caller.
        Dim isoStream As New IsolatedStorageFileStream(fol, FileMode.Create, isoFile)
        Dim writer As New StreamWriter(isoStream)
        ' Write adds no newline. Closing the writer flushes it and also closes the isolated
        ' storage stream beneath it.
        writer.Write(folderToLock)
        writer.Close()

    End Sub



    ''' <summary>
    ''' Saves TextBox1.Text under the name that urret reads. Its arrays equal urret's and differ
    ''' from the protfolder pair, so this value lives in a separate file.
    ''' </summary>
    Sub ursave()

        Dim fol As String = ""

        Dim folder(5) As Integer

        ' This uses the same scheme as protfolder: a starting value, ten additions and one
        ' negative correction per element, turned into six characters.
        folder(0) = 13841
        folder(1) = 8658
        folder(2) = 15332
        folder(3) = 1631
        folder(4) = 2759
        folder(5) = 2104

        folder(0) += 3420
        folder(1) += 27965
        folder(2) += 2209
        folder(3) += 10894
        folder(4) += 14571
        folder(5) += 24

        folder(0) += 10163
        folder(1) += 32169
        folder(2) += 2278
        folder(3) += 9605
        folder(4) += 9107
        folder(5) += 16600

        folder(0) += 10540
        folder(1) += 23669
        folder(2) += 14267
        folder(3) += 22716
        folder(4) += 26285
        folder(5) += 3499

        folder(0) += 31534
        folder(1) += 19546
        folder(2) += 2089
        folder(3) += 4468
        folder(4) += 8031
        folder(5) += 6255

        folder(0) += 9274
        folder(1) += 15762
        folder(2) += 5710
        folder(3) += 19715
        folder(4) += 6293
        folder(5) += 3961

        folder(0) += 25588
        folder(1) += 10561
        folder(2) += 1677
        folder(3) += 18110
        folder(4) += 7905
        folder(5) += 10630

        folder(0) += 30937
        folder(1) += 972
        folder(2) += 25636
        folder(3) += 15288
        folder(4) += 5782
        folder(5) += 16089

        folder(0) += 17003
        folder(1) += 3545
        folder(2) += 1936
        folder(3) += 11032
        folder(4) += 24683
        folder(5) += 10972

        folder(0) += 28093
        folder(1) += 23088
        folder(2) += 25218
        folder(3) += 22967
        folder(4) += 6154
        folder(5) += 13294

        folder(0) += 21403
        folder(1) += 29369
        folder(2) += 21082
        folder(3) += 5686
        folder(4) += 5459
        folder(5) += 7966

        folder(0) += -201679
        folder(1) += -195190
        folder(2) += -117388
        folder(3) += -142012
        folder(4) += -116932
        folder(5) += -91278


        Dim builder As StringBuilder
        builder = New StringBuilder(6, 6)


        For i As Integer = 0 To folder.Length - 1

            builder.Append(ChrW(folder(i)))
        Next

        fol = builder.ToString()


        Dim isoFile As IsolatedStorageFile

        isoFile = IsolatedStorageFile.GetMachineStoreForAssembly

        Try

            ' Any existing copy is deleted first. An error here, such as the file not existing on
            ' the first save, is swallowed so the write below still runs.
            isoFile.DeleteFile(fol)

        Catch axx As Exception

        End Try


        Try

            ' Create would also overwrite an existing file. Every failure while opening or writing
            ' is swallowed, so the caller gets no sign that nothing was saved.
            Dim isoStream As New IsolatedStorageFileStream(fol, FileMode.Create, isoFile)
            Dim writer As New StreamWriter(isoStream)
            writer.Write(TextBox1.Text)
            writer.Close()

        Catch ex As Exception

        End Try

    End Sub





    ''' <summary>
    ''' Counterpart of ursave: reads the first line of that file into My.Settings.ur.
    ''' </summary>
    Sub urret()

        Dim fol As String = ""


        Dim folder(5) As Integer

        ' These start values and additions must stay equal to ursave's, or urret opens a file that
        ' was never written.
        folder(0) = 13841
        folder(1) = 8658
        folder(2) = 15332
        folder(3) = 1631
        folder(4) = 2759
        folder(5) = 2104

        folder(0) += 3420
        folder(1) += 27965
        folder(2) += 2209
        folder(3) += 10894
        folder(4) += 14571
        folder(5) += 24

        folder(0) += 10163
        folder(1) += 32169
        folder(2) += 2278
        folder(3) += 9605
        folder(4) += 9107
        folder(5) += 16600

        folder(0) += 10540
        folder(1) += 23669
        folder(2) += 14267
        folder(3) += 22716
        folder(4) += 26285
        folder(5) += 3499

        folder(0) += 31534
        folder(1) += 19546
        folder(2) += 2089
        folder(3) += 4468
        folder(4) += 8031
        folder(5) += 6255

        folder(0) += 9274
        folder(1) += 15762
        folder(2) += 5710
        folder(3) += 19715
        folder(4) += 6293
        folder(5) += 3961

        folder(0) += 25588
        folder(1) += 10561
        folder(2) += 1677
        folder(3) += 18110
        folder(4) += 7905
        folder(5) += 10630

        folder(0) += 30937
        folder(1) += 972
        folder(2) += 25636
        folder(3) += 15288
        folder(4) += 5782
        folder(5) += 16089

        folder(0) += 17003
        folder(1) += 3545
        folder(2) += 1936
        folder(3) += 11032
        folder(4) += 24683
        folder(5) += 10972

        folder(0) += 28093
        folder(1) += 23088
        folder(2) += 25218
        folder(3) += 22967
        folder(4) += 6154
        folder(5) += 13294

        folder(0) += 21403
        folder(1) += 29369
        folder(2) += 21082
        folder(3) += 5686
        folder(4) += 5459
        folder(5) += 7966

        folder(0) += -201679
        folder(1) += -195190
        folder(2) += -117388
        folder(3) += -142012
        folder(4) += -116932
        folder(5) += -91278


        Dim builder As StringBuilder
        builder = New StringBuilder(6, 6)

        For i As Integer = 0 To folder.Length - 1

            builder.Append(ChrW(folder(i)))
        Next

        fol = builder.ToString()


        Dim isoFile As IsolatedStorageFile
        Dim isoStream As IsolatedStorageFileStream
        Dim reader As StreamReader


        Dim textLine As String


        Try

            isoFile = IsolatedStorageFile.GetMachineStoreForAssembly()
            ' A missing file throws here and is caught, leaving ur and potr unchanged.
            isoStream = New IsolatedStorageFileStream(fol, FileMode.Open, isoFile)
            reader = New StreamReader(isoStream)

            textLine = reader.ReadLine
            reader.Close()


            ' An empty file or an empty first line yields Nothing or "", and both compare equal to
            ' "" here, so the settings stay as they are.
            If (textLine = "") Then

            Else

                My.Settings.ur = textLine
                ' potr is set to 0 each time ur is restored, and Save persists both together.
                My.Settings.potr = 0
                My.Settings.Save()

            End If


        Catch e As Exception


        End Try

    End Sub


    ''' <summary>
    ''' Reads the first line of a seven-character isolated storage file into My.Settings.LicKey,
    ''' following the same pattern as protfolder.
    ''' </summary>
    Sub licret()

        Dim fol As String = ""


        ' This array has seven elements, so the builder below is sized 7 and 7 to match. Adding an
        ' element means raising both numbers.
        Dim folder(6) As Integer

        folder(0) = 14373
        folder(1) = 23944
        folder(2) = 10840
        folder(3) = 24559
        folder(4) = 12867
        folder(5) = 19569
        folder(6) = 19229

        folder(0) += 9571
        folder(1) += 6622
        folder(2) += 24567
        folder(3) += 23230
        folder(4) += 7204
        folder(5) += 14320
        folder(6) += 9476

        folder(0) += 15120
        folder(1) += 17666
        folder(2) += 22296
        folder(3) += 5255
        folder(4) += 14036
        folder(5) += 24334
        folder(6) += 7218

        folder(0) += 22973
        folder(1) += 16102
        folder(2) += 32767
        folder(3) += 19755
        folder(4) += 19888
        folder(5) += 1975
        folder(6) += 3028

        folder(0) += 31251
        folder(1) += 19453
        folder(2) += 6908
        folder(3) += 20411
        folder(4) += 15476
        folder(5) += 17625
        folder(6) += 12712

        folder(0) += 17458
        folder(1) += 227
        folder(2) += 12374
        folder(3) += 27160
        folder(4) += 14956
        folder(5) += 3796
        folder(6) += 18147

        folder(0) += 11918
        folder(1) += 30966
        folder(2) += 17075
        folder(3) += 8978
        folder(4) += 24545
        folder(5) += 2970
        folder(6) += 11824

        folder(0) += 12447
        folder(1) += 6259
        folder(2) += 19076
        folder(3) += 4826
        folder(4) += 3245
        folder(5) += 7010
        folder(6) += 23715

        folder(0) += 27375
        folder(1) += 15186
        folder(2) += 17411
        folder(3) += 14674
        folder(4) += 29810
        folder(5) += 22102
        folder(6) += 2444

        folder(0) += 27960
        folder(1) += 29311
        folder(2) += 6456
        folder(3) += 27408
        folder(4) += 9836
        folder(5) += 6364
        folder(6) += 28274

        folder(0) += 22449
        folder(1) += 19421
        folder(2) += 21968
        folder(3) += 25086
        folder(4) += 26385
        folder(5) += 9202
        folder(6) += 28216

        folder(0) += -212787
        folder(1) += -185052
        folder(2) += -191639
        folder(3) += -201296
        folder(4) += -178148
        folder(5) += -129170
        folder(6) += -164167


        Dim builder As StringBuilder
        ' With capacity and maximum both at 7, the name must be exactly as long as the array. An
        ' eighth append would throw.
        builder = New StringBuilder(7, 7)

        For i As Integer = 0 To folder.Length - 1

            builder.Append(ChrW(folder(i)))
        Next

        fol = builder.ToString()


        Dim isoFile As IsolatedStorageFile
        Dim isoStream As IsolatedStorageFileStream
        Dim reader As StreamReader


        Dim textLine As String


        Try


            isoFile = IsolatedStorageFile.GetMachineStoreForAssembly
            ' If the file is absent or cannot be opened, the Catch below leaves LicKey as it was.
            isoStream = New IsolatedStorageFileStream(fol, FileMode.Open, isoFile)

            reader = New StreamReader(isoStream)
            textLine = reader.ReadLine

            reader.Close()

            ' Unlike the other readers, this one only writes LicKey and resets no companion
            ' setting. An empty or Nothing line leaves the stored key in place.
            If (textLine = "") Then

            Else

                My.Settings.LicKey = textLine
                My.Settings.Save()

            End If


        Catch e As Exception

        End Try

    End Sub


End Class
