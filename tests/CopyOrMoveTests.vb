''' <summary>
''' COPY / MOVE to Destination Folders and the summary report, after Find Photos as the program
''' runs them.
''' </summary>
Public Class CopyOrMoveTests

    ''' <summary>
    ''' Length + 1 skips the separator after strFolder, so a file comes out as "sub/b1.jpg" rather
    ''' than "/sub/b1.jpg"; ordinal sorting fixes the order the expected arrays use.
    ''' </summary>
    Private Shared Function FilesUnder(strFolder As String) As String()
        Return Directory.GetFiles(strFolder, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(strFolder.Length + 1)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' Opens the detailed report through its button and returns the text it placed in the shared
    ''' error-message window; the dialog itself is only captured, not read.
    ''' </summary>
    Private Shared Function SummaryReport(frm As frmPhotoMove) As String
        DialogsDuring(Sub() CallPrivate(frm, "cmdDetailedReport_Click", Nothing, EventArgs.Empty))
        Return PhotoMove.My.MyProject.Forms.frmErrorMsg.txtErrorMsg.Text
    End Function

    <Fact>
    Public Sub CopyPlacesTheFilesInYearMonthDayFoldersAndTheReportShowsOneRowALine()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "IMG_7583.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "sub", "b1.jpg"), "NIKON D90", "2014:01:02 12:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strOut)
        FindPhotos(frm)

        ' With the default structure and underscores, a photo taken 2013:09:16 lands in
        ' 2013/2013_09/2013_09_16, and the source files stay where they were.
        CallPrivate(frm, "ClickTheCopyButton")

        Assert.Equal({"2013/2013_09/2013_09_16/IMG_7583.jpg", "2014/2014_01/2014_01_02/b1.jpg"}, FilesUnder(strOut))
        Assert.Equal({"IMG_7583.jpg", "sub/b1.jpg"}, FilesUnder(strIn))
        Assert.Equal("2", frm.lblMoveOrCopyCount.Text)
        ' Rows are split on CRLF; the first is the header, and sub/b1.jpg comes before
        ' IMG_7583.jpg because that is the order the report lists them in, not an alphabetical
        ' one.
        Dim strRows() As String = SummaryReport(frm).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal("Action", strRows(0).Split(" "c)(0))
        Assert.StartsWith("Copied " & vbTab & strIn & "/sub/b1.jpg", strRows(1))
        Assert.StartsWith("Copied " & vbTab & strIn & "/IMG_7583.jpg", strRows(2))
        ' Aligned: every column starts at the same place on each row.
        Assert.Equal(strRows(0).IndexOf("Destination File"), strRows(1).IndexOf(strOut))
        Assert.Equal(strRows(1).IndexOf(strOut), strRows(2).IndexOf(strOut))
        ' No lone LF may remain inside a row, so each file really takes exactly one line.
        Assert.DoesNotContain(vbLf, String.Join("", strRows))
    End Sub

    <Fact>
    Public Sub MoveEmptiesTheInputFolderIntoCameraFoldersWithDashes()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "IMG_1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "IMG_2.jpg"), "NIKON D90", "2013:09:16 11:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strOut)
        ' Index 2 adds a camera-model folder below the day, and with dashes 2013_09 becomes
        ' 2013-09; a model name with spaces is kept as the folder name.
        frm.cboStructure.SelectedIndex = 2 'Yr, Mo, Day, Camera Model
        frm.chkUseDashes.Checked = True
        FindPhotos(frm)

        CallPrivate(frm, "ClickTheMoveButton")

        Assert.Equal({"2013/2013-09/2013-09-16/Canon EOS 7D/IMG_1.jpg", "2013/2013-09/2013-09-16/NIKON D90/IMG_2.jpg"}, FilesUnder(strOut))
        Assert.Empty(FilesUnder(strIn))
        ' After the move the input folder is empty and the Move button ends disabled.
        Assert.False(frm.cmdMove.Enabled)
    End Sub

    <Fact>
    Public Sub DuplicatesFollowTheRuleAndTheChosenAction()
        Dim strIn As String = NewTestFolder()
        Dim strPhoto As String = Path.Combine(strIn, "IMG_1.jpg")
        MakePhoto(strPhoto, "Canon EOS 7D", "2013:09:16 10:00:00")
        ' A single Find serves every case; only the destination, duplicates folder, rule and
        ' action change between cases, each on a fresh output folder.
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, "")
        FindPhotos(frm)
        Dim bytPhoto() As Byte = File.ReadAllBytes(strPhoto)
        Dim bytOther() As Byte = {1, 2, 3}

        ' Rule (strict or by name), what stands in the destination already, action, and the
        ' files of the output and duplicates folders afterwards with their contents.
        For Each tplCase In {
                Tuple.Create(False, bytOther, 0, "D/IMG_1.jpg=other"),
                Tuple.Create(False, bytOther, 1, "D/IMG_1-Duplicate00001.jpg=photo D/IMG_1.jpg=other"),
                Tuple.Create(False, bytOther, 2, "D/IMG_1.jpg=photo"),
                Tuple.Create(False, bytOther, 3, "dup/IMG_1-Duplicate00001.jpg=photo dup/IMG_1.jpg=other D/IMG_1.jpg=other"),
                Tuple.Create(True, bytOther, 0, "D/IMG_1-Duplicate00001.jpg=photo D/IMG_1.jpg=other"),
                Tuple.Create(True, bytPhoto, 0, "D/IMG_1.jpg=photo"),
                Tuple.Create(True, bytPhoto, 1, "D/IMG_1-Duplicate00001.jpg=photo D/IMG_1.jpg=photo")}
            ' Reading the table: by name, any existing IMG_1.jpg counts as a duplicate, and
            ' actions 0 to 3 keep the old file, add an -Duplicate00001 copy, overwrite it, or send
            ' the copy to the duplicates folder, renamed past the IMG_1.jpg already there. Strict
            ' compares contents, so a file with other bytes is still copied under a new name even
            ' with action 0, while identical bytes are skipped under action 0 and copied under
            ' action 1.
            Dim strOut As String = NewTestFolder()
            Dim strDay As String = Path.Combine(strOut, "out", "2013", "2013_09", "2013_09_16")
            Directory.CreateDirectory(strDay)
            ' The day folder is made in advance holding IMG_1.jpg with either other bytes or the
            ' photo's own bytes, so every case meets a name collision.
            File.WriteAllBytes(Path.Combine(strDay, "IMG_1.jpg"), tplCase.Item2)
            Directory.CreateDirectory(Path.Combine(strOut, "dup"))
            ' The duplicates folder always holds an IMG_1.jpg too, so a copy sent there must
            ' itself be renamed.
            File.WriteAllBytes(Path.Combine(strOut, "dup", "IMG_1.jpg"), bytOther)
            frm.txtOutputDir.Text = Path.Combine(strOut, "out")
            frm.txtSendDuplicatesHere.Text = Path.Combine(strOut, "dup")
            frm.rbStrict.Checked = tplCase.Item1
            frm.rbByFilename.Checked = Not tplCase.Item1
            frm.cboCollisionAction.SelectedIndex = tplCase.Item3

            CallPrivate(frm, "ClickTheCopyButton")

            ' Duplicates-folder files are listed only for action 3; the day path is shortened to D
            ' and each file is labelled by whether its bytes equal the photo. The ordinal sort
            ' puts dup/ before out/, and IMG_1-Duplicate00001.jpg before IMG_1.jpg because "-"
            ' precedes ".", which fixes the order of the expected strings.
            Dim strFound As String = String.Join(" ", FilesUnder(strOut).Where(Function(f) Not f.StartsWith("dup/") OrElse tplCase.Item3 = 3).Select(
                Function(f) f.Replace("out/2013/2013_09/2013_09_16", "D") & "=" & If(File.ReadAllBytes(Path.Combine(strOut, f)).SequenceEqual(bytPhoto), "photo", "other")))
            Assert.Equal(tplCase.Item4, strFound)
        Next
    End Sub

    <Fact>
    Public Sub AFileWithoutExifDateFollowsItsOption()
        Dim strIn As String = NewTestFolder()
        Dim strPhoto As String = Path.Combine(strIn, "NoDate.jpg")
        ' No date is given, so the file has no Exif date; its last-write time is set so the
        ' file-date option has a known day to use.
        MakePhoto(strPhoto, "NIKON D90")
        File.SetLastWriteTime(strPhoto, New Date(2015, 3, 4, 12, 0, 0))
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, "")
        FindPhotos(frm)

        ' Neither option leaves the file where it is; the file date files it under the day taken
        ' from its write time; the alternate folder puts it straight into noexif with no date
        ' folders.
        For Each tplCase In {Tuple.Create(False, False, ""), Tuple.Create(True, False, "out/2015/2015_03/2015_03_04/NoDate.jpg"), Tuple.Create(False, True, "noexif/NoDate.jpg")}
            Dim strOut As String = NewTestFolder()
            ' Only noexif exists beforehand; the out folder is left for the run to create.
            Directory.CreateDirectory(Path.Combine(strOut, "noexif"))
            frm.txtOutputDir.Text = Path.Combine(strOut, "out")
            frm.txtNoExif.Text = Path.Combine(strOut, "noexif")
            frm.chkUseFileDate.Checked = tplCase.Item1
            frm.chkUseAlternateFolder.Checked = tplCase.Item2

            CallPrivate(frm, "ClickTheCopyButton")

            Assert.Equal(tplCase.Item3, String.Join(" ", FilesUnder(strOut)))
        Next
    End Sub

    <Fact>
    Public Sub UntickedModelsAndExtensionsAreLeftAlone()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "canon.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "canon.jpeg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "nikon.jpg"), "NIKON D90", "2013:09:16 10:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strOut)
        FindPhotos(frm)
        ' List entries carry their counts, so an entry is found by its full text, such as ".jpeg
        ' (1)"; unticking it leaves those files out of the move.
        frm.lbExt.SetItemChecked(frm.lbExt.Items.IndexOf(".jpeg (1)"), False)
        frm.lbModel.SetItemChecked(frm.lbModel.Items.IndexOf("NIKON D90 (1)"), False)

        CallPrivate(frm, "ClickTheMoveButton")

        ' Only canon.jpg is both a ticked extension and a ticked model, so the other two stay in
        ' the input folder.
        Assert.Equal({"2013/2013_09/2013_09_16/canon.jpg"}, FilesUnder(strOut))
        Assert.Equal({"canon.jpeg", "nikon.jpg"}, FilesUnder(strIn))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeCopiedIsReportedAndTheRunGoesOn()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "gone.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "kept.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strOut)
        FindPhotos(frm)
        ' gone.jpg is deleted after Find has listed it, so the copy meets a listed file that can't
        ' be read.
        File.Delete(Path.Combine(strIn, "gone.jpg"))

        CallPrivate(frm, "ClickTheCopyButton")

        Assert.Equal({"2013/2013_09/2013_09_16/kept.jpg"}, FilesUnder(strOut))
        ' The failure shows as an Error row in the report and as a line in the shared strErrorInfo
        ' text, while kept.jpg is still copied.
        Assert.Contains("Error: ", SummaryReport(frm))
        Assert.Contains("Error reading this file: " & strIn & "/gone.jpg", strErrorInfo)
    End Sub

    <Fact>
    Public Sub CancelStopsTheCopy()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "IMG_1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strOut)
        FindPhotos(frm)
        ' Cancel is pressed before Copy; the copy must then do nothing, report the stop and leave
        ' blnCancelCopyOrMove false again.
        CallPrivate(frm, "cmdCancelCopyOrMove_Click", Nothing, EventArgs.Empty)

        CallPrivate(frm, "cmdCopy_Click", Nothing, EventArgs.Empty)

        Assert.Empty(FilesUnder(strOut))
        Assert.Equal(" File Operation Terminated By User", frm.lblMoveOrCopyDesc.Text)
        Assert.False(blnCancelCopyOrMove)
    End Sub

End Class
