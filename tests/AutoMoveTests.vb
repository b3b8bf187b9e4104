''' <summary>
''' Drives the AutoMove window through its private button handlers and through Show, on real
''' temporary folders, then checks the status label, the dialogs raised and what each folder holds.
''' AutoMoveWindow fills the first two watch boxes and the destination and starts from Copy. Names
''' lists a folder as sorted name=content entries, so one assertion shows both where a file went and
''' which version survived. The first test runs check, copy and move on one window in that order,
''' each step starting from what the step before left behind.
''' </summary>
Public Class AutoMoveTests

    ''' <summary>
    ''' Watch boxes three to five are emptied so only the given folders take part.
    ''' </summary>
    Private Shared Function AutoMoveWindow(strWatch1 As String, strWatch2 As String, strDestination As String) As frmAutoMove
        Dim frmAuto As New frmAutoMove()
        frmAuto.txtAutoWatch01.Text = strWatch1
        frmAuto.txtAutoWatch02.Text = strWatch2
        frmAuto.txtAutoWatch03.Text = ""
        frmAuto.txtAutoWatch04.Text = ""
        frmAuto.txtAutoWatch05.Text = ""
        frmAuto.txtAutoDestination.Text = strDestination
        frmAuto.rbCopy.Checked = True
        Return frmAuto
    End Function

    ''' <summary>
    ''' Ordinal sorting keeps the expected arrays free of culture rules; the content shows, for
    ''' example, whether b.jpg is still "old b" or was overwritten.
    ''' </summary>
    Private Shared Function Names(strFolder As String) As String()
        Return Directory.GetFiles(strFolder).Select(Function(f) Path.GetFileName(f) & "=" & File.ReadAllText(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub CheckCopyAndMoveTheWatchFolders()
        Dim strWatch1 As String = NewTestFolder(), strWatch2 As String = NewTestFolder(), strDest As String = NewTestFolder()
        File.WriteAllText(Path.Combine(strWatch1, "a.jpg"), "a")
        File.WriteAllText(Path.Combine(strWatch1, "b.jpg"), "b")
        File.WriteAllText(Path.Combine(strWatch1, "desktop.ini"), "ini")
        File.WriteAllText(Path.Combine(strWatch2, "c.jpg"), "c")
        File.WriteAllText(Path.Combine(strDest, "b.jpg"), "old b")
        Dim frmAuto As frmAutoMove = AutoMoveWindow(strWatch1, strWatch2, strDest)

        ' The check writes nothing and counts only a.jpg and c.jpg: b.jpg already stands in the
        ' destination and desktop.ini is not counted.
        CallPrivate(frmAuto, "cmdCheckForFiles_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2 Files To Be Copied", frmAuto.lblInfo.Text)
        Assert.Equal({"b.jpg=old b"}, Names(strDest))

        CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2 Files Copied", frmAuto.lblInfo.Text)
        Assert.Equal({"a.jpg=a", "b.jpg=old b", "c.jpg=c"}, Names(strDest))
        Assert.Equal({"a.jpg=a", "b.jpg=b", "desktop.ini=ini"}, Names(strWatch1))

        For Each strFile In Directory.GetFiles(strDest)
            File.Delete(strFile)
        Next
        ' Renaming c.jpg to a.jpg gives the move two sources with the same name; the one from the
        ' second watch folder fails with a single error dialog and stays put, still holding c,
        ' while the label still counts 2.
        File.Move(Path.Combine(strWatch2, "c.jpg"), Path.Combine(strWatch2, "a.jpg"))
        frmAuto.rbMove.Checked = True
        Dim lstDialogs = DialogsDuring(Sub() CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty))
        Assert.Equal("2 Files Moved", frmAuto.lblInfo.Text)
        Assert.StartsWith("PhotoMove: AutoMove move error: ", lstDialogs.Single())
        Assert.Equal({"a.jpg=a", "b.jpg=b"}, Names(strDest))
        Assert.Equal({"desktop.ini=ini"}, Names(strWatch1))
        Assert.Equal({"a.jpg=c"}, Names(strWatch2))
    End Sub

    <Fact>
    Public Sub AutoMoveRunsAtStartupOnTheFoldersTypedIntoItsBoxes()
        Dim strWatch1 As String = Path.Combine(NewTestFolder(), "My Photos"), strDest As String = Path.Combine(NewTestFolder(), "All Photos")
        Directory.CreateDirectory(strWatch1)
        Directory.CreateDirectory(strDest)
        File.WriteAllText(Path.Combine(strWatch1, "a.jpg"), "a")
        Dim frmTyped As frmAutoMove = AutoMoveWindow("", "", "")
        For Each chrTyped As Char In strWatch1
            frmTyped.txtAutoWatch01.Text &= chrTyped
        Next
        For Each chrTyped As Char In strDest
            frmTyped.txtAutoDestination.Text &= chrTyped
        Next
        PhotoMove.My.Settings.rbCopy = False
        PhotoMove.My.Settings.blnAutomaticallyDoAutoMoveOnStartup = True
        ' A new window with the startup flag set and Move chosen must run by itself during Show,
        ' on the folders typed into the first window.
        Dim frmAuto As New frmAutoMove()

        Dim lstDialogs = DialogsDuring(AddressOf frmAuto.Show)

        Assert.Empty(lstDialogs)
        Assert.Equal("1 Files Moved", frmAuto.lblInfo.Text)
        Assert.Equal({"a.jpg=a"}, Names(strDest))
        ' The run clears the flag, so the automatic move happens only once.
        Assert.False(PhotoMove.My.Settings.blnAutomaticallyDoAutoMoveOnStartup)
        frmAuto.Close()
    End Sub

    <Fact>
    Public Sub AnInvalidDestinationIsRefused()
        Dim strWatch1 As String = NewTestFolder()
        File.WriteAllText(Path.Combine(strWatch1, "a.jpg"), "a")
        ' The destination names a subfolder that doesn't exist, so the run stops with one dialog
        ' and the watch folder keeps its file.
        Dim strDest As String = Path.Combine(strWatch1, "missing")
        Dim frmAuto As frmAutoMove = AutoMoveWindow(strWatch1, "", strDest)

        Dim lstDialogs = DialogsDuring(Sub() CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty))

        Assert.Equal({"PhotoMove: Invalid Destination Folder: " & strDest}, lstDialogs)
        Assert.Equal({"a.jpg=a"}, Names(strWatch1))
    End Sub

End Class
