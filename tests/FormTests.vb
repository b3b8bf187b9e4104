Imports System.Reflection

''' <summary>
''' The main form's options, lists, report windows and the free edition's limits.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Whether the control itself is set to show; Visible also needs the form on screen, and the
    ''' form is never shown here since its Load holds the licence check.
    ''' </summary>
    Private Shared Function IsSetToShow(ctl As Control) As Boolean
        ' The field is looked up on the base Control type, so the same call works for labels, text
        ' boxes and buttons; GetValue returns Object, which is converted to Boolean on return.
        Return GetType(Control).GetField("is_visible", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ctl)
    End Function

    <Fact>
    Public Sub OptionsAreSavedAsTheyChange()
        ' Settings are reset first so every value asserted below comes from the changes made here.
        PhotoMove.My.Settings.Reset()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        Dim strFolder As String = NewTestFolder()

        frm.txtInputDir.Text = Path.Combine(strFolder, "in")
        frm.txtOutputDir.Text = Path.Combine(strFolder, "out")
        frm.txtNoExif.Text = Path.Combine(strFolder, "noexif")
        frm.txtSendDuplicatesHere.Text = Path.Combine(strFolder, "dups")
        frm.cboStructure.SelectedIndex = 1
        frm.cboCollisionAction.SelectedIndex = 3
        frm.chkUseFileDate.Checked = True
        frm.chkUseAlternateFolder.Checked = True
        frm.chkAlwaysShowReportCopyMove.Checked = True
        frm.chkIncludeSubfolders.Checked = False
        frm.chkNoSeparator.Checked = True
        frm.rbStrict.Checked = True
        ' Reload rereads the stored settings, so the asserts pass only if each change was saved as
        ' it happened, not just held in memory.
        PhotoMove.My.Settings.Reload()

        With PhotoMove.My.Settings
            Assert.Equal({"in", "out", "noexif", "dups"}, {.InputDir, .OutputDir, .NoExifDir, .SendDuplicatesHere}.Select(Function(s) Path.GetFileName(s)))
            Assert.Equal(strFolder, Path.GetDirectoryName(.InputDir))
            ' Box index 1 is stored as StructureCboboxIndex 10, while the collision action index
            ' is stored unchanged as 3.
            Assert.Equal({10, 3}, {.StructureCboboxIndex, .CollisionActionIndex})
            ' ckInvalidFileDate is False although chkUseFileDate was ticked, because ticking the
            ' alternate folder afterwards unticks it; UseDashes stays False since it was never
            ' ticked.
            Assert.Equal({False, True, True, False, True, False, True}, {.ckInvalidFileDate, .ckInvalidAltFolder, .chkAlwaysShowReportCopyMove, .chkIncludeSubfolders, .NoSeparator, .UseDashes, .rbEnableStrictDuplicateChecking})
        End With
        Assert.False(frm.chkUseFileDate.Checked)
    End Sub

    <Fact>
    Public Sub UncheckAllThenCheckAllOnBothTabs()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        ' Each of the four lists gets two ticked entries.
        For Each lbList In {frm.lbExt, frm.lbExtNoDate, frm.lbModel, frm.lbModelNoDate}
            lbList.Items.Add("item (1)", True)
            lbList.Items.Add("other (2)", True)
        Next

        ' The extension button unticks both extension lists, valid and invalid, but not the model
        ' lists, and its caption turns to Check All; the model button then does the same for the
        ' model lists.
        CallPrivate(frm, "cmdCheckExt_Click", Nothing, EventArgs.Empty)
        Assert.Equal({0, 0, 2, 2}, {frm.lbExt, frm.lbExtNoDate, frm.lbModel, frm.lbModelNoDate}.Select(Function(l) l.CheckedItems.Count))
        Assert.Equal("Check All", frm.cmdCheckExt.Text)
        CallPrivate(frm, "cmdCheckModel_Click", Nothing, EventArgs.Empty)
        Assert.Equal({0, 0, 0, 0}, {frm.lbExt, frm.lbExtNoDate, frm.lbModel, frm.lbModelNoDate}.Select(Function(l) l.CheckedItems.Count))
        ' Pressed again, each button ticks all of its lists back and its caption returns to
        ' Uncheck All.
        CallPrivate(frm, "cmdCheckExt_Click", Nothing, EventArgs.Empty)
        CallPrivate(frm, "cmdCheckModel_Click", Nothing, EventArgs.Empty)

        Assert.Equal({2, 2, 2, 2}, {frm.lbExt, frm.lbExtNoDate, frm.lbModel, frm.lbModelNoDate}.Select(Function(l) l.CheckedItems.Count))
        Assert.Equal({"Uncheck All", "Uncheck All"}, {frm.cmdCheckExt.Text, frm.cmdCheckModel.Text})
    End Sub

    <Fact>
    Public Sub FileListsShowOneFileARowWithAlignedColumns()
        Dim strIn As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "a.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        MakePhoto(Path.Combine(strIn, "long_name.jpg"), "NIKON D90", "2014:01:02 12:00:00")
        MakePhoto(Path.Combine(strIn, "nodate.jpg"))
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, NewTestFolder())
        FindPhotos(frm)

        ' Each captured dialog starts with its title and button, then a line feed, then its text.
        Dim lstDialogs = DialogsDuring(Sub()
                                           CallPrivate(frm, "cmdShowList_Click", Nothing, EventArgs.Empty)
                                           CallPrivate(frm, "cmdShowInvalidList_Click", Nothing, EventArgs.Empty)
                                       End Sub)

        Assert.Equal(2, lstDialogs.Count)
        Dim strValid() As String = lstDialogs(0).Split({vbCrLf}, StringSplitOptions.None)
        ' Columns are padded to their widest entry plus one space: "a.jpg" gets nine spaces to
        ' match "long_name.jpg " at 14, and "NIKON D90" gets four to match the 13 of "Canon EOS 7D
        ' ", with tabs between columns.
        Assert.StartsWith("Files With Valid Exif Dates: Close" & vbLf & strIn & "/a.jpg         " & vbTab & "TestMake " & vbTab & "Canon EOS 7D " & vbTab & "2013:09:16 " & vbTab & "10:00:00 ", strValid(0))
        Assert.StartsWith(strIn & "/long_name.jpg " & vbTab & "TestMake " & vbTab & "NIKON D90    " & vbTab & "2014:01:02 " & vbTab & "12:00:00 ", strValid(1))
        Dim strInvalid() As String = lstDialogs(1).Split({vbCrLf}, StringSplitOptions.None)
        ' A file without a date shows an empty make, No Model Info and a zeroed date and time.
        Assert.StartsWith("Files With No Valid Exif Date: Close" & vbLf & strIn & "/nodate.jpg " & vbTab & " " & vbTab & "No Model Info " & vbTab & "0000:00:00 " & vbTab & "00:00:00 ", strInvalid(0))
        Assert.Equal(3, strInvalid.Length)
    End Sub

    <Fact>
    Public Sub DuplicatesFolderShowsOnlyForItsAction()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")
        Dim ctlDuplicates() As Control = {frm.lblDuplicatesTo, frm.txtSendDuplicatesHere, frm.cmdChooseDuplicatesFolder}

        For intAction As Integer = 0 To 3
            frm.cboCollisionAction.SelectedIndex = intAction
            ' For indexes 0 to 2 all three controls are hidden; for 3, the duplicates-folder
            ' action, all three are set to show.
            Assert.All(ctlDuplicates, Sub(c) Assert.Equal(intAction = 3, IsSetToShow(c)))
        Next
    End Sub

    <Fact>
    Public Sub FreeEditionLocksTheProOptionsAndPointsToPro()
        ' blnPro:=False builds the form as the free edition.
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "", blnPro:=False)

        ' Pro options are disabled, while the folder boxes, Find and the collision action stay
        ' usable.
        Assert.All({frm.cboStructure, frm.chkIncludeSubfolders, frm.rbStrict, frm.rbByFilename, frm.chkUseFileDate, frm.chkUseAlternateFolder, frm.txtNoExif, frm.Button1, frm.chkUseDashes, frm.chkNoSeparator}, Sub(c) Assert.False(c.Enabled))
        Assert.All({frm.txtInputDir, frm.txtOutputDir, frm.cmdFindPhotos, frm.cboCollisionAction}, Sub(c) Assert.True(c.Enabled))
        Dim lstDialogs = DialogsDuring(Sub()
                                           ' Clicking a locked area, the model list or the link
                                           ' each opens the Pro information window once, whose
                                           ' text starts with what Pro enables.
                                           CallPrivate(frm, "ProOnlyControl_Click", frm.GroupBox7, EventArgs.Empty)
                                           CallPrivate(frm, "lbModel_Click1", frm.lbModel, EventArgs.Empty)
                                           CallPrivate(frm, "LinkLabel1_LinkClicked", frm.LinkLabel1, Nothing)
                                       End Sub)
        Assert.Equal(3, lstDialogs.Count)
        Assert.All(lstDialogs, Sub(s) Assert.StartsWith("PhotoMove 2 Pro: Close" & vbLf & "PhotoMove 2 Pro enables all options:", s))

        ' After the edition setting reads Pro the same click shows nothing, so the edition is read
        ' at click time, not when the form was built.
        PhotoMove.My.Settings.ProOrFree = "Pro"
        Assert.Empty(DialogsDuring(Sub() CallPrivate(frm, "ProOnlyControl_Click", frm.GroupBox7, EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub CountTypeReportsEachExtensionOfTheInputFolder()
        Dim strIn As String = NewTestFolder()
        ' Five files, one in a subfolder and one with no extension.
        For Each strFile In {"a.jpg", "b.JPG", "sub/c.jpg", "d.cr2", "noext"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(strIn, strFile)))
            File.WriteAllText(Path.Combine(strIn, strFile), "x")
        Next
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, "")

        Dim lstDialogs = DialogsDuring(Sub() CallPrivate(frm, "cmdCountExt_Click", Nothing, EventArgs.Empty))

        Assert.Equal({"Extension Counts: Close"}, lstDialogs.Select(Function(s) s.Split(vbLf)(0)))
        ' a.jpg, b.JPG and sub/c.jpg all count as .jpg, so subfolders are searched and case is
        ' ignored; the file without an extension is listed as ".   ", and Total is 5.
        Assert.Equal(".jpg" & vbTab & "3" & vbCrLf & ".cr2" & vbTab & "1" & vbCrLf & ".   " & vbTab & "1" & vbCrLf & "Total" & vbTab & "5", PhotoMove.My.MyProject.Forms.frmErrorMsg.txtErrorMsg.Text)

        ' With an empty input folder the count fails with a path dialog, yet the count window
        ' still opens, showing Total 0.
        frm.txtInputDir.Text = ""
        lstDialogs = DialogsDuring(Sub() CallPrivate(frm, "cmdCountExt_Click", Nothing, EventArgs.Empty))

        Assert.Equal({"PhotoMove: The specified path is not of a legal form (empty).", "Extension Counts: Close"}, lstDialogs.Select(Function(s) s.Split(vbLf)(0)))
        Assert.Equal("Total" & vbTab & "0", PhotoMove.My.MyProject.Forms.frmErrorMsg.txtErrorMsg.Text)
    End Sub

    <Fact>
    Public Sub APhotoWithoutAPreviewShowsNoPreview()
        Dim strPhoto As String = Path.Combine(NewTestFolder(), "a.jpg")
        MakePhoto(strPhoto, "Canon EOS 7D", "2013:09:16 10:00:00")

        ' GetImage on a made-up photo with no embedded preview must leave the main form's picture
        ' box empty instead of throwing.
        Call New SpecialClass().GetImage(strPhoto)

        Assert.Null(PhotoMove.My.MyProject.Forms.frmPhotoMove.pbxTest.Image)
    End Sub

    <Fact>
    Public Sub RegistrationAsksAgainForATooShortEmailOrPassword()
        Dim frmRegistration As New frmIpnPwd()
        Dim lstDialogs As New List(Of String)

        ' "a@b" is refused as an address, then a five-digit password is refused with the message
        ' asking for 6 or 8 digits; each attempt gives exactly one dialog.
        For Each strEntered In {({"a@b", "123456"}), ({"me@mail.example", "12345"})}
            frmRegistration.txtEmail.Text = strEntered(0)
            frmRegistration.txtPd.Text = strEntered(1)
            lstDialogs.AddRange(DialogsDuring(Sub() CallPrivate(frmRegistration, "Button1_Click", Nothing, EventArgs.Empty)))
        Next

        Assert.Equal({"PhotoMove: Please enter your email address as shown in your registration email.", "PhotoMove: Please enter the 6 or 8 digit password you received in your registration email."}, lstDialogs)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsNameVersionAndCopyright()
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "")

        Dim lstDialogs = DialogsDuring(Sub() CallPrivate(frm, "AboutToolStripMenuItem_Click_1", Nothing, EventArgs.Empty))

        Assert.Equal({"About PhotoMove: OK", "Finds the photos in a folder with ExifTool and copies or moves them into folders sorted by the date each was taken.", "Copyright © 2023", "Version 2.5.0.0", "PhotoMove"}, lstDialogs.Single().Split(vbLf))
    End Sub

End Class
