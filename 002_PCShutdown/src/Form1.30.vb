Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form1 Load/Close"

    ''' <summary>
    ''' Each option is read under the key its handler saves it with. FormIsLoading is still True
    ''' here, so the handlers leave at once: the shared values they would set are set beside the
    ''' controls, and FormIsLoading is cleared only at the end.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' GetSetting returns a string that is converted implicitly. The default centres the window
        ' on the primary working area: a width of 1920 and a form 600 wide give 660.
        Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        ' Schedule and manual timer
        LoadDaysData()
        ' The shared flag is set before the check box because the check box handler leaves at once
        ' while FormIsLoading is True.
        SchedulerEnabled = GetSetting("Shutdown_Manager", "Options", "SchedulerEnabled", False)
        CheckEdit17.Checked = SchedulerEnabled
        ' LoadDays writes today's NextSchedule through IniSchedule.
        LoadDays(False)
        ' The manual timer delay and its last action are only shown here; other code reads them
        ' from the controls.
        SpinEdit3.Value = GetSetting("Shutdown_Manager", "Options", "TimerDelay", 1)
        ComboBoxEdit11.SelectedItem = GetSetting("Shutdown_Manager", "Options", "LastManualTimer", "Shutdown")

        ' Main settings
        SpinEdit1.Value = GetSetting("Shutdown_Manager", "Options", "GracePeriod", 15)
        ' Form2_Load calls CalcGracePeriod before it reads GracePeriod. Here it runs once
        ' SpinEdit1 holds the saved value, and CalcRetryDelay does the same for SpinEdit2.
        CalcGracePeriod()
        SpinEdit2.Value = GetSetting("Shutdown_Manager", "Options", "RetryDelay", 1)
        CalcRetryDelay()
        ' Form2 reads UseGracePeriod and UseRetryDelay to choose between a countdown and an
        ' immediate action, and between a retry and a plain cancel.
        UseGracePeriod = GetSetting("Shutdown_Manager", "Options", "UseGracePeriod", True)
        CheckEdit9.Checked = UseGracePeriod
        UseRetryDelay = GetSetting("Shutdown_Manager", "Options", "UseRetryDelay", True)
        CheckEdit10.Checked = UseRetryDelay
        ' ForceShutdown is passed to the shutdown and restart calls; ForceShutdownHS is passed to
        ' hibernate and standby.
        ForceShutdown = GetSetting("Shutdown_Manager", "Options", "ForceShutdown", True)
        CheckEdit11.Checked = ForceShutdown
        ForceShutdownHS = GetSetting("Shutdown_Manager", "Options", "ForceShutdownHS", True)
        CheckEdit63.Checked = ForceShutdownHS
        CheckEdit58.Checked = GetSetting("Shutdown_Manager", "Options", "DisableRestoring", True)
        CheckEdit64.Checked = GetSetting("Shutdown_Manager", "Options", "Segsp_cancel", True)
        Allow_Sys_Shutdown = GetSetting("Shutdown_Manager", "Options", "Allow_Sys_Shutdown", True)
        CheckEdit25.Checked = Allow_Sys_Shutdown
        CheckEdit21.Checked = GetSetting("Shutdown_Manager", "Options", "PlaySoundAlert", False)
        If GetSetting("Shutdown_Manager", "Options", "UserSound", "") <> "" Then Label40.Text = GetSetting("Shutdown_Manager", "Options", "UserSound", "")
        AutoStart = GetSetting("Shutdown_Manager", "Options", "AutoStart", True)
        CheckEdit12.Checked = AutoStart
        ' While AutoStart is off, the start-up delay spin box and its two labels stay greyed.
        SpinEdit11.Enabled = AutoStart
        Label153.Enabled = AutoStart
        Label168.Enabled = AutoStart
        SpinEdit11.Value = GetSetting("Shutdown_Manager", "Options", "Startup_Delay", 45)
        aff_delay_waring()
        StartMinimized = GetSetting("Shutdown_Manager", "Options", "StartMinimized", True)
        CheckEdit15.Checked = StartMinimized
        CheckEdit69.Checked = GetSetting("Shutdown_Manager", "Options", "ShowSplashScreen", True)
        ComboBoxEdit12.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "WMagnets", 3)
        ' The combo index sets the snap margin in pixels for the main window: index 3 gives 15,
        ' and index 0 turns snapping off.
        DockScale = ComboBoxEdit12.SelectedIndex * 5

        ' System tray
        CheckEdit16.Checked = GetSetting("Shutdown_Manager", "Options", "DispShutdown", True)
        ' Each tray menu entry is enabled according to its check box. The monitor check box drives
        ' two entries.
        ToolStripMenuItem2.Enabled = CheckEdit16.Checked
        CheckEdit14.Checked = GetSetting("Shutdown_Manager", "Options", "DispRestart", True)
        RestartToolStripMenuItem1.Enabled = CheckEdit14.Checked
        CheckEdit13.Checked = GetSetting("Shutdown_Manager", "Options", "DispLogoff", True)
        LogOffToolStripMenuItem1.Enabled = CheckEdit13.Checked
        CheckEdit61.Checked = GetSetting("Shutdown_Manager", "Options", "DispHibern", True)
        HibernateToolStripMenuItem.Enabled = CheckEdit61.Checked
        CheckEdit62.Checked = GetSetting("Shutdown_Manager", "Options", "DispStandby", True)
        StandbyToolStripMenuItem.Enabled = CheckEdit62.Checked
        CheckEdit66.Checked = GetSetting("Shutdown_Manager", "Options", "DispTurnOffMonitor", True)
        ToolStripMenuItem11.Enabled = CheckEdit66.Checked
        ToolStripMenuItem12.Enabled = CheckEdit66.Checked
        CheckEdit65.Checked = GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor", True)
        SpinEdit9.Enabled = CheckEdit65.Checked
        CheckEdit67.Enabled = CheckEdit65.Checked
        SpinEdit9.Value = GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Duration", 5)
        CheckEdit67.Checked = GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Visible", True)
        SystrayIconVisible = GetSetting("Shutdown_Manager", "Options", "SystrayIconVisible", True)
        CheckEdit68.Checked = SystrayIconVisible
        ' The tray icon follows the saved flag, so with SystrayIconVisible off a hidden window has
        ' no icon.
        NotifyIcon1.Visible = SystrayIconVisible
        CheckEdit59.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultIcon", True)
        ' The icon picker works only when the default icon is not used.
        ComboBoxEdit17.Enabled = Not CheckEdit59.Checked
        CheckEdit60.Checked = GetSetting("Shutdown_Manager", "Options", "AnimateIcon", True)
        ComboBoxEdit17.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "UserDefaultIcon", 0)
        ' IniIcons runs after the default, animate and user icon settings it depends on are in
        ' place.
        IniIcons()
        CheckEdit73.Checked = GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon", True)
        NotifyIcon2.Visible = CheckEdit73.Checked
        ComboBoxEdit19.Enabled = CheckEdit73.Checked
        ComboBoxEdit19.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", 27)
        ' SelectIcon_ID follows the index set just above.
        SelectIcon_ID()
        CheckEdit74.Checked = GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu", True)
        CheckEdit75.Checked = GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_TurnOff", True)
        CheckEdit96.Checked = GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_CDtray", True)
        ' Ini_ContextMenu is built after the three menu options are loaded.
        Ini_ContextMenu()

        ' Sound and programs
        AutoReduceVolume = GetSetting("Shutdown_Manager", "Options", "AutoReduceVolume", True)
        CheckEdit27.Checked = AutoReduceVolume
        ' The same TargetVolume is shown on the scroll bar and the progress bar. Form2 lowers the
        ' volume toward it during the last AutoReduceStart seconds of the countdown.
        TargetVolume = GetSetting("Shutdown_Manager", "Options", "TargetVolume", 0)
        HScrollBar1.Value = TargetVolume
        ProgressBarControl2.Position = TargetVolume
        AutoReduceStart = GetSetting("Shutdown_Manager", "Options", "AutoReduceStart", 15)
        SpinEdit6.Value = AutoReduceStart
        RestoreInitialVolume = GetSetting("Shutdown_Manager", "Options", "RestoreInitialVolume", True)
        CheckEdit30.Checked = RestoreInitialVolume
        LaunchProgram = GetSetting("Shutdown_Manager", "Options", "LaunchProgram", False)
        CheckEdit26.Checked = LaunchProgram
        ' LaunchProgramStart is the number of seconds before the action at which Form2 runs
        ' Execute_Scheduled_Apps.
        LaunchProgramStart = GetSetting("Shutdown_Manager", "Options", "LaunchProgramStart", 15)
        SpinEdit7.Value = LaunchProgramStart
        DispTip_Programs = GetSetting("Shutdown_Manager", "Options", "DispTip_Programs", False)
        CheckEdit29.Checked = DispTip_Programs
        Load_Scheduled_Apps()

        ' Remote
        CheckEdit18.Checked = GetSetting("Shutdown_Manager", "Options", "Remote_WarnUsers", True)
        SpinEdit5.Enabled = CheckEdit18.Checked
        CheckEdit19.Checked = GetSetting("Shutdown_Manager", "Options", "Remote_ForceClose", True)
        SpinEdit5.Value = GetSetting("Shutdown_Manager", "Options", "Remote_GracePeriod", 60)
        ComboBoxEdit1.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "Remote_Action", 0)
        ' Remote action index 2 shows PanelControl42 and disables PanelControl8. Every other index
        ' does the opposite.
        PanelControl42.Visible = (ComboBoxEdit1.SelectedIndex = 2)
        PanelControl8.Enabled = (ComboBoxEdit1.SelectedIndex <> 2)
        CheckEdit24.Checked = GetSetting("Shutdown_Manager", "Options", "AutoClear", True)
        LoadRemoteComps()

        ' Logs, memo, clock synchronization and updates
        RetentionDays = GetSetting("Shutdown_Manager", "Options", "RetentionDays", 1)
        SpinEdit4.Value = RetentionDays
        MemoExEdit1.Text = GetSetting("Shutdown_Manager", "Options", "Memo", "")
        ' LoadLogs runs after RetentionDays is set.
        LoadLogs()
        NTPAutoSync = GetSetting("Shutdown_Manager", "Options", "NTPAutoSync", False)
        CheckEdit23.Checked = NTPAutoSync
        ' This is a separate copy of the key that Daytime.Servers reads when Daytime is first
        ' used.
        ServerAddress = GetSetting("Shutdown_Manager", "Options", "ServerAddress", "time.nist.gov")
        TextEdit4.Text = ServerAddress
        NTPLastSync = GetSetting("Shutdown_Manager", "Options", "NTPLastSync", "Never")
        ' NTPLastSyncStatus is shared with Daytime. Its saved value is shown until GetTime or
        ' SetWindowsClock overwrites it.
        NTPLastSyncStatus = GetSetting("Shutdown_Manager", "Options", "NTPLastSyncStatus", False)
        AffLastSyncStat()
        AuToCheckUpdates = GetSetting("Shutdown_Manager", "Options", "AuToCheckUpdates", True)
        CheckEdit22.Checked = AuToCheckUpdates
        Label118.Visible = AuToCheckUpdates
        LastUpdateCheckDate = GetSetting("Shutdown_Manager", "Options", "LastUpdateCheckDate", "Never")
        AffLastUpdateStat()
        Label8.Text = Application.ProductVersion
        Label126.Text = GetOSVersion()

        ' System usage and RAM control
        SpinEdit8.Value = RAMAverageToLog / 2
        Ini_Local_CPU()
        Ini_Local_RAM()
        IniCPUTemp_Unit()
        ComboBoxEdit20.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "RAM_Control_Value", 3)
        CheckEdit77.Checked = GetSetting("Shutdown_Manager", "Options", "ForceRAMatStart", True)
        CheckEdit79.Checked = GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False)
        CheckEdit76.Checked = GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", False)
        SpinEdit10.Value = GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Interval", 5)
        ' The spin box holds seconds and the timer counts milliseconds: 5 gives 5000.
        Timer11.Interval = SpinEdit10.Value * 1000
        CheckEdit78.Checked = GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)
        ComboBoxEdit21.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "Smart_RAM_Control_Value", 2)
        ' Smart control locks the manual options, as CheckEdit78's handler does.
        CheckEdit79.Enabled = Not CheckEdit78.Checked
        CheckEdit77.Enabled = Not CheckEdit78.Checked
        CheckEdit76.Enabled = Not CheckEdit78.Checked
        ComboBoxEdit20.Enabled = Not CheckEdit78.Checked
        ' Not binds tighter than And, so the interval can be edited only when smart control and
        ' continuous mode are both off.
        SpinEdit10.Enabled = Not CheckEdit78.Checked And Not CheckEdit76.Checked
        Label133.Enabled = SpinEdit10.Enabled
        ComboBoxEdit21.Enabled = CheckEdit78.Checked
        ' IniSmartRamValue runs after ComboBoxEdit21 holds its saved index.
        IniSmartRamValue()

        ' Desktop clock
        DisplayExtClock = GetSetting("Shutdown_Manager", "Options", "DisplayExtClock", False)
        CheckEdit32.Checked = DisplayExtClock
        ShutdownSchedulerClockToolStripMenuItem.Checked = DisplayExtClock
        DisplayExtClock12 = GetSetting("Shutdown_Manager", "Options", "DisplayExtClock12", True)
        CheckEdit42.Checked = DisplayExtClock12
        DisplayExtClockLong = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockLong", False)
        CheckEdit43.Checked = DisplayExtClockLong
        DisplayExtClockDay = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockDay", True)
        CheckEdit33.Checked = DisplayExtClockDay
        DisplayExtClockDate = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockDate", True)
        CheckEdit34.Checked = DisplayExtClockDate
        DisplayExtClockPicture = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockPicture", True)
        CheckEdit35.Checked = DisplayExtClockPicture
        DisplayExtClockPicBorder = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockPicBorder", True)
        CheckEdit39.Checked = DisplayExtClockPicBorder
        CheckEdit40.Checked = GetSetting("Shutdown_Manager", "Options", "Bold1", True)
        CheckEdit41.Checked = GetSetting("Shutdown_Manager", "Options", "Bold2", True)
        CheckEdit37.Checked = GetSetting("Shutdown_Manager", "Options", "Bold3", True)
        CheckEdit38.Checked = GetSetting("Shutdown_Manager", "Options", "Bold4", True)
        CheckEdit36.Checked = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockOnTop", True)
        TextEdit11.Text = GetSetting("Shutdown_Manager", "Options", "DateFormat", "d MMM yyyy")
        HScrollBar3.Value = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockOpacity", 100)
        ProgressBarControl8.Position = HScrollBar3.Value
        ComboBoxEdit14.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", 2)
        ' The change frequency combo is enabled only while picture choice 0 is selected.
        ComboBoxEdit13.Enabled = (ComboBoxEdit14.SelectedIndex = 0)
        ComboBoxEdit13.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", 0)
        ComboBoxEdit15.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "CMagnets", 3)
        ' This is the snap margin for the desktop clock, computed the same way as DockScale: index
        ' 3 gives 15 pixels.
        ClockDockScale = ComboBoxEdit15.SelectedIndex * 5

        ' Shared notes
        SharedNotestUserName = GetSetting("Shutdown_Manager", "Options", "SharedNotestUserName", "")
        SharedNotestUserMail = GetSetting("Shutdown_Manager", "Options", "SharedNotestUserMail", "")
        SharedNotestDataPath = GetSetting("Shutdown_Manager", "Options", "SharedNotestDataPath", "")
        TextEdit13.Text = SharedNotestUserName
        TextEdit14.Text = SharedNotestUserMail
        TextEdit12.Text = SharedNotestDataPath
        CheckEdit46.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesPublic", True)
        CheckEdit49.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowEdit", True)
        CheckEdit50.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowDelete", False)
        CheckEdit51.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesEnableReminder", False)
        ' The saved "HH:mm" string is converted implicitly to the Time value.
        TimeEdit10.Time = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesReminderTime", "09:00")
        CheckEdit55.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesMarkNewNotes", True)
        CheckEdit57.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesWrapNotes", True)
        ListBoxControl4.Appearance.TextOptions.WordWrap = IIf(CheckEdit57.Checked, DevExpress.Utils.WordWrap.NoWrap, DevExpress.Utils.WordWrap.Wrap)
        DisplayExtClockNotes = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockNotes", False)
        CheckEdit52.Checked = DisplayExtClockNotes
        CheckEdit53.Checked = GetSetting("Shutdown_Manager", "Options", "Bold5", True)
        DisplayExtClockNotesInRed = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockNotesInRed", True)
        CheckEdit54.Checked = DisplayExtClockNotesInRed
        DisplayExtClockUnreadNotes = GetSetting("Shutdown_Manager", "Options", "DisplayExtClockUnreadNotes", True)
        CheckEdit56.Checked = DisplayExtClockUnreadNotes
        ' The notes user, list and watcher are started after the user name, mail and data path
        ' above are loaded. Timer1_Tick calls NotesWatching again every fifth second while the
        ' watcher is off.
        NotesUserData()
        LoadRegNotes()
        NotesWatching()

        ' CD trays: GetDrives reads WMI, which is not there on every system.
        Try
            iniCDTrayOptions()
        Catch ex As Exception
        End Try
        ' Form9.ShowInfo shows get_cdtray_info for the selected tray only while show_cd_info is
        ' True.
        show_cd_info = GetSetting("Shutdown_Manager", "Options", "ShowCDTrayInfo", True)
        ComboBoxEdit22.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "TMagnets", 3)
        ' Form9.MoveWin uses this margin: index 3 gives 15 pixels.
        TrayControlDockScale = ComboBoxEdit22.SelectedIndex * 5
        ' Form9 reads the same opacity key itself when it loads; this sets only the controls here.
        HScrollBar4.Value = GetSetting("Shutdown_Manager", "Options", "DisplayTrayControlOpacity", 100)
        ProgressBarControl11.Position = HScrollBar4.Value

        ' Hotkeys: each group sets its own check box from the same setting.
        reset_shortcuts()
        ' Each GetSetting string is converted implicitly to the Boolean that the register routine
        ' takes. The four groups are registered after reset_shortcuts.
        ini_register_keys(GetSetting("Shutdown_Manager", "Options", "enablesschedushortcuts", True))
        ini_register_system_keys(GetSetting("Shutdown_Manager", "Options", "enablesysshortcuts", False))
        ini_register_cdtray_keys(GetSetting("Shutdown_Manager", "Options", "enablecdtrayshortcuts", True))
        ini_register_cdtray_selected_keys(GetSetting("Shutdown_Manager", "Options", "enablecdtrayselectedshortcuts", True))

        ' Protection and the three summaries still run with FormIsLoading True, so any control
        ' they change triggers no saving handler.
        Protection()
        DisplaySummary()
        DisplayTimeSummary()
        RAM_Usage_Status()

        ' From here on, the control handlers act and save.
        FormIsLoading = False
        ' Run with the handlers live: the one-time RAM reset saves what it changes, and the tray
        ' slots (T_Control_*) are rebuilt from the drives' list.
        IniLoadUpdates()
        checkCD_Tray_Items()
        activate_sel_tray_shortcuts()

        ' The timers start only after every setting above is in place, so no tick sees a
        ' half-loaded form.
        Timer1.Enabled = True
        Timer2.Enabled = True
        Timer5.Enabled = True
        Timer6.Enabled = True
        Timer7.Enabled = True
        Timer8.Enabled = True
        Timer9.Enabled = True
        ' TimerCD runs lockatstart; Timer11 trims the RAM every SpinEdit10 seconds.
        TimerCD.Enabled = GetSetting("Shutdown_Manager", "Options", "autocloseatss_start", False)
        ' The periodic RAM trim runs only with DecreaseRAM on and continuous mode off.
        If CheckEdit79.Checked And Not CheckEdit76.Checked Then Timer11.Enabled = True

        ' The window cannot be hidden while it is being shown, so the hide waits for the show.
        If StartMinimized Then
            Me.WindowState = FormWindowState.Minimized
            ' BeginInvoke queues Hide until Load has returned and the form has been shown.
            ' AllowMovesSavings stays False, so the minimize and hide are not saved as a position.
            Me.BeginInvoke(New MethodInvoker(AddressOf Hide))
        Else
            ' Window moves are saved only from now on, after the saved position has been applied.
            AllowMovesSavings = True
        End If
    End Sub

    ''' <summary>
    ''' Only an exit that was asked for ends the program: the Exit button, the tray Exit and Alt+F4
    ''' set ClosedByButtons, the shutdown, restart and log off actions set AllowedToExit, and a
    ''' system shutdown goes through when Allow_Sys_Shutdown is set. Any other close hides the
    ''' window to the tray as the Close button does.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The time is stamped on every close attempt, as Form2's Cancel and Form9's tray actions
        ' also do.
        AuToHideToTrayLastTime = Now
        ' An example: the Close button with ClosedByButtons and AllowedToExit both False, and a
        ' reason other than a Windows shutdown, ends here. So does a Windows shutdown while
        ' Allow_Sys_Shutdown is off.
        If Not ClosedByButtons And Not AllowedToExit And Not (e.CloseReason = CloseReason.WindowsShutDown And Allow_Sys_Shutdown) Then
            e.Cancel = True
            ' AllowMovesSavings is set False before minimizing so the minimized position is not
            ' saved.
            AllowMovesSavings = False
            Me.WindowState = FormWindowState.Minimized
            Me.Visible = False
            ' The window reopens on the first tab, and Protection applies again.
            XtraTabControl1.SelectedTabPage = XtraTabPage1
            Protection()
            Exit Sub
        End If
        ' With the settings protected, exiting asks for the password first (Form3 sets
        ' Admin_Protection_Matches_ForExit when it is right).
        If ClosedByButtons And Admin_Protection_Exists And SettingsProtected And Not Admin_Protection_Matches_ForExit Then
            ' Selection 0 marks the exit check. Form2's cancel uses 1 and reads
            ' Admin_ProtectionBis_Matches instead.
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
            If Not Admin_Protection_Matches_ForExit Then
                ' ClosedByButtons is reset so that the next close without the buttons again goes
                ' to the tray.
                ClosedByButtons = False
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' A system shutdown that no action of this program started closes the trays as Shutdown;
        ' a plain Exit closes none.
        If e.CloseReason = CloseReason.WindowsShutDown And Not AllowedToExit Then ManageDrives("S")
    End Sub

#End Region

    ''' <summary>
    ''' Timer2 checks the note reminders at second 00, and the notes folder every fifth second while
    ''' the watcher is off, but ManageTime slows it to MainInterval while the window is hidden, so
    ''' it can step over those seconds. This 1 s tick takes them over then.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The tick acts only while Timer2 runs at the slow MainInterval, that is, while the window
        ' is hidden.
        If Timer2.Interval <> MainInterval Then Exit Sub
        ' CheckingReminders is set before the call, so the further 1 s ticks in the same second 00
        ' skip it.
        If Format(Now, "ss") = "00" And CheckingReminders = False Then
            CheckingReminders = True
            CheckNotesReminders()
        End If
        ' The folder is checked only when a notes path is set and the watcher is not raising
        ' events, at seconds 0, 5, 10 and so on.
        If Not SharedNotestDataPath = "" And FileSystemWatcher1.EnableRaisingEvents = False And Now.Second Mod 5 = 0 Then
            Try
                NotesWatching()
            Catch ex As Exception
                ' A failed attempt is dropped, and the next fifth second tries again.
                Application.DoEvents()
            End Try
        End If
    End Sub

End Class
