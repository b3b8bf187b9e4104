''' <summary>
''' Runs Find Photos over temporary folders of made-up photos and checks the counts, the four ticked
''' lists and the ExtensionCount.csv written to the application-data folder. FindPhotos returns True
''' when the run was refused, so a normal run asserts False. The cases cover a full run, a CSV path
''' that can't be written, the input folder given as output, and a cancel raised by a timer during
''' the run.
''' </summary>
Public Class FindPhotosTests

    <Fact>
    Public Sub FindPhotosCountsAndListsTheFilesOfEveryKind()
        Dim strIn As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "a1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        ' a2.JPG is counted under .jpg below, so extensions are matched without regard to case.
        MakePhoto(Path.Combine(strIn, "a2.JPG"), "Canon EOS 7D", "2013:09:17 11:00:00")
        MakePhoto(Path.Combine(strIn, "sub", "b1.jpg"), "NIKON D90", "2014:01:02 12:00:00")
        MakePhoto(Path.Combine(strIn, "c1.jpg"), "NIKON D90")
        MakePhoto(Path.Combine(strIn, "d1.jpg"))
        File.WriteAllText(Path.Combine(strIn, "notes.txt"), "not a photo")
        ' Six files: three with model and date fill the valid lists; c1.jpg has a model but no
        ' date, d1.jpg has neither and notes.txt is no photo, giving .jpg (2), .txt (1), NIKON D90
        ' (1) and No Model Info (2) on the invalid side.
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, NewTestFolder())

        Assert.False(FindPhotos(frm))

        Assert.Equal({"6", "3", "3"}, {frm.lblAllFilesCount.Text, frm.lblExifImageCnt.Text, frm.lblBadExifImageCnt.Text})
        Assert.Equal({".jpg (3)"}, frm.lbExt.CheckedItems.Cast(Of String))
        Assert.Equal({"Canon EOS 7D (2)", "NIKON D90 (1)"}, frm.lbModel.CheckedItems.Cast(Of String))
        Assert.Equal({".jpg (2)", ".txt (1)"}, frm.lbExtNoDate.CheckedItems.Cast(Of String))
        Assert.Equal({"NIKON D90 (1)", "No Model Info (2)"}, frm.lbModelNoDate.CheckedItems.Cast(Of String))
        Assert.True(frm.GroupBox4.Enabled)
        Dim strCsv As String = File.ReadAllText(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ExtensionCount.csv"))
        ' The CSV holds four sections, each a title, one quoted name-and-count row per entry and
        ' an empty line; newlines become "|" so CRLF and LF endings compare alike.
        Assert.Equal("Invalid Exif Date Models|""NIKON D90 (1)"",""1""|""No Model Info (2)"",""2""||" &
                     "Invalid Exif Date Extensions|"".jpg (2)"",""2""|"".txt (1)"",""1""||" &
                     "Valid Exif Date Extensions|"".jpg (3)"",""3""||" &
                     "Valid Exif Date Models|""Canon EOS 7D (2)"",""2""|""NIKON D90 (1)"",""1""||", strCsv.Replace(vbCrLf, "|").Replace(vbLf, "|"))
    End Sub

    <Fact>
    Public Sub FindFillsTheListsWhenExtensionCountCsvCannotBeWritten()
        Dim strIn As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "a1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, NewTestFolder())
        Dim strCsv As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ExtensionCount.csv")
        File.Delete(strCsv)
        ' A directory with the CSV's name makes writing the file fail, yet the lists must still be
        ' filled; Finally removes it so later tests can write the file again.
        Directory.CreateDirectory(strCsv)
        Try
            Assert.False(FindPhotos(frm))
        Finally
            Directory.Delete(strCsv)
        End Try

        Assert.Equal({".jpg (1)"}, frm.lbExt.CheckedItems.Cast(Of String))
        Assert.Equal({"Canon EOS 7D (1)"}, frm.lbModel.CheckedItems.Cast(Of String))
    End Sub

    <Fact>
    Public Sub FindRefusesTheInputFolderAsOutputFolder()
        Dim strIn As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "a1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        ' Input and output are the same folder, so Find is refused with one dialog before anything
        ' is listed.
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, strIn)
        Dim blnRefused As Boolean

        Dim lstDialogs = DialogsDuring(Sub() blnRefused = FindPhotos(frm))

        Assert.True(blnRefused)
        Assert.Equal({"PhotoMove: The Input Folder cannot be the same as the Output Folder"}, lstDialogs)
        Assert.Equal(0, frm.lbExt.Items.Count)
    End Sub

    <Fact>
    Public Sub CancelStopsFindPhotos()
        Dim strIn As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "a1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")
        Dim frm As frmPhotoMove = NewPhotoMoveForm(strIn, NewTestFolder())
        ' A 1 ms timer presses Cancel once so the cancel arrives while FindPhotos runs; the lists
        ' and counts stay empty, the option group stays disabled and blnCancelRun remains set.
        Dim tmrCancel As New Timer With {.Interval = 1}
        AddHandler tmrCancel.Tick, Sub()
                                       tmrCancel.Stop()
                                       CallPrivate(frm, "cmdCancel_Click_1", Nothing, EventArgs.Empty)
                                   End Sub
        tmrCancel.Start()

        FindPhotos(frm)

        Assert.True(blnCancelRun)
        Assert.Equal({0, 0}, {frm.lbExt.Items.Count, frm.lbModel.Items.Count})
        Assert.Equal("", frm.lblExifImageCnt.Text)
        Assert.False(frm.GroupBox4.Enabled)
    End Sub

End Class
