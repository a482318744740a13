''' <summary>
''' Drives the trial-registration, help and about paths of the program through its real forms inside
''' RunSta. The trial count is kept in a file beside the program, so the trial tests delete that
''' file before and after they run to begin and end with a fresh trial. A dialog that opens during a
''' call is handled by an answer set up with Answer before that call, and an inspect handler can
''' read or change the dialog before it closes.
''' </summary>
Public Class HelpTests

    Private Shared ReadOnly TrialFile As String = Path.Combine(AppDir, "FileBuilder.config.pdb")

    <Fact>
    Public Sub FreshTrialLosesOneUsePerStartUntilTheProgramMustEnd()
        RunSta(Sub()
                   File.Delete(TrialFile)
                   ' Ten checks count the uses down from 10 to 1, and while uses remain each check
                   ' leaves the program unregistered and not marked to close.
                   For uses As Integer = 10 To 1 Step -1
                       Dim f As New frmRegister
                       Assert.False(f.Reg.RegistrationCheck("FileBuilder", "1.0", "", AppDir))
                       Assert.Contains("for " & uses & " more uses", f.Label2.Text)
                       Assert.False(f.Reg.bKillAppAfterClose)
                   Next
                   ' This starts as True, so the later assertion fails unless the inspect handler
                   ' really ran and read the button state.
                   Dim unregister As Boolean = True
                   Answer("Exit", inspect:=Sub(f)
                                               Dim b As Button = CType(f, frmRegister).bUnregister
                                               unregister = b.Enabled
                                               ' The click is posted with BeginInvoke, so it runs
                                               ' from the message loop after the inspect handler
                                               ' returns.
                                               b.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
                                           End Sub)
                   ' Showing the main form after the ten uses brings up the registration dialog
                   ' that the Exit answer closes.
                   Dim frm As New frmMain
                   frm.Show()
                   Application.DoEvents()
                   Assert.False(unregister)
                   ' An eleventh check finds the trial exceeded and sets bKillAppAfterClose.
                   Dim last As New frmRegister
                   Assert.False(last.Reg.RegistrationCheck("FileBuilder", "1.0", "", AppDir))
                   Assert.Contains("exceeded", last.Label2.Text)
                   Assert.True(last.Reg.bKillAppAfterClose)
                   File.Delete(TrialFile)
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgramRegistrationRefusesAWrongKey()
        RunSta(Sub()
                   Dim frm As frmMain = StartMain()
                   Dim serial As String = "", message As String = ""
                   ' While the wrong key is typed, the handler records the serial shown in
                   ' TextBox1, which must be two digit groups joined by a dot.
                   Answer("Register", "1234.567", Sub(f) serial = CType(f, frmRegister).TextBox1.Text)
                   ' The answers are queued in the order the dialogs appear: the refusal message
                   ' is answered OK, then the registration form is closed.
                   Answer("OK", inspect:=Sub(f) message = DialogText(f))
                   Answer("Close")
                   frm.mRegister.PerformClick()
                   Assert.Matches("^\d+\.\d+$", serial)
                   Assert.Contains("not correct", message)
                   frm.Close()
                   ' A fresh check still reports the program as unregistered, so the refused key
                   ' did not register it.
                   Dim again As New frmRegister
                   Assert.False(again.Reg.RegistrationCheck("FileBuilder", "1.0", "", AppDir))
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpContentsReachesTheHelpViewerAndAboutShowsTheVersion()
        RunSta(Sub()
                   Dim args As String = Path.Combine(Path.GetTempPath, "fb_help_args.txt")
                   Dim viewer As String = Path.Combine(Path.GetTempPath, "fb_help_viewer.sh")
                   File.Delete(args)
                   ' A shell script set as the help viewer writes its arguments to a file, which
                   ' shows the test which page the help item asked for.
                   File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" > " & args & vbLf)
                   Process.Start("chmod", "+x " & viewer).WaitForExit()
                   Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
                   Dim frm As frmMain = StartMain()
                   frm.mHelp.PerformClick()
                   Dim waited As Integer = 0
                   ' The viewer runs as a separate process, so the test polls for its output every
                   ' 100 ms, up to 50 times or about five seconds.
                   While Not File.Exists(args) And waited < 50
                       Threading.Thread.Sleep(100)
                       waited += 1
                   End While
                   Assert.Contains("FileBuilder.html", File.ReadAllText(args))
                   Assert.True(File.Exists(Path.Combine(AppDir, "FileBuilder.html")))
                   Dim about As String = ""
                   ' The About box closes through an OK answer, and its text is captured before
                   ' the menu click that opens it returns.
                   Answer("OK", inspect:=Sub(f) about = DialogText(f))
                   frm.mAbout.PerformClick()
                   Assert.Contains("FileBuilder", about)
                   Assert.Contains("Version 1.0", about)
                   frm.Close()
               End Sub)
    End Sub

End Class
