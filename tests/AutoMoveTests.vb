Public Class AutoMoveTests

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

        CallPrivate(frmAuto, "cmdCheckForFiles_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2 Files To Be Copied", frmAuto.lblInfo.Text)
        Assert.Equal({"b.jpg=old b"}, Names(strDest))

        CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty)
        Assert.Equal("2 Files Copied", frmAuto.lblInfo.Text)
        Assert.Equal({"a.jpg=a", "b.jpg=old b", "c.jpg=c"}, Names(strDest))
        Assert.Equal({"a.jpg=a", "b.jpg=b", "desktop.ini=ini"}, Names(strWatch1))

        frmAuto.rbMove.Checked = True
        CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty)
        Assert.Equal("3 Files Moved", frmAuto.lblInfo.Text)
        Assert.Equal({"a.jpg=a", "b.jpg=b", "c.jpg=c"}, Names(strDest))
        Assert.Equal({"desktop.ini=ini"}, Names(strWatch1))
        Assert.Empty(Names(strWatch2))
    End Sub

    <Fact>
    Public Sub AnInvalidDestinationIsRefused()
        Dim strWatch1 As String = NewTestFolder()
        File.WriteAllText(Path.Combine(strWatch1, "a.jpg"), "a")
        Dim strDest As String = Path.Combine(strWatch1, "missing")
        Dim frmAuto As frmAutoMove = AutoMoveWindow(strWatch1, "", strDest)

        Dim lstDialogs = DialogsDuring(Sub() CallPrivate(frmAuto, "cmdExecuteAutoMove_Click", Nothing, EventArgs.Empty))

        Assert.Equal({"PhotoMove: Invalid Destination Folder: " & strDest}, lstDialogs)
        Assert.Equal({"a.jpg=a"}, Names(strWatch1))
    End Sub

End Class
