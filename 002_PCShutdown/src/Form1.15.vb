' Runs the form's periodic automatic update check, saves per-day schedule choices, drives manual
' time synchronization and its status label, loads the news page with a fallback address, and
' saves the options and volume controls. Settings are read and written through GetSetting and
' SaveSetting under the "Shutdown_Manager" application key. Most handlers for user input first
' reset AuToHideToTrayLastTime, which Timer6 uses as an idle clock. Most of them then return while
' FormIsLoading is True, so values assigned while settings are loaded are not written back.
' UpdateIsChecking and NTPSyncBusy are shared busy flags that keep an automatic check from
' starting during a running check or time sync.
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Threading
Imports System.ServiceProcess
Imports System.DirectoryServices
Imports System.Management
Imports DevExpress.XtraEditors

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Automatic Update Checker"


    ''' <summary>
    ''' Fires an automatic check only when two gates are both open. The first is that enough time
    ''' has passed since UpdtDelayDate for the chosen UpdtDelay mode. The second is that the user
    ''' has been idle for CheckUpDelay seconds. Example: UpdtDelayDate 30 hours ago and mode 1 gives
    ''' Days = 30, which passes. Mode 3 gives Days = 1, which is below 7 and fails.
    ''' </summary>
    Private Sub Timer6_Tick(sender As System.Object, e As System.EventArgs) Handles Timer6.Tick
        If BETA_VERSION_Debug = True Then
            MessageBox.Show("Debug #tim6", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' A missing UpdtDelay key reads as 0, so a setting that was never saved disables automatic
        ' checks just like AuToCheckUpdates = False.
        If AuToCheckUpdates = False Or GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 0 Then Exit Sub '// If auto-update is disabled, then exit.

        ' Avoids starting a second check on top of a running one, or while a time synchronization
        ' is busy.
        If UpdateIsChecking = True Then Exit Sub
        If NTPSyncBusy = True Then Exit Sub

        Dim Days As Integer = 0

        ' In mode 1 the variable named Days actually holds hours. If UpdtDelayDate is missing, the
        ' default Now gives a difference of about zero, so no check happens until that date is
        ' stored.
        If GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 1 Then Days = DateDiff(DateInterval.Hour, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", [Default]:=Now)), Now)
        If GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 2 Then Days = DateDiff(DateInterval.Day, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", [Default]:=Now)), Now)
        If GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 3 Then Days = DateDiff(DateInterval.Day, CDate(GetSetting("Shutdown_Manager", "Options", "UpdtDelayDate", [Default]:=Now)), Now)

        ' And binds tighter than Or, so this reads as three (mode, threshold) pairs: mode 1 or 2
        ' needs at least 1 unit, and mode 3 needs at least 7 days.
        If GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 1 And Days >= 1 Or GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 2 And Days >= 1 Or GetSetting("Shutdown_Manager", "Options", "UpdtDelay", [Default]:=0) = 3 And Days >= 7 Then
            ' Seconds since the last recorded user action. Example: with CheckUpDelay at 60 and
            ' the last action 45 seconds ago, the Else branch runs and the check waits for a later
            ' tick.
            Dim DelaySeconds As Integer = DateDiff(DateInterval.Second, AuToHideToTrayLastTime, Now)
            If DelaySeconds >= CheckUpDelay Then
                '// Launch The Update Finder...
                SaveLogs("Automatic Update Check")
                LoadLogs()
                PictureEdit7.Visible = True
                Application.DoEvents()
                ' The flags are set before ChckUpdate runs, so a tick processed during a later
                ' DoEvents exits at the UpdateIsChecking test. The result and message state are
                ' also cleared here so they start empty for this check.
                UpdateIsChecking = True
                ChckUpdtIsAutomatic = True
                ChckUpdateResult = ""
                UpdateMessageReached = False
                Application.DoEvents()
                modUpdt.ChckUpdate()
                Application.DoEvents()
            Else
                PictureEdit7.Visible = False
                Label118.Visible = AuToCheckUpdates
                Exit Sub
            End If
        End If
        ' Reached after a launched check, or when the delay threshold is not met. Either way the
        ' busy picture is hidden and Label118 follows the auto-check setting.
        Label118.Visible = AuToCheckUpdates
        PictureEdit7.Visible = False
    End Sub

#End Region

#Region "N.T.P. / Time Configuration"

    ''' <summary>
    ''' ComboBoxEdit3 to ComboBoxEdit10 share PanelControl38, which is visible only while the
    ''' pointer is over one of them.
    ''' </summary>
    Private Sub ComboBoxEdit3_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit3_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' The idle clock is reset before the loading guard, so even values assigned during loading
    ''' count as activity. The selection is saved under the "mon" section, and LoadDays is then
    ''' called with True only when the item is "H".
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "mon", "scheduledAction", ComboBoxEdit3.SelectedItem)
        ' The two tests are complementary, so exactly one LoadDays call runs for each saved
        ' change.
        If ComboBoxEdit3.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit3.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit4_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit4.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit4_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit4.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as the Monday handler, saving to the "tue" section.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub '// Combobox fired during loading of settings.
        Call SaveSetting("Shutdown_Manager", "tue", "scheduledAction", ComboBoxEdit4.SelectedItem)
        If ComboBoxEdit4.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit4.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit5_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit5_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow, saving to the "wed" section.
    ''' </summary>
    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "wed", "scheduledAction", ComboBoxEdit5.SelectedItem)
        If ComboBoxEdit5.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit5.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit6_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit6.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit6_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit6.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow, saving to the "thu" section.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "thu", "scheduledAction", ComboBoxEdit6.SelectedItem)
        If ComboBoxEdit6.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit6.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit7_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit7.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit7_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit7.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow, saving to the "fri" section.
    ''' </summary>
    Private Sub ComboBoxEdit7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "fri", "scheduledAction", ComboBoxEdit7.SelectedItem)
        If ComboBoxEdit7.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit7.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit8_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit8_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow, saving to the "sat" section.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "sat", "scheduledAction", ComboBoxEdit8.SelectedItem)
        If ComboBoxEdit8.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit8.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit9_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit9.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit9_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit9.MouseLeave
        PanelControl38.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow, saving to the "sun" section.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        Call SaveSetting("Shutdown_Manager", "sun", "scheduledAction", ComboBoxEdit9.SelectedItem)
        If ComboBoxEdit9.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit9.SelectedItem = "H" Then LoadDays(True)
    End Sub

    Private Sub ComboBoxEdit10_MouseHover(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit10.MouseHover
        PanelControl38.Visible = True
    End Sub

    Private Sub ComboBoxEdit10_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit10.MouseLeave
        PanelControl38.Visible = False
    End Sub

    Private Sub ComboBoxEdit10_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit10.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        '//
        If FormIsLoading = True Then Exit Sub
        ' This combo saves to a "Week" section instead of a day name, and still uses the same "H"
        ' test for LoadDays.
        Call SaveSetting("Shutdown_Manager", "Week", "scheduledAction", ComboBoxEdit10.SelectedItem)
        If ComboBoxEdit10.SelectedItem <> "H" Then LoadDays(False)
        If ComboBoxEdit10.SelectedItem = "H" Then LoadDays(True)
    End Sub

#End Region

#Region "Advanced Menus"

    Private Sub CheckUpdatesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckUpdatesToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        ' Timer6 exits at once while this is False. The value is not saved here, so only the
        ' in-memory flag changes.
        AuToCheckUpdates = False '// Disable auto check to avoid a new check after a manual check
        If UpdateIsChecking = True Then Exit Sub
        Label43.Text = ""
        ' Sets up the same flags as the automatic path, but marks the check as manual.
        UpdateIsChecking = True
        ChckUpdtIsAutomatic = False
        ChckUpdateResult = ""
        UpdateMessageReached = False
        ' ChckUpdtIsAutomatic was cleared just above, so this block runs on every click that gets
        ' past the busy test. It logs the request and opens frmUpdates.
        If ChckUpdtIsAutomatic = False Then
            UpdateIsChecking = True
            SaveLogs("Manual Update Check")
            LoadLogs()
            frmUpdates.Show()
            Application.DoEvents()
        End If
        Timer3.Enabled = True
    End Sub

    '// Reset Weekly Program Button
    Private Sub SimpleButton24_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton24.Click
        AuToHideToTrayLastTime = Now
        Autoclear()
    End Sub

    ''' <summary>
    ''' Unchecks every item, mapping the 1-based counter to 0-based indexes. An empty list skips the
    ''' loop, and the two text fields are always cleared. It is public, so other code can trigger
    ''' the same reset.
    ''' </summary>
    Public Sub Autoclear()
        Dim Max As Integer = CheckedListBoxControl1.Items.Count
        Dim i As Integer = 0
        If Max > 0 Then
            For i = 1 To Max Step +1
                CheckedListBoxControl1.Items(i - 1).CheckState = CheckState.Unchecked
            Next
        End If
        TextEdit1.Text = ""
        MemoEdit1.Text = ""
    End Sub

    '// Manual Sync
    Private Sub SimpleButton26_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton26.Click
        AuToHideToTrayLastTime = Now
        ' The label is set and DoEvents lets it repaint before the blocking network calls.
        Label51.ForeColor = System.Drawing.Color.Black
        Label51.Text = "Please wait..."
        SaveLogs("Manual Synchronization started (" & ServerAddress & ")")
        LoadLogs()
        Application.DoEvents()
        Try
            If CheckConn.IsConnected = True Then
                ' Reads the server time and applies it to the system clock. An exception from
                ' either call goes to the Catch block, which records a failure.
                Daytime.SetWindowsClock(Daytime.GetTime)
                ' The stamp has the abbreviated day name, day, month name, four-digit year and
                ' 24-hour time, and it is set whatever the outcome.
                NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
                ' The outcome comes from NTPLastSyncStatus as it stands after SetWindowsClock.
                ' This branch never assigns it.
                If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed")
                If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
                LoadLogs()
            Else
                ' Offline path: the stamp is still updated, so the label shows when the attempt
                ' was made.
                NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
                ' When offline no sync is attempted, so the attempt is recorded as failed.
                NTPLastSyncStatus = False
                If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed (No Internet Connection)")
                If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
                LoadLogs()
            End If
        Catch ex As Exception
            ' Any exception during the sync is logged as a failure with the current time.
            NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
            NTPLastSyncStatus = False
            If NTPLastSyncStatus = False Then SaveLogs("Manual Synchronization Failed")
            If NTPLastSyncStatus = True Then SaveLogs("Manual Synchronization Successful")
            LoadLogs()
        End Try
        ' Both values are saved so that AffLastSyncStat and later program starts show the same
        ' result.
        SaveSetting("Shutdown_Manager", "Options", "NTPLastSync", NTPLastSync)
        SaveSetting("Shutdown_Manager", "Options", "NTPLastSyncStatus", NTPLastSyncStatus)
        AffLastSyncStat()
        AuToHideToTrayLastTime = Now
        LoadLogs()
    End Sub

    ''' <summary>
    ''' "Never" is the marker for no sync yet. Otherwise the label shows the stamp on one line and
    ''' the outcome on the next, in firebrick text for a failure.
    ''' </summary>
    Public Sub AffLastSyncStat()
        If NTPLastSync = "Never" Then
            Label51.ForeColor = System.Drawing.Color.Black
            Label51.Text = "Never synchronized"
        Else
            If NTPLastSyncStatus = False Then Label51.Text = NTPLastSync & vbNewLine & "Failed"
            If NTPLastSyncStatus = True Then Label51.Text = NTPLastSync & vbNewLine & "Successful"
            If NTPLastSyncStatus = False Then Label51.ForeColor = System.Drawing.Color.Firebrick
            If NTPLastSyncStatus = True Then Label51.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Shows LastUpdateCheckDate as is, unless it holds the "Never" marker.
    ''' </summary>
    Public Sub AffLastUpdateStat()
        If LastUpdateCheckDate = "Never" Then
            Label86.Text = "Never Checked Updates"
        Else
            Label86.Text = LastUpdateCheckDate
        End If
    End Sub

    Private Sub CheckEdit23_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit23.CheckedChanged
        ' Label53 is cleared even while loading, before the guard.
        Label53.Text = ""
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        NTPAutoSync = CheckEdit23.Checked
        SaveSetting("Shutdown_Manager", "Options", "NTPAutoSync", NTPAutoSync)
    End Sub

    Private Sub SimpleButton25_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton25.Click
        AuToHideToTrayLastTime = Now
        ' Assigning Text raises TextEdit4_EditValueChanged, which saves the server address and
        ' updates Daytime.Servers.
        TextEdit4.Text = "time.nist.gov"
    End Sub

    Private Sub TextEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' An empty server address unchecks and disables auto-sync and disables the manual sync
        ' button. Unchecking raises CheckEdit23_CheckedChanged, which saves NTPAutoSync as False.
        If TextEdit4.Text = "" Then
            CheckEdit23.Checked = False
            CheckEdit23.Enabled = False
            SimpleButton26.Enabled = False
        Else
            CheckEdit23.Enabled = True
            SimpleButton26.Enabled = True
        End If
        ServerAddress = TextEdit4.Text
        SaveSetting("Shutdown_Manager", "Options", "ServerAddress", ServerAddress)
        ' New String(1) allocates two slots, indexes 0 and 1, and only index 0 is filled with the
        ' address.
        Daytime.Servers = New String(1) {}
        Daytime.Servers(0) = ServerAddress
    End Sub

    Private Sub Timer7_Tick(sender As System.Object, e As System.EventArgs) Handles Timer7.Tick
        ' One-shot timer: it turns itself off on its first tick and does nothing else.
        Timer7.Enabled = False
    End Sub

    Private Sub WebBrowser2_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        ' Any loaded page whose title is not one of the three listed ones is replaced by
        ' NewsFileBis. That navigation raises this event again for the fallback page.
        If WebBrowser2.DocumentTitle.ToString <> "dnsoftnews" And WebBrowser2.DocumentTitle.ToString <> "errorpage" And WebBrowser2.DocumentTitle.ToString <> "refreshing" Then
            WebBrowser2.Url = NewsFileBis
        End If
    End Sub

    Private Sub Timer8_Tick(sender As System.Object, e As System.EventArgs) Handles Timer8.Tick
        ' One-shot timer: it loads the primary news address, and an exception while assigning it
        ' switches to the fallback.
        Timer8.Enabled = False
        Try
            WebBrowser2.Url = NewsFile
        Catch ex As Exception
            WebBrowser2.Url = NewsFileBis
        End Try
    End Sub

    Private Sub SimpleButton27_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton27.Click
        ' When connected, the page is refreshed and Timer8 reloads NewsFile one second later. When
        ' offline, the fallback page is loaded at once.
        If CheckConn.IsConnected = True Then
            WebBrowser2.Refresh()
            Timer8.Interval = 1000
            Timer8.Enabled = True
        Else
            WebBrowser2.Url = NewsFileBis
        End If
    End Sub

#End Region

#Region "ComboBoxes"

    Private Sub CheckEdit19_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckEdit19.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Remote_ForceClose", CheckEdit19.Checked)
    End Sub

    Private Sub SpinEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit5.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Remote_GracePeriod", SpinEdit5.Value)
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The index is saved before the panels change. Index 2 disables PanelControl8 and shows
        ' PanelControl42, and any other index reverses both.
        SaveSetting("Shutdown_Manager", "Options", "Remote_Action", ComboBoxEdit1.SelectedIndex)
        Select Case ComboBoxEdit1.SelectedIndex
            Case 2
                PanelControl8.Enabled = False
                PanelControl42.Visible = True
            Case Else
                PanelControl42.Visible = False
                PanelControl8.Enabled = True
        End Select
        ' Runs on every saved change of the remote action, after the panels have been updated.
        ReadyForRemote()
    End Sub

    Private Sub CheckEdit24_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit24.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "AutoClear", CheckEdit24.Checked)
    End Sub

