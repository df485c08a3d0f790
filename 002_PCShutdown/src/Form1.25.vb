' Handles a group of Form1 controls: help and tool launch buttons, switches between "in use" and
' "available" readings for the local CPU and RAM bars, a status panel with a start/stop button for
' the Windows Messenger service, and the options for periodic and smart RAM reduction. Each option
' handler stores its value with SaveSetting under the Shutdown_Manager/Options registry section,
' writes a log line through SaveLogs and reloads it with LoadLogs. It then rebuilds the tray
' tooltip and the Reset caption through RAM_Usage_Status and Recommended_Message. Handlers exit
' early while FormIsLoading is set, so loading saved values into controls at startup neither
' writes them back nor logs them. Timer11 drives repeated memory reduction: its Tick disables it
' and then re-arms it from the stored settings.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System
Imports System.Net.Mail
Imports DevExpress.XtraScheduler
Imports System.ServiceProcess
Imports System.Environment
Imports System.Diagnostics


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'help
    Private Sub SimpleButton67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton67.Click
        ' Records the time of this interaction in AuToHideToTrayLastTime, as most handlers here do
        ' before their main work.
        AuToHideToTrayLastTime = Now
        ' Any failure to open Help.mht, such as the file missing from the current working
        ' directory (the relative path is resolved against it), is silently skipped.
        On Error Resume Next
        System.Diagnostics.Process.Start("Help.mht")
    End Sub

    Private Sub SimpleButton68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton68.Click
        AuToHideToTrayLastTime = Now
        ' Same behaviour as SimpleButton67: a relative path, with errors ignored.
        On Error Resume Next
        System.Diagnostics.Process.Start("Help.mht")

    End Sub
    Private Sub CheckEdit75_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit75.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' While the form is still loading, the checkbox is only being set from its saved value, so
        ' nothing is stored and the menu is not rebuilt.
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "SystrayIconMenu_TurnOff", CheckEdit75.Checked)
        ' The tray menu is rebuilt right after saving, so it reflects the new
        ' SystrayIconMenu_TurnOff value.
        Ini_ContextMenu()
    End Sub
    Private Sub SimpleButton69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton69.Click
        ' The tray context menu is disabled while the modal dialog is open, so its items cannot
        ' start other actions underneath it, and it is enabled again once ShowDialog returns.
        ContextMenuStrip1.Enabled = False
        Dim frmSysInfo As New frmSysInfo
        frmSysInfo.ShowDialog()
        ' The window is disposed once closed, which stops its timers.
        frmSysInfo.Dispose()
        ContextMenuStrip1.Enabled = True
    End Sub
    Private Sub SimpleButton70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton70.Click
        ' Opens the display properties dialog on its settings page; the menu item
        ' ToolStripMenuItem14 does the same.
        modMain.ShowDisplayPropsDialog(modMain.DISPLAY_PROPERTIES.DP_Settings)
    End Sub
    Private Sub SimpleButton71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton71.Click
        AuToHideToTrayLastTime = Now
        ' If Taskmgr.exe cannot be started, the exception is swallowed and nothing is shown to the
        ' user.
        Try
            Process.Start("Taskmgr.exe")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        AuToHideToTrayLastTime = Now
        Try
            Process.Start("Taskmgr.exe")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        modMain.ShowDisplayPropsDialog(modMain.DISPLAY_PROPERTIES.DP_Settings)
    End Sub
    Private Sub ProgressBarControl9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl9.EditValueChanged
    End Sub
    Private Sub ProgressBarControl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl3.Click
        ' Clicking the CPU bar or its panel flips which CPU reading is shown.
        Local_CPU_Settings()
    End Sub
    ''' <summary>
    ''' Flips the stored Local_CPU_Settings_Free flag, copies it into the field, then restyles and
    ''' redraws the bar. Example: if the stored value is True, False is saved, the field becomes
    ''' False, and the bar shows "In use" in Chocolate.
    ''' </summary>
    Public Sub Local_CPU_Settings()

        AuToHideToTrayLastTime = Now
        ' The bar is zeroed before SysUsageDisplay repaints it, so the old reading is not shown
        ' under the new label.
        ProgressBarControl3.Position = 0
        ' GetSetting returns the stored text ("True" or "False"), which is converted for the
        ' Boolean cases; when nothing is stored the default False applies, so the first click
        ' saves True.
        Select Case GetSetting("Shutdown_Manager", "Options", "Local_CPU_Settings_Free", False)
            Case True
                SaveSetting("Shutdown_Manager", "Options", "Local_CPU_Settings_Free", False)
            Case False
                SaveSetting("Shutdown_Manager", "Options", "Local_CPU_Settings_Free", True)
        End Select
        ' The field is read back from storage rather than computed locally, so it always matches
        ' what was saved.
        Local_CPU_Settings_Free = GetSetting("Shutdown_Manager", "Options", "Local_CPU_Settings_Free", False)
        Ini_Local_CPU()
        SysUsageDisplay()

    End Sub
    ''' <summary>
    ''' Applies the bar colour and label text for the current Local_CPU_Settings_Free value; the
    ''' Custom format type is needed for the format strings below to apply.
    ''' </summary>
    Public Sub Ini_Local_CPU()
        ProgressBarControl3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Select Case Local_CPU_Settings_Free
            Case False
                ProgressBarControl3.Properties.EndColor = Color.Chocolate
                ' The doubled quotes give the format In use #"%". The quoted percent sign is
                ' literal text, so a position of 42 shows as "In use 42%" rather than being
                ' multiplied by 100.
                ProgressBarControl3.Properties.EditFormat.FormatString = "In use #""%"""
                ProgressBarControl3.Properties.DisplayFormat.FormatString = "In use #""%"""
            Case True
                ProgressBarControl3.Properties.EndColor = Color.LightSeaGreen
                ProgressBarControl3.Properties.EditFormat.FormatString = "Available #""%"""
                ProgressBarControl3.Properties.DisplayFormat.FormatString = "Available #""%"""
        End Select
    End Sub
    ''' <summary>
    ''' Same toggle as Local_CPU_Settings, for the Local_RAM_Settings_Free flag and
    ''' ProgressBarControl4. Only the bar colour changes here, not its text format.
    ''' </summary>
    Public Sub Local_RAM_Settings()
        AuToHideToTrayLastTime = Now
        ProgressBarControl4.Position = 0
        Select Case GetSetting("Shutdown_Manager", "Options", "Local_RAM_Settings_Free", False)
            Case True
                SaveSetting("Shutdown_Manager", "Options", "Local_RAM_Settings_Free", False)
            Case False
                SaveSetting("Shutdown_Manager", "Options", "Local_RAM_Settings_Free", True)
        End Select
        Local_RAM_Settings_Free = GetSetting("Shutdown_Manager", "Options", "Local_RAM_Settings_Free", False)
        Ini_Local_RAM()
        SysUsageDisplay()
    End Sub
    Public Sub Ini_Local_RAM()
        Select Case Local_RAM_Settings_Free
            Case False
                ProgressBarControl4.Properties.EndColor = Color.Chocolate
            Case True
                ProgressBarControl4.Properties.EndColor = Color.LightSeaGreen
        End Select
    End Sub
    Private Sub PanelControl26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl26.Click
        Local_CPU_Settings()
    End Sub
    Private Sub ProgressBarControl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl4.Click
        Local_RAM_Settings()
    End Sub

    Private Sub Label75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label75.Click
        Local_RAM_Settings()
    End Sub

    Private Sub PanelControl27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl27.Click
        Local_RAM_Settings()
    End Sub
    '---------------Messenger service---------------------------
    Public Sub Messenger_Check()

        ' The service is only queried when its panel, the form and tab page 5 are all showing;
        ' otherwise the method returns before anything is updated, ReadyForRemote included.
        If PanelControl42.Visible = False Or Me.Visible = False Or XtraTabControl1.SelectedTabPage IsNot XtraTabPage5 Then Exit Sub

        Try
            ' A ServiceController with only a ServiceName targets the local machine. Reading
            ' Status for a service that is not installed throws, which leads to the "unavailable"
            ' branch below.
            Using srv As New System.ServiceProcess.ServiceController()
                srv.ServiceName = "Messenger"
                ' This first assignment is replaced by the text set in whichever case matches
                ' below.
                Label129.Text = srv.Status ' display the status
                Select Case srv.Status
                    ' Each stable state sets the button text that SimpleButton72_Click matches on,
                    ' so these captions and the ones in that handler must stay identical.
                    Case ServiceControllerStatus.Stopped 'STOPPED
                        SimpleButton72.Enabled = True
                        SimpleButton72.Text = "Start Messenger Service"
                        PanelControl43.Appearance.BackColor2 = Color.DimGray
                        PanelControl43.Appearance.BackColor = Color.Red
                        Label129.Text = "Messenger service is stopped"
                    Case ServiceControllerStatus.Running 'RUNNING
                        SimpleButton72.Enabled = True
                        SimpleButton72.Text = "Stop Messenger Service"
                        PanelControl43.Appearance.BackColor2 = Color.Black
                        PanelControl43.Appearance.BackColor = Color.Lime
                        Label129.Text = "Messenger service is running"
                    Case ServiceControllerStatus.Paused 'PAUSED
                        SimpleButton72.Enabled = True
                        SimpleButton72.Text = "Start Messenger Service"
                        PanelControl43.Appearance.BackColor2 = Color.Black
                        PanelControl43.Appearance.BackColor = Color.Red
                        Label129.Text = "Messenger service is paused"
                    Case ServiceControllerStatus.PausePending 'PAUSING
                        ' In every pending state the button is disabled and shows "...", so no
                        ' start or stop can be issued while a transition is under way.
                        SimpleButton72.Enabled = False
                        SimpleButton72.Text = "..."
                        PanelControl43.Appearance.BackColor2 = Color.Black
                        PanelControl43.Appearance.BackColor = Color.Orange
                        Label129.Text = "Messenger service is pausing..."
                    Case ServiceControllerStatus.StartPending 'START_PENDING
                        SimpleButton72.Enabled = False
                        SimpleButton72.Text = "..."
                        PanelControl43.Appearance.BackColor2 = Color.Black
                        PanelControl43.Appearance.BackColor = Color.Cyan
                        Label129.Text = "Messenger service is starting..."
                    Case ServiceControllerStatus.StopPending 'STOP_PENDING
                        SimpleButton72.Enabled = False
                        SimpleButton72.Text = "..."
                        PanelControl43.Appearance.BackColor2 = Color.DimGray
                        PanelControl43.Appearance.BackColor = Color.DarkOrange
                        Label129.Text = "Messenger service is stopping..."
                    Case ServiceControllerStatus.ContinuePending 'CONTINUE_PENDING
                        SimpleButton72.Enabled = False
                        SimpleButton72.Text = "..."
                        PanelControl43.Appearance.BackColor2 = Color.Black
                        PanelControl43.Appearance.BackColor = Color.YellowGreen
                        Label129.Text = "Messenger service is continuing..."
                    Case Else
                        SimpleButton72.Enabled = False
                        SimpleButton72.Text = "..."
                        Label129.Text = "Messenger Status Unknown"
                        PanelControl43.Appearance.BackColor = Color.Transparent
                        PanelControl43.Appearance.BackColor2 = Color.Black
                End Select
            End Using
        Catch ex As Exception
            SimpleButton72.Enabled = False
            SimpleButton72.Text = "..."
            Label129.Text = "Messenger service unavailable"
            PanelControl43.Appearance.BackColor = Color.Transparent
            PanelControl43.Appearance.BackColor2 = Color.Black
        End Try

        ' Runs after the status display is set, whether or not the service could be queried.
        ReadyForRemote()

    End Sub
    Private Sub SimpleButton72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton72.Click
        ' The action is chosen from the caption Messenger_Check last set. A "..." caption matches
        ' neither case, so the click does nothing.
        Select Case SimpleButton72.Text

            Case "Start Messenger Service"
                Try
                    ' Shell with Wait set to False returns at once; the new service state only
                    ' appears the next time Messenger_Check runs.
                    Shell("net start messenger", AppWinStyle.MinimizedFocus, False)
                Catch ex As Exception
                End Try
            Case "Stop Messenger Service"
                Try
                    Shell("net stop messenger", AppWinStyle.MinimizedFocus, False)
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Toggles SpinEdit3 between a hidden text editor and a normal one. When it becomes editable,
    ''' it takes focus and its text is selected, so typing replaces the value.
    ''' </summary>
    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        If SpinEdit3.Properties.TextEditStyle <> TextEditStyles.Standard Then
            SpinEdit3.Properties.TextEditStyle = TextEditStyles.Standard
            SpinEdit3.Focus()
            SpinEdit3.SelectAll()
        ElseIf SpinEdit3.Properties.TextEditStyle = TextEditStyles.Standard Then
            SpinEdit3.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        End If
    End Sub
    Private Sub SimpleButton73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton73.Click
        ' Runs memory management once, with the saved RAM_Control_Value, which is the
        ' SelectedIndex of ComboBoxEdit20 (default 3).
        ManageMemory(True, False, GetSetting("Shutdown_Manager", "Options", "RAM_Control_Value", 3))
    End Sub
    Private Sub ComboBoxEdit20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit20.SelectedIndexChanged
        If FormIsLoading Then Exit Sub
        ' The combo's index, not its text, is what gets stored, and the log line uses the item
        ' text.
        SaveSetting("Shutdown_Manager", "Options", "RAM_Control_Value", ComboBoxEdit20.SelectedIndex)
        RAM_Usage_Status()
        SaveLogs("RAM usage action set on " & ComboBoxEdit20.SelectedItem)
        LoadLogs()
    End Sub

    Private Sub CheckEdit77_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit77.CheckedChanged
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "ForceRAMatStart", CheckEdit77.Checked)
        ' The warning appears only when the option is switched off; the setting is saved either
        ' way.
        If CheckEdit77.Checked = False Then MessageBox.Show("You should consider keeping this option enabled in order to save RAM at Shutdown Scheduler start...", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

        RAM_Usage_Status()
        If CheckEdit77.Checked = True Then SaveLogs("RAM usage control at start turned On")
        If CheckEdit77.Checked = False Then SaveLogs("RAM usage control at start turned Off")
        LoadLogs()
    End Sub
    Private Sub CheckEdit79_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit79.CheckedChanged
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DecreaseRAM", CheckEdit79.Checked)
        If CheckEdit79.Checked = True Then MessageBox.Show("Using this option may cause errors. " & vbCrLf & "If you believe the software behaviour is not normal consider decreasing the action value or disabling this option.", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Information)

        If CheckEdit79.Checked = True Then SaveLogs("Control RAM usage turned On")
        If CheckEdit79.Checked = False Then SaveLogs("Control RAM usage turned Off")
        LoadLogs()

        ' Timer11 is only armed or disarmed while DecreaseRAM is on. Continuous mode
        ' (DecreaseRAM_Continue) stops the timer; interval mode starts it.
        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False) = True Then
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = True Then Timer11.Enabled = False
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = False Then Timer11.Enabled = True
        End If

        RAM_Usage_Status()
    End Sub
    ''' <summary>
    ''' Sets Label134 and the tray icon tooltip from the stored RAM options and SchedulerEnabled,
    ''' then updates the Reset caption.
    ''' </summary>
    Public Sub RAM_Usage_Status()
        ' The array has four slots (0 to 3); only slots 1 and 2 feed the tooltip, and both start
        ' empty so a skipped branch adds nothing.
        Dim isEnabled(3) As String
        isEnabled(0) = ""
        isEnabled(1) = ""
        isEnabled(2) = ""

        ' The smart setting defaults to True when nothing is stored. Plain "RAM control enabled"
        ' therefore needs DecreaseRAM on and smart explicitly off, and smart mode wins whatever
        ' DecreaseRAM holds.
        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False) = True And GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = False Then
            Label134.Text = "RAM control enabled"
            Label134.ForeColor = Color.Black
        ElseIf GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = True Then
            Label134.Text = "Smart RAM control" & vbCrLf & "enabled"
            Label134.ForeColor = Color.Black
            isEnabled(2) = vbCrLf & "Smart RAM control enabled"
        Else
            Label134.Text = "RAM control disabled"
            Label134.ForeColor = Color.DimGray
            isEnabled(2) = vbCrLf & "Smart RAM control disabled"
        End If

        If SchedulerEnabled = False Then
            isEnabled(1) = " disabled"
        ElseIf SchedulerEnabled = True Then
            isEnabled(1) = " enabled"
        End If
        ' Example: scheduler enabled and smart mode on gives "Shutdown Scheduler enabled" followed
        ' by a new line and "Smart RAM control enabled". In the plain-enabled case, slot 2 stays
        ' empty and adds nothing.
        NotifyIcon1.Text = "Shutdown Scheduler" & isEnabled(1) & isEnabled(2)

        Recommended_Message()
    End Sub
    Public Sub Recommended_Message()
        ' The six values tested here are exactly the ones ResetRamOptions applies. A matching
        ' layout shows plain "Reset"; any difference advises a reset. The ElseIf is the exact
        ' negation, so one caption is always set.
        If ComboBoxEdit20.SelectedIndex = 3 And CheckEdit77.Checked = True And CheckEdit76.Checked = False And CheckEdit79.Checked = False And CheckEdit78.Checked = True And ComboBoxEdit21.SelectedIndex = 2 Then
            SimpleButton74.Text = "Reset"
        ElseIf ComboBoxEdit20.SelectedIndex <> 3 Or CheckEdit77.Checked = False Or CheckEdit76.Checked = True Or CheckEdit79.Checked = True Or CheckEdit78.Checked = False Or ComboBoxEdit21.SelectedIndex <> 2 Then
            SimpleButton74.Text = "Reset (Recommended)"
        End If
    End Sub
    Private Sub CheckEdit76_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit76.CheckedChanged
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", CheckEdit76.Checked)
        ' In continuous mode there is no delay, so the interval spinner and its label are
        ' disabled.
        SpinEdit10.Enabled = Not CheckEdit76.Checked
        Label133.Enabled = Not CheckEdit76.Checked

        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False) = True Then
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = True Then Timer11.Enabled = False
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = False Then Timer11.Enabled = True
        End If

        RAM_Usage_Status()

        If CheckEdit76.Checked = True Then SaveLogs("Control RAM usage continuously turned On")
        ' The log entry for interval mode includes the current delay in seconds.
        If CheckEdit76.Checked = False Then SaveLogs("Control RAM usage continuously turned Off- Delay " & SpinEdit10.Value & " sec")
        LoadLogs()

    End Sub
    Private Sub SpinEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit10.EditValueChanged
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DecreaseRAM_Interval", SpinEdit10.Value)
        ' The spinner holds seconds and Timer.Interval takes milliseconds, so 5 becomes 5000.
        Timer11.Interval = SpinEdit10.Value * 1000
        ' TimerLogsSec logs the delay later. Starting a timer that is already running does not
        ' restart it, so several quick changes within one period produce a single entry with the
        ' value current at tick time.
        TimerLogsSec.Start()
        RAM_Usage_Status()
    End Sub
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick

        If BETA_VERSION_Debug = True Then MessageBox.Show("Debug #tim11", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ' The timer is stopped before the work, so a slow ManageMemory call cannot overlap the
        ' next tick. It is re-armed below only if interval mode is still selected, which puts one
        ' full interval between runs.
        Timer11.Enabled = False
        ManageMemory(True, False, GetSetting("Shutdown_Manager", "Options", "RAM_Control_Value", 3))

        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False) = True Then
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = True Then Timer11.Enabled = False
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False) = False Then Timer11.Enabled = True
        End If

    End Sub
    Private Sub SimpleButton74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton74.Click
        ' Assigning the control values fires their change handlers, which save each setting, log
        ' it and, for SpinEdit10, reset Timer11's interval.
        ResetRamOptions()
        SaveLogs("RAM usage reset")
        LoadLogs()
        RAM_Usage_Status()
    End Sub
    ''' <summary>
    ''' Restores the recommended RAM options: index 3, a 5-second delay, control at start on,
    ''' continuous and periodic reduction off, smart mode on at level index 2.
    ''' </summary>
    Public Sub ResetRamOptions()
        ComboBoxEdit20.SelectedIndex = 3
        SpinEdit10.Value = 5
        CheckEdit77.Checked = True
        CheckEdit76.Checked = False
        CheckEdit79.Checked = False
        CheckEdit78.Checked = True
        ComboBoxEdit21.SelectedIndex = 2
        ' Set last because turning CheckEdit76 off re-enables the spinner in its handler, and
        ' CheckEdit78's handler does not fire if smart mode was already on, so nothing else would
        ' disable the spinner.
        SpinEdit10.Enabled = False
    End Sub

    Private Sub TimerLogsSec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLogsSec.Tick
        ' One-shot timer: it disables itself so the delay is logged only once per start.
        TimerLogsSec.Enabled = False
        SaveLogs("RAM usage delay set on " & SpinEdit10.Value & " sec")
        LoadLogs()
    End Sub
    Private Sub CheckEdit78_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit78.CheckedChanged

        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", CheckEdit78.Checked)

        ' The stored value is read back after saving; smart mode disables every manual RAM
        ' control, and leaving it restores them. The spinner and label follow the continuous
        ' checkbox, as in CheckEdit76's handler.
        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = True Then
            CheckEdit79.Enabled = False
            CheckEdit77.Enabled = False
            CheckEdit76.Enabled = False
            ComboBoxEdit20.Enabled = False
            SpinEdit10.Enabled = False
            Label133.Enabled = False
        ElseIf GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = False Then
            CheckEdit79.Enabled = True
            CheckEdit77.Enabled = True
            CheckEdit76.Enabled = True
            ComboBoxEdit20.Enabled = True
            SpinEdit10.Enabled = Not CheckEdit76.Checked
            Label133.Enabled = Not CheckEdit76.Checked
        End If

        ' The smart level combo is only usable while smart mode is on. Its indexes 0, 1 and 2 are
        ' logged as High, Normal and Low.
        ComboBoxEdit21.Enabled = CheckEdit78.Checked
        If CheckEdit78.Checked = True Then
            SaveLogs("Smart RAM Control turned On")
            If ComboBoxEdit21.SelectedIndex = 0 Then
                SaveLogs("Smart RAM Control level is High")
            ElseIf ComboBoxEdit21.SelectedIndex = 1 Then
                SaveLogs("Smart RAM Control level is Normal")
            ElseIf ComboBoxEdit21.SelectedIndex = 2 Then
                SaveLogs("Smart RAM Control level is Low")
            End If
        End If
        If CheckEdit78.Checked = False Then
            SaveLogs("Smart RAM Control turned Off")
        End If
        LoadLogs()
        IniSmartRamValue()
        RAM_Usage_Status()

    End Sub
    ''' <summary>
    ''' Frees memory through FlushMemory only in smart mode, and only while the form is minimized or
    ''' hidden, so the visible window is left alone. Errors are ignored.
    ''' </summary>
    Public Sub remote_manage_mem()
        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = True Then
            If WindowState = FormWindowState.Minimized Or Me.Visible = False Then
                Try
                    FlushMemory()
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
    Private Sub TimerIniRam_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIniRam.Tick

        If BETA_VERSION_Debug = True Then MessageBox.Show("Debug #tim_ini_ram", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ' One-shot timer: it disables itself, clears WaitingForAverage, and calls ManageTime with
        ' 1 when minimized or 0 otherwise.
        TimerIniRam.Enabled = False
        WaitingForAverage = False
        If WindowState = FormWindowState.Minimized Then
            ManageTime(1)
        ElseIf WindowState <> FormWindowState.Minimized Then
            ManageTime(0)
        End If
        ' Applies the same smart-mode, hidden-window condition as remote_manage_mem before calling
        ' FlushMemory.
        If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True) = True Then
            If WindowState = FormWindowState.Minimized Or Me.Visible = False Then
                Try
                    FlushMemory()
                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

End Class
