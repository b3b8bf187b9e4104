''' <summary>
''' The child process for the jobs that end their process with End: the command-line run (the
''' arguments are the program's command line; PHOTOMOVE_EDITION=Free for the free edition) and,
''' with the one argument "recheck", the registration re-check with its dialog cancelled. It begins
''' behind the licence check, as the tests do, and prints each dialog it closes.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim frm As frmPhotoMove = NewPhotoMoveForm("", "", Environment.GetEnvironmentVariable("PHOTOMOVE_EDITION") <> "Free")
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Console.WriteLine("Registered: " & PhotoMove.My.Settings.Registered)

        If args.Length = 1 AndAlso args(0) = "recheck" Then
            PhotoMove.My.Settings.Registered = True
            DialogsDuring(Sub() CallPrivate(frm, "CheckRegistrationInfo"), AddressOf CancelTheDialog)
        Else
            blnInitializingProgram = True
            DialogsDuring(Sub() CallPrivate(frm, "ProcessCommandLine"), AddressOf CancelTheDialog)
        End If
        Console.WriteLine("No End")
    End Sub

    Private Sub CancelTheDialog(frmDialog As Form)
        Console.WriteLine("Dialog: " & DialogText(frmDialog))
        If TypeOf frmDialog Is frmIpnPwd Then
            CType(frmDialog, frmIpnPwd).Button2.PerformClick()
        Else
            frmDialog.Close()
        End If
    End Sub
End Module
