' Event handlers and helpers of the main form that store user options as per-user VB settings
' under "Shutdown_Manager" through SaveSetting and GetSetting. Nearly every handler first stamps
' AuToHideToTrayLastTime with Now. Timer5 and Timer6 require CheckUpDelay seconds since that stamp
' before an automatic update check, so any user activity postpones it. Manual update checks set
' shared flags and arm Timer3, whose tick calls ChckUpdate. Option handlers return early while
' FormIsLoading is set, so filling controls during load does not write settings back. The file
' also covers the shutdown sound, clock synchronization, the news browser and the volume display.
#Region "Imports"
Imports DevExpress.XtraEditors

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Reset Sounds / Sound Scheme"

    ''' <summary>
    ''' Reads the stored value back into Label40 after saving it, so the label shows exactly what
    ''' was persisted. A cancelled dialog leaves FileName empty, so nothing is saved.
    ''' </summary>
    Private Sub SimpleButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton20.Click ' select sound
        AuToHideToTrayLastTime = Now
        Dim J As String
        Dim TT As String = ""
        J = Application.StartupPath
        ' Clearing FileName first is what lets the check below detect a cancelled dialog; without
        ' it, the previous selection would be saved again.
        OpenFileDialog1.FileName = ""
        TT = OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            SaveSetting("Shutdown_Manager", "Options", "UserSound", OpenFileDialog1.FileName)
            Label40.Text = GetSetting("Shutdown_Manager", "Options", "UserSound", "")
        End If
    End Sub

    Private Sub SimpleButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton21.Click ' play sound
        AuToHideToTrayLastTime = Now
        ' An empty UserSound means the default: the embedded shutdown resource plays in the
        ' background. The setting is read again for each test below.
        If GetSetting("Shutdown_Manager", "Options", "UserSound", "") = "" Then My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)
        If GetSetting("Shutdown_Manager", "Options", "UserSound", "") <> "" Then
            Try
                Dim UserSound As String = GetSetting("Shutdown_Manager", "Options", "UserSound", "")
                Sound.PlaySound(UserSound, 1, 1) : Exit Try
            Catch ex As Exception
                ' If playing the stored file throws, the built-in sound plays instead. The stored
                ' path is then cleared, so later plays and the label both revert to the default.
                My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)
                SaveSetting("Shutdown_Manager", "Options", "UserSound", "")
                Label40.Text = "Default Sound"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The empty string written here is what the play handler treats as "use the default sound".
    ''' </summary>
    Private Sub SimpleButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton22.Click ' reset sounds
        AuToHideToTrayLastTime = Now
        SaveSetting("Shutdown_Manager", "Options", "UserSound", "")
        Label40.Text = "Default Sound"
    End Sub

    ''' <summary>
    ''' Does nothing once ShutdownStarted is set. Otherwise it opens XtraTabPage6 and restores the
    ''' window. When admin protection exists and PanelControl24 is showing, it opens Form3 modally
    ''' with Admin_Protection_Selection 0.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage6
        Me.Visible = True : Me.WindowState = FormWindowState.Normal : AllowMovesSavings = True
        If Me.Visible = False And Admin_Protection_Exists = True Then Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
        If Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
    End Sub

    ''' <summary>
    ''' Clearing AuToCheckUpdates makes Timer5 disable itself on its next tick. The UpdateIsChecking
    ''' guard stops a second check while one is running. DoEvents lets frmUpdates paint. ChckUpdate
    ''' then runs from Timer3's tick after this handler returns, not inside it.
    ''' </summary>
    Private Sub CheckUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUpdatesToolStripMenuItem.Click ' Menu under Sysicon
        AuToHideToTrayLastTime = Now
        AuToCheckUpdates = False
        If UpdateIsChecking = True Then Exit Sub
        Label43.Text = ""
        UpdateIsChecking = True : ChckUpdtIsAutomatic = False
        ChckUpdateResult = "" : UpdateMessageReached = False
        If ChckUpdtIsAutomatic = False Then
            UpdateIsChecking = True
            SaveLogs("Manual Update Check") : LoadLogs()
            frmUpdates.Show()
            Application.DoEvents()
        End If
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same sequence as the tray-menu handler above; keep the two in step when changing either.
    ''' </summary>
    Private Sub SimpleButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton23.Click ' Manual Update Check
        AuToHideToTrayLastTime = Now
        AuToCheckUpdates = False
        If UpdateIsChecking = True Then Exit Sub
        Label43.Text = ""
        UpdateIsChecking = True : ChckUpdtIsAutomatic = False
        ChckUpdateResult = "" : UpdateMessageReached = False
        If ChckUpdtIsAutomatic = False Then
            UpdateIsChecking = True
            SaveLogs("Manual Update Check") : LoadLogs()
            frmUpdates.Show()
            Application.DoEvents()
        End If
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling Timer3 before calling ChckUpdate makes it fire once per manual request.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick ' manual
        Timer3.Enabled = False : ChckUpdate()
    End Sub

    ''' <summary>
    ''' Countdown for the single automatic check after start-up.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick ' automatic check

        ' Stops for good when auto-check is off, when a periodic UpdtDelay is set (Timer6 handles
        ' that case), or when UpdateIsChecked shows a check has already finished.
        If AuToCheckUpdates = False Or CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) <> 0 Or UpdateIsChecked = True Then
            Timer5.Enabled = False
            Exit Sub
        End If

        ' While a check runs, the timer keeps ticking without doing anything.
        If UpdateIsChecking = True Then Exit Sub

        ' During shutdown the countdown is hidden, but the timer stays alive at one-second ticks.
        If ShutdownStarted = True Then
            Label43.Text = ""
            Timer5.Interval = 1000
            PictureEdit7.Visible = False : Exit Sub
        End If

        ' Example: CheckUpDelay 30 with the last activity 12 seconds ago shows "Update check in 18
        ' sec" and ticks again in 1 s. In this single-line If, everything after Else, including
        ' Exit Sub, belongs to the Else branch. At 30 seconds or more, the label clears, the timer
        ' stops, and execution falls through to the check.
        Dim SecsElapsed As Integer = DateDiff(DateInterval.Second, AuToHideToTrayLastTime, Now)
        If SecsElapsed >= CheckUpDelay Then Label43.Text = "" : Timer5.Enabled = False Else Label43.Text = "Update check in " & (CheckUpDelay - SecsElapsed) & " sec" : Timer5.Interval = 1000 : PictureEdit7.Visible = False : Exit Sub

        SaveLogs("Automatic Update Check") : LoadLogs()
        PictureEdit7.Visible = True : Application.DoEvents()
        UpdateIsChecking = True : ChckUpdtIsAutomatic = True
        ChckUpdateResult = "" : UpdateMessageReached = False
        Application.DoEvents()
        ChckUpdate()
        ' If ChckUpdate leaves ChckUpdateResult as "na", the timer is re-armed at 60000 ms to
        ' retry a minute later. Any other result leaves Timer5 disabled from the countdown step.
        If ChckUpdateResult = "na" Then UpdateIsChecked = False : Timer5.Interval = 60000 : Timer5.Enabled = True
        PictureEdit7.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Stores the flag as the text "True" or "False", which the other readers of this setting
    ''' expect.
    ''' </summary>
    Private Sub CheckEdit22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit22.CheckedChanged ' Auto check
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        AuToCheckUpdates = CheckEdit22.Checked
        SaveSetting("Shutdown_Manager", "Options", "AuToCheckUpdates", AuToCheckUpdates.ToString)
    End Sub

    ''' <summary>
    ''' Periodic check. It runs only when auto-check is on and UpdtDelay is non-zero, the opposite
    ''' of Timer5's condition. It is skipped while a check or an NTP sync is busy.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick

        If AuToCheckUpdates = False Or CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 0 Then Exit Sub
        If UpdateIsChecking = True Then Exit Sub
        If NTPSyncBusy = True Then Exit Sub
        Dim DelayDate As Integer = 0

        ' A missing UpdtDelayDate defaults to Now, which gives zero elapsed time and so no check.
        ' UpdtDelay 1 measures hours; 2 and 3 measure days.
        If CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 1 Then DelayDate = DateDiff(DateInterval.Hour, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", Now)), Now)
        If CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 2 Then DelayDate = DateDiff(DateInterval.Day, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", Now)), Now)
        If CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 3 Then DelayDate = DateDiff(DateInterval.Day, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", Now)), Now)

        ' VB's And binds tighter than Or, so each delay value pairs with its own threshold: 1
        ' needs at least one hour, 2 one day, 3 seven days. Example: UpdtDelay 3 with
        ' UpdtDelayDate six days back gives DelayDate 6, so no check runs.
        If CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 1 And DelayDate >= 1 _
        Or CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 2 And DelayDate >= 1 _
        Or CDbl(GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)) = 3 And DelayDate >= 7 Then
            Dim SecsElapsed As Integer = DateDiff(DateInterval.Second, AuToHideToTrayLastTime, Now)
            ' Even when a check is due, it waits until CheckUpDelay seconds have passed since the
            ' last user activity.
            If SecsElapsed >= CheckUpDelay Then Else PictureEdit7.Visible = False : Exit Sub
            SaveLogs("Automatic Update Check") : LoadLogs()
            PictureEdit7.Visible = True : Application.DoEvents()
            UpdateIsChecking = True : ChckUpdtIsAutomatic = True
            ChckUpdateResult = "" : UpdateMessageReached = False
            Application.DoEvents()
            ChckUpdate()
            Application.DoEvents()
        End If
        PictureEdit7.Visible = False

    End Sub

    ''' <summary>
    ''' Each weekday combo saves its selected item text under a section named for that day. LoadDays
    ''' then refreshes the schedule display.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged ' schdld action mon
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "mon", "scheduledAction", ComboBoxEdit3.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged ' schdld action tue
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "tue", "scheduledAction", ComboBoxEdit4.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged ' schdld action wed
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "wed", "scheduledAction", ComboBoxEdit5.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged ' schdld action thu
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "thu", "scheduledAction", ComboBoxEdit6.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged ' schdld action fri
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "fri", "scheduledAction", ComboBoxEdit7.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged ' schdld action sat
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sat", "scheduledAction", ComboBoxEdit8.SelectedItem)
        LoadDays()
    End Sub

    Private Sub ComboBoxEdit9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged ' schdld action sun
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sun", "scheduledAction", ComboBoxEdit9.SelectedItem)
        LoadDays()
    End Sub

    ''' <summary>
    ''' The weekday-wide action uses the "Week" section rather than a single day.
    ''' </summary>
    Private Sub ComboBoxEdit10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.SelectedIndexChanged ' schdld action weekday
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Week", "scheduledAction", ComboBoxEdit10.SelectedItem)
        LoadDays()
    End Sub

#End Region

#Region "Clocks sync"

    Private Sub SimpleButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton24.Click ' Autoclear
        AuToHideToTrayLastTime = Now
        Autoclear()
    End Sub

    ''' <summary>
    ''' The 1-based loop addresses the 0-based item index, so every item is unchecked. An empty list
    ''' skips the loop. TextEdit1 and MemoEdit1 are emptied either way.
    ''' </summary>
    Public Sub Autoclear()

        Dim ItemCount As Integer = CheckedListBoxControl1.Items.Count
        Dim ClearIndex As Integer = 0
        If ItemCount > 0 Then
            For ClearIndex = 1 To ItemCount
                CheckedListBoxControl1.Items(ClearIndex - 1).CheckState = CheckState.Unchecked
            Next ClearIndex
        End If

        TextEdit1.Text = ""
        MemoEdit1.Text = ""

    End Sub

    Private Sub SimpleButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton26.Click

        AuToHideToTrayLastTime = Now
        Label51.ForeColor = Color.Black
        Label51.Text = "Please wait..."
        ' The log entry names the current ServerAddress.
        SaveLogs("Manual Synchronization started (" & ServerAddress & ")")
        LoadLogs()

        ' Lets "Please wait..." paint before the connection check and the time call block the UI
        ' thread.
        Application.DoEvents()

        Try
            If CheckConn.IsConnected() = True Then
                ' The log lines below read NTPLastSyncStatus as the Daytime call leaves it; this
                ' branch never sets it.
                Daytime.SetWindowsClock(Daytime.GetTime)
                ' The timestamp format is: abbreviated day name, two-digit day, abbreviated month,
                ' four-digit year, then 24-hour time.
                NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
                If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed")
                If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
                LoadLogs()
            Else
                ' With no connection, the status is forced to False, so the failure entry is the
                ' one logged.
                NTPLastSyncStatus = False
                NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
                If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed (No Internet Connection)")
                If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
                LoadLogs()

            End If
        Catch ex As Exception
            ' On an exception, NTPLastSyncStatus keeps whatever value it held before, and that
            ' value picks the log entry.
            NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
            If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed")
            If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
            LoadLogs()
        End Try
        ' Both values are persisted on every path, the status as "True" or "False", and are then
        ' shown by AffLastSyncStat.
        SaveSetting("Shutdown_Manager", "Options", "NTPLastSync", NTPLastSync)
        SaveSetting("Shutdown_Manager", "Options", "NTPLastSyncStatus", NTPLastSyncStatus.ToString)
        AffLastSyncStat()
        AuToHideToTrayLastTime = Now
        LoadLogs()

    End Sub

    ''' <summary>
    ''' "Never" is the marker for no sync yet. Otherwise the label shows the timestamp and the
    ''' outcome on two lines, in Firebrick for a failure and black for success.
    ''' </summary>
    Public Sub AffLastSyncStat()

        If NTPLastSync = "Never" Then
            Label51.ForeColor = Color.Black
            Label51.Text = "Never synchronized"
        Else
            If NTPLastSyncStatus = False Then Label51.Text = NTPLastSync & vbNewLine & "Failed"
            If NTPLastSyncStatus = True Then Label51.Text = NTPLastSync & vbNewLine & "Successful"
            If NTPLastSyncStatus = False Then Label51.ForeColor = Color.Firebrick
            If NTPLastSyncStatus = True Then Label51.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' "Never" gets its own message; any other value is shown as stored.
    ''' </summary>
    Public Sub AffLastUpdateStat()
        If LastUpdateCheckDate = "Never" Then
            Label86.Text = "Never Checked Updates"
        Else
            Label86.Text = LastUpdateCheckDate
        End If
    End Sub

    ''' <summary>
    ''' Label53 is cleared before the FormIsLoading check, so this also happens while loading.
    ''' </summary>
    Private Sub CheckEdit23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit23.CheckedChanged ' auto synchronize clocks
        Label53.Text = ""
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        NTPAutoSync = CheckEdit23.Checked
        SaveSetting("Shutdown_Manager", "Options", "NTPAutoSync", NTPAutoSync.ToString)
    End Sub

    ''' <summary>
    ''' Setting TextEdit4.Text raises EditValueChanged, which persists the address and updates
    ''' Daytime.Servers.
    ''' </summary>
    Private Sub SimpleButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton25.Click
        AuToHideToTrayLastTime = Now
        ' Change server adress
        TextEdit4.Text = "time.nist.gov"
    End Sub

    ''' <summary>
    ''' An empty address unchecks and disables auto-sync and disables SimpleButton1. Unchecking
    ''' CheckEdit23 raises its own handler, which saves NTPAutoSync as False.
    ''' </summary>
    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        If TextEdit4.Text = "" Then
            CheckEdit23.Checked = False
            CheckEdit23.Enabled = False
            SimpleButton1.Enabled = False
        Else
            CheckEdit23.Enabled = True
            SimpleButton1.Enabled = True
        End If
        ServerAddress = TextEdit4.Text
        SaveSetting("Shutdown_Manager", "Options", "ServerAddress", ServerAddress)
        ' ReDim Servers(1) creates two elements, indexes 0 and 1. Only index 0 is filled, so index
        ' 1 stays Nothing.
        ReDim Daytime.Servers(1)
        Daytime.Servers(0) = ServerAddress
    End Sub

    ''' <summary>
    ''' One-shot timer: it only disables itself.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        Timer7.Enabled = False
    End Sub

#End Region

#Region "News"

    ''' <summary>
    ''' If a loaded page's title is none of the three expected ones, the browser switches to
    ''' NewsFileBis.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        If WebBrowser2.DocumentTitle.ToString <> "dnsoftnews" And WebBrowser2.DocumentTitle.ToString <> "errorpage" And WebBrowser2.DocumentTitle.ToString <> "refreshing" Then WebBrowser2.Url = NewsFileBis
    End Sub

    ''' <summary>
    ''' One-shot: it loads NewsFile, and NewsFileBis if assigning the URL throws.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        Timer8.Enabled = False
        Try
            WebBrowser2.Url = NewsFile
        Catch ex As Exception
            WebBrowser2.Url = NewsFileBis
        End Try
    End Sub

    Private Sub SimpleButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton27.Click
        ' When online, the browser refreshes and NewsFile is loaded again by Timer8 one second
        ' later. When offline, NewsFileBis loads directly.
        If CheckConn.IsConnected() = True Then WebBrowser2.Refresh() : Timer8.Interval = 1000 : Timer8.Enabled = True : Exit Sub
        WebBrowser2.Url = NewsFileBis
    End Sub


#End Region

#Region "Remote Log Off"

    Private Sub CheckEdit19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit19.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The Boolean is saved in its text form, unlike the numeric values below.
        SaveSetting("Shutdown_Manager", "Options", "Remote_ForceClose", CheckEdit19.Checked)
    End Sub

    Private Sub SpinEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit5.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Stores the spin value, the remote grace period.
        SaveSetting("Shutdown_Manager", "Options", "Remote_GracePeriod", SpinEdit5.Value)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Stores the selected index, not the item text as the day combos do.
        SaveSetting("Shutdown_Manager", "Options", "Remote_Action", ComboBoxEdit1.SelectedIndex)
    End Sub

#End Region

#Region "Acknowledge/Clear Status"

    Private Sub CheckEdit24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit24.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Persists the auto-clear option.
        SaveSetting("Shutdown_Manager", "Options", "AutoClear", CheckEdit24.Checked)
    End Sub

#End Region

#Region "Disable Sys Shutdown"

    Private Sub CheckEdit25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit25.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Updates the shared flag before saving it. Turning the option off shows a warning, but
        ' the change is still kept.
        Allow_Sys_Shutdown = CheckEdit25.Checked
        SaveSetting("Shutdown_Manager", "Options", "Allow_Sys_Shutdown", Allow_Sys_Shutdown.ToString)
        If Allow_Sys_Shutdown = False Then MessageBox.Show("Disabling this option is not recommended." & vbNewLine & vbNewLine, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Sub

#End Region

#Region "Reduce Sound Volume"

    ''' <summary>
    ''' Two separate Try blocks let the mute check run even if the volume read throws. Any exception
    ''' leaves the affected control unchanged.
    ''' </summary>
    Public Sub DispVol()
        Try
            Dim SndClass As New SoundClass
            ProgressBarControl1.Position = S.GetVolume
            ' The scrollbar copies the progress bar's position, so both show the same value.
            HScrollBar2.Value = ProgressBarControl1.Position
        Catch ex As Exception
        End Try
        Try
            CheckEdit28.Checked = S.GetMuted
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CheckEdit27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit27.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The flag is updated in memory and saved, an on or off entry is logged, and the log view
        ' and summary are refreshed.
        AutoReduceVolume = CheckEdit27.Checked
        SaveSetting("Shutdown_Manager", "Options", "AutoReduceVolume", CheckEdit27.Checked)
        If AutoReduceVolume = True Then SaveLogs("Reduce Sound Volume - Option turned On")
        If AutoReduceVolume = False Then SaveLogs("Reduce Sound Volume - Option turned Off")
        LoadLogs()
        DisplaySummary()
    End Sub

#End Region

End Class
