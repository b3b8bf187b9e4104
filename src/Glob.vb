''' <summary>
''' Every field is Shared, so one copy of this state exists per process and all forms read and write
''' the same values.
''' </summary>
Public Class Glob

    'public globals for other classes
    Public Shared astrExtName() As String
    Public Shared aintExtCount() As String

    'used for reporting and for logic done when all files are gathered and report is done
    Public Shared blnSupressFurtherErrorMsgs As Boolean = False

    Public Shared blnInitializingProgram As Boolean = True
    Public Shared lngAllFilesLookedAtTypeCnt As Long = 0
    Public Shared lngAllImgTypeCnt As Long = 0

    'used to determine how many images with exif info exist
    Public Shared lngImgWithDateCnt As Long = 0
    Public Shared lngImgWithBadDateCnt As Long = 0

    'used for storing and using the file names of all files and those that have valid exif dates
    Public Shared strPathToAllExifFiles As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\GlobalStrData.txt"
    ''' <summary>
    ''' GetFolderPath returns the folder without a trailing separator, so each file name keeps its
    ''' leading backslash. These paths are set once, when Glob is first used.
    ''' </summary>
    Public Shared strPathToFilenamesWithValidExifDates As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\GlobalStrDataWithExif.txt"
    Public Shared strPathToFilenamesWithOutValidExifDates As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\GlobalStrDataWithoutExif.txt"

    'saves and shares the extension list with all other classes
    Public Shared strExtensions As String = ""
    Public Shared strExtensionsWithDate As String = ""
    Public Shared strExtensionsWithOutDate As String = ""

    Public Shared strModelsWithOutDate As String = ""
    Public Shared intTmp As Integer = 0

    Public Shared blnCancelRun As Boolean = False

    ''' <summary>
    ''' Kept apart from blnCancelRun so a cancel of a copy or move is tracked separately from the
    ''' whole run.
    ''' </summary>
    Public Shared blnCancelCopyOrMove As Boolean = False
    Public Shared blnShelledOut As Boolean = False

    'this will hold two things:
    ' - "Copy"
    ' - "Move"
    Public Shared strCopyOrMove As String = ""

    'One-two lines of info about the actual error
    Public Shared strErrorInfo As String = ""

    'the number of lines about this error that I am putting in the records - the more the busier the GUI is
    Public Shared intErrorReportLineCnt As Integer = 0

    Public Shared strTmp As String = ""

    'command line passed by user
    Public Shared strCommandLine As String = ""

    Public Shared strHoldEmail As String = ""
    Public Shared strHoldPwd As String = ""

    Public Shared blnShowOutdatedWarning As Boolean = False

    Public Shared intDateErrorThingsSent As Integer = 0

    Public Shared blnIsRunningFromCommandLine As Boolean = False

    Public Shared intExtTypeCnt As Integer = 0

    Public Shared blnThisIsMyTestingCopy As Boolean = False

End Class
