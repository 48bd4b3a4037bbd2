' Event handlers for a cleanup window with 14 numbered rows. Each row has a check box, two labels
' and a dot picture that share one number, and the same number is used to find the row's controls
' and to choose its command. Run Cleanup checks that something is selected, locks the selection
' and records the free space on C:. It then starts two timers. Timer_Tick starts each checked row
' in turn by placing a command and its arguments in shared fields and handing them to the
' BackgroundWorker. DoWork runs that program and stores its exit code, and RunWorkerCompleted
' colours the row's dot from that code. After row 14 the timer shows how much space was recovered
' and unlocks the selection, while TimerMessage_Tick keeps the status label in step with
' MessageStatus.
Imports System.Security.Principal
Imports System.Diagnostics
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports Microsoft.Win32

Partial Public Class WindowsSystemCleanup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports a pending restart when any one of the registry keys or values below exists. OpenSubKey
    ''' and GetValue return Nothing for a missing key or value, so only presence is tested.
    ''' </summary>
    Private Function RebootPending() As Boolean

        ' boolReboot starts as False, and each check below can only set it to True, so the result
        ' is an OR of all the checks and their order does not matter.
        Dim boolReboot As Boolean

        Dim SERVER_MANAGER_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\ServerManager\\CurrentRebootAttempts")
        Dim PACKAGES_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Component Based Servicing\\PackagesPending")
        Dim REBOOT_IN_PROGRESS_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Component Based Servicing\\RebootInProgress")
        Dim WINDOWS_UPDATE_CBS_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Component Based Servicing\\RebootPending")
        Dim DVD_REBOOT_SIGNAL_REGISTRY_KEY As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\\SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\RunOnce", "DVDRebootSignal", Nothing)
        Dim WINDOWS_UPDATE_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\WindowsUpdate\\Auto Update\\PostRebootReporting")
        Dim WINDOWS_UPDATE_AUTOUPDATE_REGISTRY_KEY As Object = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\WindowsUpdate\\Auto Update\\RebootRequired")
        Dim SESSION_MANAGER_REGISTRY_KEY As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\\SYSTEM\\CurrentControlSet\\Control\\Session Manager", "PendingFileRenameOperations", Nothing)
        Dim SESSION_MANAGER_REGISTRY_KEY_2 As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\\SYSTEM\\CurrentControlSet\\Control\\Session Manager", "PendingFileRenameOperations2", Nothing)
        Dim NETLOGON_REGISTRY_KEY_AVOIDSPNSET As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\\SYSTEM\\CurrentControlSet\\Services\\Netlogon", "AvoidSpnSet", Nothing)
        Dim NETLOGON_REGISTRY_KEY_JOINDOMAIN As Object = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\\SYSTEM\\CurrentControlSet\\Services\\Netlogon", "JoinDomain", Nothing)

        If SERVER_MANAGER_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If PACKAGES_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If REBOOT_IN_PROGRESS_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If WINDOWS_UPDATE_CBS_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If DVD_REBOOT_SIGNAL_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If WINDOWS_UPDATE_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If WINDOWS_UPDATE_AUTOUPDATE_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If SESSION_MANAGER_REGISTRY_KEY IsNot Nothing Then boolReboot = True
        If SESSION_MANAGER_REGISTRY_KEY_2 IsNot Nothing Then boolReboot = True
        If NETLOGON_REGISTRY_KEY_AVOIDSPNSET IsNot Nothing Then boolReboot = True
        If NETLOGON_REGISTRY_KEY_JOINDOMAIN IsNot Nothing Then boolReboot = True

        ' Only the six OpenSubKey results are RegistryKey handles; the GetValue results are plain
        ' values and stay out of this list. A key that was not found is Nothing in the array, and
        ' the ?. operator skips it.
        For Each key As RegistryKey In {SERVER_MANAGER_REGISTRY_KEY, PACKAGES_REGISTRY_KEY, REBOOT_IN_PROGRESS_REGISTRY_KEY, WINDOWS_UPDATE_CBS_REGISTRY_KEY, WINDOWS_UPDATE_REGISTRY_KEY, WINDOWS_UPDATE_AUTOUPDATE_REGISTRY_KEY}
            key?.Close()
        Next

        Return boolReboot

    End Function


    ''' <summary>
    ''' Starts System Information in a normal window. Any failure to start it is caught and dropped,
    ''' so the click then does nothing.
    ''' </summary>
    Private Sub btnSystemInformation_Click(sender As Object, e As EventArgs) Handles btnSystemInformation.Click
        Try
            Dim psi As New ProcessStartInfo
            psi.FileName = "msinfo32.exe"
            psi.WindowStyle = ProcessWindowStyle.Normal
            Process.Start(psi)
        Catch ex As Exception
        Finally

        End Try
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        ' The dialog is modal, so the main window stays blocked until the About box closes.
        frmAbout.ShowDialog()
    End Sub

    Private Sub btnDSRegCmd_Click(sender As Object, e As EventArgs) Handles btnDSRegCmd.Click
        Try
            ' UseShellExecute must be False for RedirectStandardOutput to work. The window
            ' settings keep the console tool out of sight.
            Dim proc As Process = Process.Start(New ProcessStartInfo With {
            .FileName = "dsregcmd",
            .Arguments = "/status",
            .UseShellExecute = False,
            .RedirectStandardError = False,
            .RedirectStandardOutput = True,
            .CreateNoWindow = True,
            .WindowStyle = ProcessWindowStyle.Hidden
        })

            ' The output is read to the end before waiting. If the code waited first, a full
            ' output pipe could leave dsregcmd blocked on writing while this thread waits for it
            ' to exit.
            Dim text As String = proc.StandardOutput.ReadToEnd
            proc.WaitForExit()
            ' The text goes into the dialog's box before ShowDialog so it is there when the dialog
            ' appears. If dsregcmd fails to start, the Catch skips the dialog entirely.
            frmDSRegCmdInfo.txtDSRegCmdInfo.Text = text
            frmDSRegCmdInfo.ShowDialog()
        Catch ex As Exception
        Finally

        End Try
    End Sub
    Private Sub btnWinSettings_Click(sender As Object, e As EventArgs) Handles btnWinSettings.Click
        Try
            ' When explorer is given the ms-settings URI, it opens the Settings app at its System
            ' page.
            Process.Start(New ProcessStartInfo("explorer") With {.Arguments = "ms-settings:system"})
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns AvailableFreeSpace for C:, which is the space open to the current user and so
    ''' respects any disk quota. It returns 0 when no ready drive is named exactly "C:\".
    ''' </summary>
    Private Function C_Free_Space() As Long
        Dim drives() As DriveInfo
        drives = DriveInfo.GetDrives()
        Dim TotalAvailablebytes As Long
        For Each d As DriveInfo In drives
            If d.IsReady Then
                If d.Name = "C:\" Then
                    TotalAvailablebytes = d.AvailableFreeSpace
                End If
            End If
        Next

        Return TotalAvailablebytes
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        StartFreeSpace = 0
        EndFreeSpace = 0
    End Sub

    ''' <summary>
    ''' One handler serves all 14 boxes and repaints the row from the box's current state. A checked
    ''' row gets a yellow dot and lime labels; an unchecked row gets a gray dot and white labels.
    ''' Because it reads the state rather than flipping it, calling it again for the same row gives
    ''' the same result, and GetStartedInterface and lblCleanup_Click rely on that.
    ''' </summary>
    Private Sub chkCleanup_CheckedChanged(sender As Object, e As EventArgs) Handles chkCleanup3.CheckedChanged, chkCleanup2.CheckedChanged, chkCleanup1.CheckedChanged, chkCleanup4.CheckedChanged, chkCleanup12.CheckedChanged, chkCleanup11.CheckedChanged, chkCleanup10.CheckedChanged, chkCleanup9.CheckedChanged, chkCleanup8.CheckedChanged, chkCleanup7.CheckedChanged, chkCleanup6.CheckedChanged, chkCleanup5.CheckedChanged, chkCleanup14.CheckedChanged, chkCleanup13.CheckedChanged
        Dim SenderChk As New CheckBox
        Try
            ' A cast failure is swallowed here, and SenderChk keeps the new CheckBox made above.
            SenderChk = CType(sender, CheckBox)
        Catch

        End Try
        Dim ChkName As String = SenderChk.Name
        ' The row is found by comparing the sender's Name with each row's box name.
        Select Case ChkName
            Case chkCleanup1.Name
                If chkCleanup1.Checked Then
                    picCleanup1.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup1_1.ForeColor = Color.Lime
                    lblCleanup1_2.ForeColor = Color.Lime
                Else
                    picCleanup1.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup1_1.ForeColor = Color.White
                    lblCleanup1_2.ForeColor = Color.White
                End If
            Case chkCleanup2.Name
                If chkCleanup2.Checked Then
                    picCleanup2.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup2_1.ForeColor = Color.Lime
                    lblCleanup2_2.ForeColor = Color.Lime
                Else
                    picCleanup2.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup2_1.ForeColor = Color.White
                    lblCleanup2_2.ForeColor = Color.White
                End If
            Case chkCleanup3.Name
                If chkCleanup3.Checked Then
                    picCleanup3.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup3_1.ForeColor = Color.Lime
                    lblCleanup3_2.ForeColor = Color.Lime
                Else
                    picCleanup3.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup3_1.ForeColor = Color.White
                    lblCleanup3_2.ForeColor = Color.White
                End If
            Case chkCleanup4.Name
                If chkCleanup4.Checked Then
                    picCleanup4.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup4_1.ForeColor = Color.Lime
                    lblCleanup4_2.ForeColor = Color.Lime
                Else
                    picCleanup4.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup4_1.ForeColor = Color.White
                    lblCleanup4_2.ForeColor = Color.White
                End If
            Case chkCleanup5.Name
                If chkCleanup5.Checked Then
                    picCleanup5.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup5_1.ForeColor = Color.Lime
                    lblCleanup5_2.ForeColor = Color.Lime
                Else
                    picCleanup5.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup5_1.ForeColor = Color.White
                    lblCleanup5_2.ForeColor = Color.White
                End If
            Case chkCleanup6.Name
                If chkCleanup6.Checked Then
                    picCleanup6.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup6_1.ForeColor = Color.Lime
                    lblCleanup6_2.ForeColor = Color.Lime
                Else
                    picCleanup6.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup6_1.ForeColor = Color.White
                    lblCleanup6_2.ForeColor = Color.White
                End If
            Case chkCleanup7.Name
                If chkCleanup7.Checked Then
                    picCleanup7.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup7_1.ForeColor = Color.Lime
                    lblCleanup7_2.ForeColor = Color.Lime
                Else
                    picCleanup7.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup7_1.ForeColor = Color.White
                    lblCleanup7_2.ForeColor = Color.White
                End If
            Case chkCleanup8.Name
                If chkCleanup8.Checked Then
                    picCleanup8.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup8_1.ForeColor = Color.Lime
                    lblCleanup8_2.ForeColor = Color.Lime
                Else
                    picCleanup8.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup8_1.ForeColor = Color.White
                    lblCleanup8_2.ForeColor = Color.White
                End If
            Case chkCleanup9.Name
                If chkCleanup9.Checked Then
                    picCleanup9.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup9_1.ForeColor = Color.Lime
                    lblCleanup9_2.ForeColor = Color.Lime
                Else
                    picCleanup9.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup9_1.ForeColor = Color.White
                    lblCleanup9_2.ForeColor = Color.White
                End If
            Case chkCleanup10.Name
                If chkCleanup10.Checked Then
                    picCleanup10.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup10_1.ForeColor = Color.Lime
                    lblCleanup10_2.ForeColor = Color.Lime
                Else
                    picCleanup10.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup10_1.ForeColor = Color.White
                    lblCleanup10_2.ForeColor = Color.White
                End If
            Case chkCleanup11.Name
                If chkCleanup11.Checked Then
                    picCleanup11.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup11_1.ForeColor = Color.Lime
                    lblCleanup11_2.ForeColor = Color.Lime
                Else
                    picCleanup11.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup11_1.ForeColor = Color.White
                    lblCleanup11_2.ForeColor = Color.White
                End If
            Case chkCleanup12.Name
                If chkCleanup12.Checked Then
                    picCleanup12.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup12_1.ForeColor = Color.Lime
                    lblCleanup12_2.ForeColor = Color.Lime
                Else
                    picCleanup12.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup12_1.ForeColor = Color.White
                    lblCleanup12_2.ForeColor = Color.White
                End If
            Case chkCleanup13.Name
                If chkCleanup13.Checked Then
                    picCleanup13.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup13_1.ForeColor = Color.Lime
                    lblCleanup13_2.ForeColor = Color.Lime
                Else
                    picCleanup13.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup13_1.ForeColor = Color.White
                    lblCleanup13_2.ForeColor = Color.White
                End If
            Case chkCleanup14.Name
                If chkCleanup14.Checked Then
                    picCleanup14.Image = My.Resources.Resource1.Yellow_Dot
                    lblCleanup14_1.ForeColor = Color.Lime
                    lblCleanup14_2.ForeColor = Color.Lime
                Else
                    picCleanup14.Image = My.Resources.Resource1.Gray_Dot
                    lblCleanup14_1.ForeColor = Color.White
                    lblCleanup14_2.ForeColor = Color.White
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Clicking either label of a row toggles that row's box, so both labels act as part of the
    ''' check box.
    ''' </summary>
    Private Sub lblCleanup_Click(sender As Object, e As EventArgs) Handles lblCleanup12_2.Click, lblCleanup11_2.Click, lblCleanup10_2.Click, lblCleanup9_2.Click, lblCleanup8_2.Click, lblCleanup7_2.Click, lblCleanup12_1.Click, lblCleanup11_1.Click, lblCleanup10_1.Click, lblCleanup9_1.Click, lblCleanup8_1.Click, lblCleanup7_1.Click, lblCleanup5_2.Click, lblCleanup6_2.Click, lblCleanup3_2.Click, lblCleanup1_2.Click, lblCleanup4_2.Click, lblCleanup2_2.Click, lblCleanup6_1.Click, lblCleanup5_1.Click, lblCleanup4_1.Click, lblCleanup3_1.Click, lblCleanup2_1.Click, lblCleanup1_1.Click, lblCleanup13_2.Click, lblCleanup14_2.Click, lblCleanup14_1.Click, lblCleanup13_1.Click
        Dim SenderLbl As New Label
        Try
            SenderLbl = CType(sender, Label)
        Catch

        End Try
        Dim LblName As String = SenderLbl.Name

        Select Case LblName
            Case lblCleanup1_1.Name, lblCleanup1_2.Name
                chkCleanup1.Checked = Not chkCleanup1.Checked
                ' Setting Checked already raises CheckedChanged when the value changes. This
                ' direct call repaints the row once more, with the same result.
                chkCleanup_CheckedChanged(chkCleanup1, Nothing)
            Case lblCleanup2_1.Name, lblCleanup2_2.Name
                chkCleanup2.Checked = Not chkCleanup2.Checked
                chkCleanup_CheckedChanged(chkCleanup2, Nothing)
            Case lblCleanup3_1.Name, lblCleanup3_2.Name
                chkCleanup3.Checked = Not chkCleanup3.Checked
                chkCleanup_CheckedChanged(chkCleanup3, Nothing)
            Case lblCleanup4_1.Name, lblCleanup4_2.Name
                chkCleanup4.Checked = Not chkCleanup4.Checked
                chkCleanup_CheckedChanged(chkCleanup4, Nothing)
            Case lblCleanup5_1.Name, lblCleanup5_2.Name
                chkCleanup5.Checked = Not chkCleanup5.Checked
                chkCleanup_CheckedChanged(chkCleanup5, Nothing)
            Case lblCleanup6_1.Name, lblCleanup6_2.Name
                chkCleanup6.Checked = Not chkCleanup6.Checked
                chkCleanup_CheckedChanged(chkCleanup6, Nothing)
            Case lblCleanup7_1.Name, lblCleanup7_2.Name
                chkCleanup7.Checked = Not chkCleanup7.Checked
                chkCleanup_CheckedChanged(chkCleanup7, Nothing)
            Case lblCleanup8_1.Name, lblCleanup8_2.Name
                chkCleanup8.Checked = Not chkCleanup8.Checked
                chkCleanup_CheckedChanged(chkCleanup8, Nothing)
            Case lblCleanup9_1.Name, lblCleanup9_2.Name
                chkCleanup9.Checked = Not chkCleanup9.Checked
                chkCleanup_CheckedChanged(chkCleanup9, Nothing)
            Case lblCleanup10_1.Name, lblCleanup10_2.Name
                chkCleanup10.Checked = Not chkCleanup10.Checked
                chkCleanup_CheckedChanged(chkCleanup10, Nothing)
            Case lblCleanup11_1.Name, lblCleanup11_2.Name
                chkCleanup11.Checked = Not chkCleanup11.Checked
                chkCleanup_CheckedChanged(chkCleanup11, Nothing)
            Case lblCleanup12_1.Name, lblCleanup12_2.Name
                chkCleanup12.Checked = Not chkCleanup12.Checked
                chkCleanup_CheckedChanged(chkCleanup12, Nothing)
            Case lblCleanup13_1.Name, lblCleanup13_2.Name
                chkCleanup13.Checked = Not chkCleanup13.Checked
                chkCleanup_CheckedChanged(chkCleanup13, Nothing)
            Case lblCleanup14_1.Name, lblCleanup14_2.Name
                chkCleanup14.Checked = Not chkCleanup14.Checked
                chkCleanup_CheckedChanged(chkCleanup14, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Each assignment that changes a box raises CheckedChanged, which repaints that row. A box
    ''' that is already checked raises nothing and keeps its look.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        chkCleanup1.Checked = True
        chkCleanup2.Checked = True
        chkCleanup3.Checked = True
        chkCleanup4.Checked = True
        chkCleanup5.Checked = True
        chkCleanup6.Checked = True
        chkCleanup7.Checked = True
        chkCleanup8.Checked = True
        chkCleanup9.Checked = True
        chkCleanup10.Checked = True
        chkCleanup11.Checked = True
        chkCleanup12.Checked = True
        chkCleanup13.Checked = True
        chkCleanup14.Checked = True
    End Sub

    Private Sub btnDeSelectAll_Click(sender As Object, e As EventArgs) Handles btnDeSelectAll.Click
        chkCleanup1.Checked = False
        chkCleanup2.Checked = False
        chkCleanup3.Checked = False
        chkCleanup4.Checked = False
        chkCleanup5.Checked = False
        chkCleanup6.Checked = False
        chkCleanup7.Checked = False
        chkCleanup8.Checked = False
        chkCleanup9.Checked = False
        chkCleanup10.Checked = False
        chkCleanup11.Checked = False
        chkCleanup12.Checked = False
        chkCleanup13.Checked = False
        chkCleanup14.Checked = False
    End Sub

    ''' <summary>
    ''' Each box flips, and every flip raises CheckedChanged, so all 14 rows are repainted.
    ''' </summary>
    Private Sub btnInvertSelection_Click(sender As Object, e As EventArgs) Handles btnInvertSelection.Click
        chkCleanup1.Checked = Not chkCleanup1.Checked
        chkCleanup2.Checked = Not chkCleanup2.Checked
        chkCleanup3.Checked = Not chkCleanup3.Checked
        chkCleanup4.Checked = Not chkCleanup4.Checked
        chkCleanup5.Checked = Not chkCleanup5.Checked
        chkCleanup6.Checked = Not chkCleanup6.Checked
        chkCleanup7.Checked = Not chkCleanup7.Checked
        chkCleanup8.Checked = Not chkCleanup8.Checked
        chkCleanup9.Checked = Not chkCleanup9.Checked
        chkCleanup10.Checked = Not chkCleanup10.Checked
        chkCleanup11.Checked = Not chkCleanup11.Checked
        chkCleanup12.Checked = Not chkCleanup12.Checked
        chkCleanup13.Checked = Not chkCleanup13.Checked
        chkCleanup14.Checked = Not chkCleanup14.Checked
    End Sub

    ''' <summary>
    ''' Repaints all 14 rows from their current Checked state. Run Cleanup calls it to replace the
    ''' blue, green and red dots left by an earlier run with yellow or gray.
    ''' </summary>
    Public Sub GetStartedInterface()
        chkCleanup_CheckedChanged(chkCleanup1, Nothing)
        chkCleanup_CheckedChanged(chkCleanup2, Nothing)
        chkCleanup_CheckedChanged(chkCleanup3, Nothing)
        chkCleanup_CheckedChanged(chkCleanup4, Nothing)
        chkCleanup_CheckedChanged(chkCleanup5, Nothing)
        chkCleanup_CheckedChanged(chkCleanup6, Nothing)
        chkCleanup_CheckedChanged(chkCleanup7, Nothing)
        chkCleanup_CheckedChanged(chkCleanup8, Nothing)
        chkCleanup_CheckedChanged(chkCleanup9, Nothing)
        chkCleanup_CheckedChanged(chkCleanup10, Nothing)
        chkCleanup_CheckedChanged(chkCleanup11, Nothing)
        chkCleanup_CheckedChanged(chkCleanup12, Nothing)
        chkCleanup_CheckedChanged(chkCleanup13, Nothing)
        chkCleanup_CheckedChanged(chkCleanup14, Nothing)
    End Sub

    ''' <summary>
    ''' IsInRole(Administrator) tests the current process token. Under UAC, a process that is not
    ''' elevated reports False even for a member of Administrators. The label is set as a side
    ''' effect, and the return value matches it.
    ''' </summary>
    Public Function CheckIfUserIsAdmin() As Boolean
        Dim identity = WindowsIdentity.GetCurrent()
        Dim principal = New WindowsPrincipal(identity)
        Dim isAdmin As Boolean = principal.IsInRole(WindowsBuiltInRole.Administrator)
        If isAdmin Then
            lblRunningAsAdmin.Text = "Is Admin"
            Return True
        Else
            lblRunningAsAdmin.Text = "Is Not Admin"
            Return False
        End If
    End Function

#Region "Run Cleanup"

    ''' <summary>
    ''' The row that runs, or ran last, in the BackgroundWorker: 0 before a run's first row.
    ''' </summary>
    Private CurrentCleanup As Integer

    Private Sub btnRunCleanup_Click(sender As Object, e As EventArgs) Handles btnRunCleanup.Click
        ' Only check boxes that are direct children of PanelSelections are counted.
        If Not PanelSelections.Controls.OfType(Of CheckBox)().Any(Function(chk) chk.Checked) Then
            MessageBox.Show("Please select at least one cleanup to run.", "Windows System Cleanup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' While blnRunning is True, Close asks for confirmation before quitting.
        blnRunning = True
        EnableSelection(False)
        ' Rows left green or red by an earlier run show as pending again.
        GetStartedInterface()
        ' Free space is measured before any row runs; Timer_Tick later subtracts this value to get
        ' Space Recovered.
        StartFreeSpace = C_Free_Space()
        lblStartFreeSpace.Text = "Start Free Space: " + FormatFreeSpace(StartFreeSpace)
        ' Starting at 0 means the first increment in Timer_Tick lands on row 1.
        CurrentCleanup = 0
        ' MessageStatus 2 makes the status label show "Pending..." until the first row starts.
        MessageStatus = 2
        Timer.Start()
        TimerMessage.Start()
    End Sub

    ''' <summary>
    ''' Once the BackgroundWorker is free, starts the next checked row in it, in row order. When no
    ''' checked row is left, the run ends.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        ' While a row runs, each tick does nothing. The next row starts on the first tick after
        ' the worker is free, so rows never overlap.
        If BackgroundWorker.IsBusy Then Exit Sub
        ' Skips unchecked rows. For example, with only rows 2 and 5 checked, the first tick moves
        ' 1→2 and starts row 2. A later tick moves 3→4→5 and starts row 5. A tick after that moves
        ' from 6 up to 15, which ends the run.
        Do
            CurrentCleanup += 1
            ' Once past row 14 the run is over: space is measured again, the status becomes
            ' complete and the selection is unlocked.
            If CurrentCleanup > 14 Then
                Timer.Stop()
                EndFreeSpace = C_Free_Space()
                ' The difference is negative if C: lost space during the run; FormatFreeSpace then
                ' shows a minus sign.
                DifferenceFreeSpace = EndFreeSpace - StartFreeSpace
                lblEndFreeSpace.Text = "End Free Space: " + FormatFreeSpace(EndFreeSpace)
                lblDifferenceFreeSpace.Text = "Space Recovered: " + FormatFreeSpace(DifferenceFreeSpace)
                MessageStatus = 3
                blnRunning = False
                EnableSelection(True)
                Exit Sub
            End If
        Loop Until CType(PanelSelections.Controls("chkCleanup" & CurrentCleanup), CheckBox).Checked

        ' The name shown in the status label is the row's first label text, found by the name
        ' pattern lblCleanup<n>_1.
        BackgroundProcessName = PanelSelections.Controls("lblCleanup" & CurrentCleanup & "_1").Text
        ' The case numbers must match the row numbers in the control names; moving a row without
        ' also changing this table would run the wrong command for it.
        Select Case CurrentCleanup
            Case 1
                BackgroundProcessCommand = "cleanmgr.exe"
                BackgroundProcessArguments = "/d C: /verylowdisk"
            Case 2
                BackgroundProcessCommand = "cmd.exe"
                ' With /s /q /f, del also deletes files in subfolders, including read-only files,
                ' and does not prompt; the folders themselves remain. cmd expands %TEMP% for the
                ' account the program runs under.
                BackgroundProcessArguments = "/c del /f /s /q ""%TEMP%\*"""
            Case 3
                BackgroundProcessCommand = "cmd.exe"
                BackgroundProcessArguments = "/c del /f /s /q ""%SystemRoot%\Temp\*"""
            Case 4
                BackgroundProcessCommand = "cmd.exe"
                BackgroundProcessArguments = "/c del /f /s /q ""%SystemRoot%\Prefetch\*"""
            Case 5
                BackgroundProcessCommand = "cmd.exe"
                ' rd /s /q removes the Download folder itself along with everything inside it.
                BackgroundProcessArguments = "/c rd /s /q ""%SystemRoot%\SoftwareDistribution\Download"""
            Case 6
                BackgroundProcessCommand = "PowerShell.exe"
                ' -NoProfile stops PowerShell from loading the user's profile scripts before the
                ' command runs.
                BackgroundProcessArguments = "-NoProfile -Command Clear-RecycleBin -Force"
            Case 7
                BackgroundProcessCommand = "PowerShell.exe"
                BackgroundProcessArguments = "-NoProfile -Command Delete-DeliveryOptimizationCache -Force"
            Case 8
                BackgroundProcessCommand = "ipconfig.exe"
                BackgroundProcessArguments = "/flushdns"
            Case 9
                BackgroundProcessCommand = "DISM.exe"
                BackgroundProcessArguments = "/Online /Cleanup-Image /StartComponentCleanup"
            Case 10
                BackgroundProcessCommand = "DISM.exe"
                BackgroundProcessArguments = "/Online /Cleanup-Image /StartComponentCleanup /ResetBase"
            Case 11
                BackgroundProcessCommand = "DISM.exe"
                BackgroundProcessArguments = "/Online /Cleanup-Image /RestoreHealth"
            Case 12
                BackgroundProcessCommand = "sfc.exe"
                BackgroundProcessArguments = "/scannow"
            Case 13
                BackgroundProcessCommand = "chkdsk.exe"
                BackgroundProcessArguments = "C: /scan"
            Case 14
                BackgroundProcessCommand = "defrag.exe"
                BackgroundProcessArguments = "C: /O"
        End Select
        ' A blue dot marks the row that is running; RunWorkerCompleted replaces it when the
        ' program ends.
        CType(PanelSelections.Controls("picCleanup" & CurrentCleanup), PictureBox).Image = My.Resources.Resource1.Blue_Dot
        ' MessageStatus 1 makes TimerMessage_Tick show this row's name.
        MessageStatus = 1
        ' The command, arguments and name fields are set above before RunWorkerAsync, so DoWork on
        ' the worker thread reads the values for this row.
        BackgroundWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker's own thread, so it touches no control: ReturnCodeForBackgroundWorker gets
    ''' the program's exit code, or the reason it could not start.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker.DoWork
        ' Waiting for the program to exit keeps the worker busy for the program's whole run, and
        ' that busy state is what holds Timer_Tick back from starting the next row.
        Try
            Dim proc As Process = Process.Start(New ProcessStartInfo With {
            .FileName = BackgroundProcessCommand,
            .Arguments = BackgroundProcessArguments,
            .UseShellExecute = False,
            .CreateNoWindow = True,
            .WindowStyle = ProcessWindowStyle.Hidden
        })
            proc.WaitForExit()
            ' The exit code is stored as text; only "0" later turns the dot green.
            ReturnCodeForBackgroundWorker = proc.ExitCode.ToString()
        Catch ex As Exception
            ' If the program cannot be started, the error message is stored instead. It is never
            ' "0", so the row turns red.
            ReturnCodeForBackgroundWorker = ex.Message
        End Try
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        ' After Close stopped a run, the window that held the row is gone.
        If blnShuttingdown Then Exit Sub
        ' CurrentCleanup still holds the row that just ran, because Timer_Tick moves on only after
        ' the worker is no longer busy.
        Dim dot As PictureBox = CType(PanelSelections.Controls("picCleanup" & CurrentCleanup), PictureBox)
        ' Success means an exact "0". Any nonzero exit code, or a stored error message, turns the
        ' dot red.
        If ReturnCodeForBackgroundWorker = "0" Then
            dot.Image = My.Resources.Resource1.Green_Dot
        Else
            dot.Image = My.Resources.Resource1.Red_Dot
        End If
    End Sub

    Private Sub TimerMessage_Tick(sender As Object, e As EventArgs) Handles TimerMessage.Tick
        ' MessageStatus 1 means running, 2 pending and 3 complete; any other value clears the
        ' label. Because the label changes only on a tick, it can lag MessageStatus by up to one
        ' timer interval.
        Select Case MessageStatus
            Case 1
                lblMessage.Text = "Running: " + BackgroundProcessName
            Case 2
                lblMessage.Text = "Pending..."
            Case 3
                lblMessage.Text = "Cleanup complete"
            Case Else
                lblMessage.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' The rows, the three selection buttons and Run Cleanup are disabled while a run goes on.
    ''' </summary>
    Private Sub EnableSelection(enabled As Boolean)
        ' Disabling the panel also disables every row inside it, so label clicks stop toggling
        ' rows as well.
        PanelSelections.Enabled = enabled
        btnSelectAll.Enabled = enabled
        btnDeSelectAll.Enabled = enabled
        btnInvertSelection.Enabled = enabled
        btnRunCleanup.Enabled = enabled
    End Sub

    Private Function FormatFreeSpace(bytes As Long) As String
        ' 1073741824 is 1024³ bytes. VB's / operator gives a Double, so 5368709120 bytes shows as
        ' "5.00 GB" and 1610612736 bytes as "1.50 GB". The decimal separator follows the current
        ' culture.
        Return (bytes / 1073741824).ToString("0.00") + " GB"
    End Function

#End Region

    ''' <summary>
    ''' Closing the main window ends the program. While a cleanup runs it asks first, and No leaves
    ''' the run going.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If blnRunning Then
            If MessageBox.Show("A cleanup is running. Stop it and close?", "Windows System Cleanup", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            ' Both flags are set before Close. blnShuttingdown makes RunWorkerCompleted return
            ' without touching the row's dot.
            ForcedShutdownOfApplication = True
            blnShuttingdown = True
            ' Stopping Timer means no further row can start; stopping TimerMessage freezes the
            ' status label.
            Timer.Stop()
            TimerMessage.Stop()
        End If
        ' When no run is going on, the window closes with no question asked.
        Me.Close()
    End Sub

End Class
