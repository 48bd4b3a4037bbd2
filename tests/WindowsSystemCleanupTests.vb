<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own default instance of the main window, shown under Xvfb. The programs
''' that it starts are played by scripts that Fake writes in a folder first on PATH: each notes its
''' name and arguments in Log.
''' </summary>
Public Class WindowsSystemCleanupTests
    Implements IDisposable

    ''' <summary>
    ''' The process id in the folder name gives each test run its own folder, so two runs at once
    ''' never share scripts or a log.
    ''' </summary>
    Private Shared ReadOnly Fakes As String = Path.Combine(Path.GetTempPath(), "SystemCleanupTests" & Process.GetCurrentProcess().Id)
    Private Shared ReadOnly Log As String = Path.Combine(Fakes, "log")
    Private Main As WindowsSystemCleanup

    Shared Sub New()
        Directory.CreateDirectory(Fakes)
        ' Points Mono's file-backed registry into Fakes, so the keys and values the reboot test
        ' writes under LocalMachine land in this folder.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Fakes, "registry"))
        ' Fakes goes first, with Unix's ":" separator, so a script named like a real program is
        ' found before that program.
        Environment.SetEnvironmentVariable("PATH", Fakes & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        ' Each test starts with no log; File.Delete does nothing if the file is missing, and the
        ' shared constructor has already made the folder.
        File.Delete(Log)
        ' The My.Forms property returns the live default instance, or makes a new one once the
        ' last was disposed.
        Main = My.MyProject.Forms.WindowsSystemCleanup
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a fresh class instance for each test and disposes it afterwards, so every
        ' test gets a new window.
        Main.Dispose()
    End Sub

    ''' <summary>Closes the main window and opens it afresh, so that its Load runs again.</summary>
    Private Sub Reopen()
        ' Disposing first is what makes the next property read build a new form, rather than hand
        ' back the old one whose Load has already run.
        Main.Dispose()
        Main = My.MyProject.Forms.WindowsSystemCleanup
        Main.Show()
    End Sub

    ''' <summary>
    ''' The script logs its own name and arguments, then runs body, then exits with exitCode. For
    ''' example, Fake("sfc.exe") run with "/scannow" logs "sfc.exe /scannow", and a run with no
    ''' arguments logs the name plus a trailing space.
    ''' </summary>
    Private Shared Sub Fake(name As String, Optional exitCode As Integer = 0, Optional body As String = "")
        Dim script As String = Path.Combine(Fakes, name)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$(basename $0) $*"" >> " & Log & vbLf & body & vbLf & "exit " & exitCode & vbLf)
        ' Waiting for chmod ensures the script is executable before the test clicks anything that
        ' starts it.
        Process.Start("chmod", "+x " & script).WaitForExit()
    End Sub

    Private Shared Function Logged() As String()
        ' The log exists only once some script has run, so no run yet gives an empty array.
        Return If(File.Exists(Log), File.ReadAllLines(Log), {})
    End Function

    ''' <summary>Each row's dot, as a letter: - Gray, Y Yellow, B Blue, G Green, R Red.</summary>
    Private Function Dots() As String
        ' The order here matches the letters "-YBGR" below, so a colour's index picks its letter.
        Dim colours() As Color = {Color.Gray, Color.Yellow, Color.Blue, Color.Green, Color.Red}
        Dim text As String = ""
        For row = 1 To 14
            ' Reads the top-left pixel of each row's picture, picCleanup1 to picCleanup14, in row
            ' order.
            Dim pixel As Integer = CType(CType(Main.PanelSelections.Controls("picCleanup" & row), PictureBox).Image, Bitmap).GetPixel(0, 0).ToArgb()
            ' A colour outside these five gives FindIndex -1, and indexing the string with -1
            ' throws, failing the test.
            text &= "-YBGR"(Array.FindIndex(colours, Function(c) c.ToArgb() = pixel))
        Next
        Return text
    End Function

    ''' <summary>Pumps the window's messages until done is True or ten seconds have passed.</summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim clock As Stopwatch = Stopwatch.StartNew()
        ' When the ten seconds run out, the loop just ends, and the assertion that follows reports
        ' the failure.
        Do Until done() OrElse clock.Elapsed.TotalSeconds > 10
            ' The tests run on the window's thread, so events posted to it, such as the run's
            ' progress and completion, only arrive while messages are pumped here.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Clicks button and hands the modal dialog that it opens to answer, which closes it.</summary>
    Private Shared Function Answer(button As Button, answerWith As Action(Of Form)) As Form
        Dim dialog As Form = Nothing
        ' A forms Timer ticks through the message loop, which the modal dialog's own loop keeps
        ' pumping, so Tick fires while PerformClick is still blocked inside the dialog.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                       If dialog IsNot Nothing Then
                                           ' Stopping before answering keeps a later tick from
                                           ' handing the same dialog over twice.
                                           timer.Stop()
                                           answerWith(dialog)
                                       End If
                                   End Sub
            timer.Start()
            button.PerformClick()
        End Using
        ' Nothing here means the click opened no modal form before it returned.
        Return dialog
    End Function

    Private Shared Sub ClickMessageBoxButton(box As Form, text As String)
        ' Mnemonic markers are stripped, so a button labelled "&Yes" matches "Yes".
        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    <Fact>
    Public Sub Start_StylesEveryRowAndShowsTheVersion()
        Assert.Equal("--------------", Dots())
        Assert.All(Main.PanelSelections.Controls.OfType(Of Label)(), Sub(l) Assert.Equal(Color.White, l.ForeColor))
        Assert.EndsWith("V" & GetType(WindowsSystemCleanup).Assembly.GetName().Version.ToString(), Main.lblVersion.Text)
    End Sub

    <Fact>
    Public Sub CheckingARowOrClickingItsLabels_RestylesIt()
        Main.chkCleanup3.Checked = True
        ' Checking row 3 colours only its own dot, yellow.
        Assert.Equal("--Y-----------", Dots())
        Assert.Equal(Color.Lime, Main.lblCleanup3_1.ForeColor)
        Assert.Equal(Color.Lime, Main.lblCleanup3_2.ForeColor)

        ' OnClick is protected, so it is called through reflection to raise Click as a user's
        ' click would.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onClick.Invoke(Main.lblCleanup3_2, {EventArgs.Empty})
        onClick.Invoke(Main.lblCleanup14_1, {EventArgs.Empty})
        ' A label click toggles its row, which unchecks row 3 and checks row 14.
        Assert.False(Main.chkCleanup3.Checked)
        Assert.True(Main.chkCleanup14.Checked)
        Assert.Equal("-------------Y", Dots())
        Assert.Equal(Color.White, Main.lblCleanup3_1.ForeColor)
        Assert.Equal(Color.Lime, Main.lblCleanup14_2.ForeColor)
    End Sub

    <Fact>
    Public Sub SelectAllDeselectAllAndInvertSelection()
        Main.chkCleanup2.Checked = True
        Main.btnInvertSelection.PerformClick()
        ' With only row 2 checked, inverting leaves every row but row 2 checked.
        Assert.Equal("Y-YYYYYYYYYYYY", Dots())
        Main.btnSelectAll.PerformClick()
        Assert.Equal("YYYYYYYYYYYYYY", Dots())
        Main.btnDeSelectAll.PerformClick()
        Assert.Equal("--------------", Dots())
    End Sub

    <Fact>
    Public Sub AboutAndDSRegCmd_OpenTheirDialogs()
        Dim about As Form = Answer(Main.btnAbout, Sub(f) f.Close())
        Assert.IsType(Of frmAbout)(about)
        Assert.Contains(GetType(WindowsSystemCleanup).Assembly.GetName().Version.ToString(), CType(about, frmAbout).lblAbout.Text)

        Fake("dsregcmd", body:="echo DeviceName : here")
        Dim shownSize As Size
        Dim info = CType(Answer(Main.btnDSRegCmd, Sub(f)
                                                      ' The size is taken while the dialog is still shown,
                                                      ' before btnClose closes it.
                                                      shownSize = f.Size
                                                      CType(f, frmDSRegCmdInfo).btnClose.PerformClick()
                                                  End Sub), frmDSRegCmdInfo)
        Assert.Equal({"dsregcmd /status"}, Logged())
        Assert.Contains("DeviceName : here", info.txtDSRegCmdInfo.Text)
        ' The dialog opens at the main window's size.
        Assert.Equal(Main.Size, shownSize)
        Assert.False(info.Visible)
    End Sub

    <Fact>
    Public Sub SystemInformationAndWindowsSettings_StartTheirPrograms()
        ' The fakes carry the exact names the program starts: "msinfo32.exe" with ".exe", and
        ' "explorer" without.
        Fake("msinfo32.exe")
        Fake("explorer")
        Main.btnSystemInformation.PerformClick()
        ' Waiting after each click fixes the log order to the click order.
        WaitFor(Function() Logged().Length = 1)
        Main.btnWinSettings.PerformClick()
        WaitFor(Function() Logged().Length = 2)
        Assert.Equal({"msinfo32.exe ", "explorer ms-settings:system"}, Logged())
    End Sub

    <Fact>
    Public Sub RunCleanup_RunsTheCheckedRowsInOrder()
        Fake("cleanmgr.exe")
        Fake("ipconfig.exe")
        Fake("sfc.exe")
        ' Rows 1, 8 and 12 run cleanmgr, ipconfig and sfc, as the log check below shows.
        Main.chkCleanup1.Checked = True
        Main.chkCleanup8.Checked = True
        Main.chkCleanup12.Checked = True
        Main.btnRunCleanup.PerformClick()
        ' The controls are disabled as soon as the click returns, before the background run ends.
        Assert.False(Main.PanelSelections.Enabled OrElse Main.btnSelectAll.Enabled OrElse Main.btnRunCleanup.Enabled)
        Assert.Equal("Start Free Space: 0.00 GB", Main.lblStartFreeSpace.Text)

        WaitFor(Function() Main.lblMessage.Text = "Cleanup complete")
        Assert.Equal({"cleanmgr.exe /d C: /verylowdisk", "ipconfig.exe /flushdns", "sfc.exe /scannow"}, Logged())
        ' Each finished row turns green, while unchecked rows stay gray.
        Assert.Equal("G------G---G--", Dots())
        Assert.False(Main.blnRunning)
        Assert.True(Main.PanelSelections.Enabled AndAlso Main.btnInvertSelection.Enabled AndAlso Main.btnRunCleanup.Enabled)
        Assert.Equal("Space Recovered: 0.00 GB", Main.lblDifferenceFreeSpace.Text)
    End Sub

    <Fact>
    Public Sub RunCleanup_AProgramThatFails_LeavesItsRowRedAndGoesOn()
        ' Exit code 3 marks row 8 as failed, yet row 12 still runs after it.
        Fake("ipconfig.exe", exitCode:=3)
        Fake("sfc.exe")
        Main.chkCleanup8.Checked = True
        Main.chkCleanup12.Checked = True
        Main.btnRunCleanup.PerformClick()
        WaitFor(Function() Not Main.blnRunning)
        Assert.Equal({"ipconfig.exe /flushdns", "sfc.exe /scannow"}, Logged())
        Assert.Equal("-------R---G--", Dots())
    End Sub

    <Fact>
    Public Sub RunCleanup_WithNothingChecked_RunsNothing()
        ' With nothing checked, the click only shows a message box, and OK dismisses it.
        Assert.NotNull(Answer(Main.btnRunCleanup, Sub(box) ClickMessageBoxButton(box, "OK")))
        Assert.False(Main.blnRunning)
        Assert.True(Main.btnRunCleanup.Enabled)
        Assert.Equal(0, Main.MessageStatus)
    End Sub

    <Fact>
    Public Sub Close_WhenNothingRuns_ClosesTheWindow()
        Main.btnClose.PerformClick()
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub Close_DuringARun_AsksFirst()
        ' The two-second sleep keeps the program running long enough to press Close mid-run.
        Fake("defrag.exe", body:="sleep 2")
        Main.chkCleanup14.Checked = True
        Main.btnRunCleanup.PerformClick()
        WaitFor(Function() Main.lblMessage.Text.StartsWith("Running"))
        Assert.Equal("Running: Optimise Drive", Main.lblMessage.Text)
        ' The row whose program is running shows blue.
        Assert.Equal("-------------B", Dots())

        ' Answering No keeps the window open and leaves the run and its timer going.
        Assert.NotNull(Answer(Main.btnClose, Sub(box) ClickMessageBoxButton(box, "No")))
        Assert.True(Main.Visible AndAlso Main.blnRunning AndAlso Main.Timer.Enabled)
        Assert.False(Main.ForcedShutdownOfApplication)

        Answer(Main.btnClose, Sub(box) ClickMessageBoxButton(box, "Yes"))
        Assert.True(Main.IsDisposed AndAlso Main.ForcedShutdownOfApplication AndAlso Main.blnShuttingdown)
        ' Waiting for the worker to stop keeps its work from spilling into the next test.
        WaitFor(Function() Not Main.BackgroundWorker.IsBusy)
    End Sub

    <Fact>
    Public Sub RebootPending_ShowsTheBannerWhileAKeyOrValueIsPresent()
        Assert.False(Main.pnlRebootPending.Visible)
        Using manager = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Session Manager")
            manager.SetValue("PendingFileRenameOperations", {"\??\C:\Temp\old.dll", ""})
            Try
                Reopen()
                Assert.True(Main.pnlRebootPending.Visible)
            Finally
                ' Deleting in Finally means a failed assert still leaves no pending rename for
                ' later windows to see on Load.
                manager.DeleteValue("PendingFileRenameOperations")
            End Try
        End Using
        Const key As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\WindowsUpdate\Auto Update\RebootRequired"
        ' The key's mere presence is enough, so it is created empty and its handle closed at once.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(key).Close()
        Try
            Reopen()
            Assert.True(Main.pnlRebootPending.Visible)
        Finally
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(key)
        End Try
    End Sub

    <Fact>
    Public Sub RunningAsAdmin_SaysWhetherTheUserIsAnAdministrator()
        ' On this platform the root user counts as an administrator.
        Assert.Equal(If(Environment.UserName = "root", "Is Admin", "Is Not Admin"), Main.lblRunningAsAdmin.Text)
    End Sub
End Class