#End Region

#Region "Options"

    Private Sub CheckEdit25_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit25.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The in-memory flag and the stored setting are updated together.
        Allow_Sys_Shutdown = CheckEdit25.Checked
        SaveSetting("Shutdown_Manager", "Options", "Allow_Sys_Shutdown", Allow_Sys_Shutdown)
        ' The warning is shown only when the option is turned off, never when it is turned on.
        If Allow_Sys_Shutdown = False Then MessageBox.Show("Disabling this option is not recommended." & vbNewLine & vbNewLine, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
    End Sub

#End Region

#Region "Sound Settings"

    Public Sub DispVol()
        Try
            Dim c As New SoundClass
            ' The value from S.GetVolume goes into ProgressBarControl1 and is mirrored into
            ' HScrollBar2. If it fails, the empty Catch leaves both controls unchanged.
            ProgressBarControl1.Position = S.GetVolume
            HScrollBar2.Value = ProgressBarControl1.Position
        Catch ex As Exception
        End Try
        ' A separate Try, so a failed volume read still lets the mute state be read.
        Try
            CheckEdit28.Checked = S.GetMuted
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CheckEdit27_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit27.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' After saving, the log is reloaded and the summary is redrawn so they show the new state.
        AutoReduceVolume = CheckEdit27.Checked
        SaveSetting("Shutdown_Manager", "Options", "AutoReduceVolume", CheckEdit27.Checked)
        If AutoReduceVolume = True Then SaveLogs("Reduce Sound Volume - Option turned On")
        If AutoReduceVolume = False Then SaveLogs("Reduce Sound Volume - Option turned Off")
        LoadLogs()
        DisplaySummary()
    End Sub

    ''' <summary>
    ''' When called from a non-UI thread, it re-invokes itself on the form's thread through Invoke,
    ''' which waits until it finishes. On the UI thread the Else branch applies the value.
    ''' </summary>
    Private Sub SetVOL(ByVal VOL As Integer)
        '// If the calling thread is different than the main thread, then call invoke
        If Me.InvokeRequired Then
            Dim d As New SetVolCallback(AddressOf SetVOL)
            Me.Invoke(d, New Object() {VOL})
        Else
            S.SetVolume(VOL)
        End If
    End Sub

    Private Sub HScrollBar1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles HScrollBar1.ValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The new value is saved as TargetVolume before the clamp below.
        ProgressBarControl2.Position = HScrollBar1.Value
        TargetVolume = HScrollBar1.Value
        SaveSetting("Shutdown_Manager", "Options", "TargetVolume", TargetVolume)
        ' Keeps the target at or below the current volume. Example: current volume 40, user drags
        ' to 60. The value 60 is saved, then setting the value to 40 raises this handler again,
        ' which saves 40 and stops because 40 is not above 40.
        If HScrollBar1.Value > ProgressBarControl1.Position Then HScrollBar1.Value = ProgressBarControl1.Position : Exit Sub
    End Sub


#End Region

End Class
