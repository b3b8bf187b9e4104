' Writes a tab-separated summary report to a temporary text file and later reads it back as one
' string, and separately opens and closes a Summary.csv writer. The summary writer is shared
' module state: SummaryReportWriteHeader must run first to create it and write the header row,
' SummaryReportWriteLine appends rows, and ReadSummaryReportIntoString closes it before reading.
' Failures are logged to the form's error report and shown in a message box rather than thrown.
Imports System.IO

Module ReportingData

    Dim swCsv As StreamWriter


    ''' <summary>
    ''' Holds the summary report writer, and stays Nothing if opening fails, so later writes fail
    ''' and are reported by SummaryReportWriteLine.
    ''' </summary>
    Dim swDetailedReport As StreamWriter
    Dim strAppPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)  'This gets the roaming profile of the user that should be saved in c:\users\username\appdata\roaming
    'On XP will need a different solution

    Dim strHtmlTableRowLeft As String
    Dim strHtmlTableRowRight As String
    Dim strHtmlTableRowAction As String
    Public FileComparisonMethod As String
    Dim strTmp As String


    Public Sub SummaryReportWriteHeader()

        Dim srSummaryReportTemp As String         'This holds the path to the temporary Summary report file
        ' Must match the path built in ReadSummaryReportIntoString, or the report is read from a
        ' different file than it was written to.
        srSummaryReportTemp = Path.GetDirectoryName(Application.UserAppDataPath) & "\SummaryReportTemp.txt"
        If My.Computer.FileSystem.FileExists(srSummaryReportTemp) Then
            My.Computer.FileSystem.DeleteFile(srSummaryReportTemp)
        End If
        Application.DoEvents()

        'Open the summary report
        Try
            swDetailedReport = My.Computer.FileSystem.OpenTextFileWriter(srSummaryReportTemp, False)
        Catch ex As Exception
            frmPhotoMove.AddThisToErrorReport("Could not write the \SummaryReportTemp.txt file." & vbCrLf)
            frmPhotoMove.AddThisToErrorReport(ex.Message & vbCrLf)
            MsgBox("Could not open the \SummaryReportTemp.txt file. Please make sure the file is not open in another program or contact PhotoMove support for help. (EF99A)")
            Exit Sub
        End Try
        Dim blnOK As Boolean
        ' The blank third column keeps the header at the same four tab-separated columns as the
        ' data rows. The blnOK result is not checked here.
        SummaryReportWriteLine("Action", "Source File", " ", "Destination File", blnOK)

    End Sub

    ''' <summary>
    ''' Writes one row: ("Move","a.jpg"," ","b.jpg") gives "Move", tab, "a.jpg", tab, a space, tab,
    ''' "b.jpg". blnOK is False only when the write throws.
    ''' </summary>
    Public Sub SummaryReportWriteLine(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByRef blnOK As Boolean)
        blnOK = True
        Try
            swDetailedReport.WriteLine(a & vbTab & b & vbTab & c & vbTab & d)
        Catch ex As Exception
            frmPhotoMove.AddThisToErrorReport("Error writing line to the \SummaryReportTemp.txt file." & vbCrLf)
            frmPhotoMove.AddThisToErrorReport(ex.Message & vbCrLf)
            MsgBox("Error writing line to  the \SummaryReportTemp.txt file. Please make sure the file is not open in another program or contact PhotoMove support for help. (EF99B")
            blnOK = False
        End Try

    End Sub

    Public Sub SummaryReportClose()
        ' Any error, including a writer that was never opened, is swallowed, so calling this twice
        ' raises nothing.
        Try
            swDetailedReport.Close()
        Catch
        End Try
    End Sub


    Public Sub CsvInitializeAndOpen()
        Try
            swCsv = My.Computer.FileSystem.OpenTextFileWriter(strAppPath & "\Summary.csv", False)
        Catch ex As Exception
            frmPhotoMove.AddThisToErrorReport("Could not write the \Summary.csv file. ExifTool blocked?" & vbCrLf)
            frmPhotoMove.AddThisToErrorReport(ex.Message & vbCrLf)
            MsgBox("Could not write the \Summary.csv file. Please make sure the file is not open in another program or contact PhotoMove support for help")
            Exit Sub
        End Try


    End Sub

    Public Sub CsvClose()
        If swCsv IsNot Nothing Then swCsv.Close()
    End Sub

    Public Sub ReadSummaryReportIntoString(ByRef strSummary As String)

        ' Closing first flushes buffered rows and releases the file so the reader sees every line.
        ' If reading fails, strSummary keeps its old value.
        SummaryReportClose()
        Dim srSummaryReportTemp As String         'This holds the path to the temporary Summary report file
        srSummaryReportTemp = Path.GetDirectoryName(Application.UserAppDataPath) & "\SummaryReportTemp.txt"
        Try
            Using sReader As System.IO.StreamReader = New System.IO.StreamReader(srSummaryReportTemp)
                strSummary = sReader.ReadToEnd()
            End Using
        Catch fileReadException As Exception
            MsgBox("EFR77-The file could not be read: " & fileReadException.Message)
        End Try

    End Sub
End Module
