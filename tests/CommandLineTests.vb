''' <summary>
''' Runs the program as a child process with command-line switches and checks the output it prints
''' and the files it leaves. A line starting with Dialog marks a shown dialog, so a clean run prints
''' none, while a Pro-only, unknown or malformed switch must end the run after its one message.
''' </summary>
Public Class CommandLineTests

    <Fact>
    Public Sub CommandLineCopiesIntoTheGivenStructure()
        Dim strIn As String = NewTestFolder(), strOut As String = NewTestFolder()
        MakePhoto(Path.Combine(strIn, "IMG_1.jpg"), "Canon EOS 7D", "2013:09:16 10:00:00")

        ' /c copies, so the source file remains; YM makes year and year_month folders.
        Dim strOutput As String = RunChild("""/s:" & strIn & """ ""/d:" & strOut & """ /structure:YM /c")

        Assert.DoesNotContain("Dialog", strOutput)
        Assert.DoesNotContain("No End", strOutput)
        Assert.Equal({Path.Combine(strOut, "2013", "2013_09", "IMG_1.jpg")}, Directory.GetFiles(strOut, "*", SearchOption.AllDirectories))
        Assert.True(File.Exists(Path.Combine(strIn, "IMG_1.jpg")))
    End Sub

    <Fact>
    Public Sub ProOnlyAndUnknownSwitchesEndTheRun()
        Dim strIn As String = NewTestFolder()
        Environment.SetEnvironmentVariable("PHOTOMOVE_EDITION", "Free")
        Dim strFree As String = RunChild("/structure:YM /s:" & strIn)
        ' The variable is cleared again, so only the first run sees the free edition.
        Environment.SetEnvironmentVariable("PHOTOMOVE_EDITION", Nothing)
        Dim strUnknown As String = RunChild("/c /bogus /s:" & strIn)
        Dim strBadStructure As String = RunChild("/structure:YQ /s:" & strIn)

        Assert.StartsWith("Dialog: The /structure command line option is not available in the Free Version of PhotoMove" & vbLf & "Dialog: Close" & vbLf & "PhotoMove 2 Pro enables all options:", strFree)
        Assert.StartsWith("Dialog: Invalid Command Line argument: /bogus" & vbCrLf & vbCrLf & "Program terminating." & vbLf & "Registered", strUnknown)
        Assert.StartsWith("Dialog: Invalid Command Line argument: /structure:YQ (Invalid Output Folder Structure.)" & vbCrLf, strBadStructure)
    End Sub

End Class
