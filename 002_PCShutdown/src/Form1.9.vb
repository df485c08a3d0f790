' Registers and dispatches global Ctrl+Alt hotkeys for the form, and fills the CD tray, password
' protection and weekly schedule parts of the options UI from settings read with GetSetting. Each
' ini_register_* method owns a group of hotkey ids and registers or unregisters them on the form's
' window handle. WndProc receives WM_HOTKEY and routes each id to a scheduler, tray, drive or
' power action. Ids 1020 to 1036 are shared by the register methods, reset_shortcuts and WndProc,
' so an id changed in one place must change in all three. iniCDTrayOptions must run before
' lockatstart, because it binds _drives to uxDrive, whose item count drives the loop.
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Net.Mail
Imports System.Management
Imports Microsoft.Win32
Imports PC_Shutdown.RegClass
Imports System.DirectoryServices
Imports DevExpress.XtraScheduler

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Shortcuts"
    ''' <summary>
    ''' Loads the enable flag for the four per-drive tray shortcuts into CheckEdit97 and its panel.
    ''' It then registers or unregisters ids 1033 to 1036 as Ctrl+Alt+F9 to F12; modifier 3 combines
    ''' MOD_ALT (1) and MOD_CONTROL (2). On Error Resume Next lets the remaining lines run when one
    ''' fails. The method ends by refreshing the drive labels.
    ''' </summary>
    Public Sub ini_register_cdtray_selected_keys(ByVal key_enable As Boolean)
        On Error Resume Next
        CheckEdit97.Checked = GetSetting("Shutdown_Manager", "Options", "enablecdtrayselectedshortcuts", True)
        ' The panel follows the stored setting, not the key_enable argument, so the two can
        ' differ.
        PanelControl63.Enabled = CheckEdit97.Checked

        Select Case key_enable
            Case Is = False
                ' disable ANY shortcut
                UnregisterHotKey(Me.Handle, 1033)
                UnregisterHotKey(Me.Handle, 1034)
                UnregisterHotKey(Me.Handle, 1035)
                UnregisterHotKey(Me.Handle, 1036)
            Case Is = True
                'enable ANY shortcut
                RegisterHotKey(Me.Handle, 1033, 3, Windows.Forms.Keys.F9)
                RegisterHotKey(Me.Handle, 1034, 3, Windows.Forms.Keys.F10)
                RegisterHotKey(Me.Handle, 1035, 3, Windows.Forms.Keys.F11)
                RegisterHotKey(Me.Handle, 1036, 3, Windows.Forms.Keys.F12)
        End Select
        activate_sel_tray_shortcuts()
    End Sub
    ''' <summary>
    ''' Enables each pair of labels to match whether drive slot 1 to 4 is active, so the UI shows
    ''' which of Ctrl+Alt+F9 to F12 will act. WndProc checks the same T_Control_id_enabled flags
    ''' before opening a tray. Nothing changes while the shortcut setting is off.
    ''' </summary>
    Public Sub activate_sel_tray_shortcuts()
        If GetSetting("Shutdown_Manager", "Options", "enablecdtrayselectedshortcuts", True) Then
            Label191.Enabled = T_Control_id_enabled(1)
            Label189.Enabled = T_Control_id_enabled(1)
            Label178.Enabled = T_Control_id_enabled(2)
            Label177.Enabled = T_Control_id_enabled(2)
            Label176.Enabled = T_Control_id_enabled(3)
            Label171.Enabled = T_Control_id_enabled(3)
            Label170.Enabled = T_Control_id_enabled(4)
            Label169.Enabled = T_Control_id_enabled(4)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the all-drive tray shortcuts: Ctrl+Alt+T, A, E, K and U on ids 1021, 1025,
    ''' 1026, 1031 and 1032. WndProc maps these to showing Form9, close all, eject all, lock all and
    ''' unlock all.
    ''' </summary>
    Public Sub ini_register_cdtray_keys(ByVal key_enable As Boolean)
        On Error Resume Next
        CheckEdit95.Checked = GetSetting("Shutdown_Manager", "Options", "enablecdtrayshortcuts", True)
        PanelControl62.Enabled = CheckEdit95.Checked
        Select Case key_enable
            Case Is = False
                ' disable ANY shortcut
                UnregisterHotKey(Me.Handle, 1021)
                UnregisterHotKey(Me.Handle, 1025)
                UnregisterHotKey(Me.Handle, 1026)
                UnregisterHotKey(Me.Handle, 1031)
                UnregisterHotKey(Me.Handle, 1032)
            Case Is = True
                'enable ANY shortcut
                RegisterHotKey(Me.Handle, 1021, 3, Windows.Forms.Keys.T)
                RegisterHotKey(Me.Handle, 1025, 3, Windows.Forms.Keys.A)
                RegisterHotKey(Me.Handle, 1026, 3, Windows.Forms.Keys.E)
                RegisterHotKey(Me.Handle, 1031, 3, Windows.Forms.Keys.K)
                RegisterHotKey(Me.Handle, 1032, 3, Windows.Forms.Keys.U)
        End Select
    End Sub
    ''' <summary>
    ''' Scheduler shortcuts: Ctrl+Alt+S (id 1020) calls LaunchMe, and Ctrl+Alt+C (id 1022) toggles
    ''' CheckEdit32.
    ''' </summary>
    Public Sub ini_register_keys(ByVal key_enable As Boolean)
        On Error Resume Next
        CheckEdit94.Checked = GetSetting("Shutdown_Manager", "Options", "enablesschedushortcuts", True)
        PanelControl58.Enabled = CheckEdit94.Checked
        Select Case key_enable
            Case Is = False
                ' disable ANY shortcut
                UnregisterHotKey(Me.Handle, 1020)
                UnregisterHotKey(Me.Handle, 1022)
            Case Is = True
                'enable ANY shortcut
                RegisterHotKey(Me.Handle, 1020, 3, Windows.Forms.Keys.S)
                RegisterHotKey(Me.Handle, 1022, 3, Windows.Forms.Keys.C)
        End Select
    End Sub
    ''' <summary>
    ''' System shortcuts, which default to off unlike the other groups: Ctrl+Alt+M, O, R, L, H and B
    ''' on ids 1023, 1024 and 1027 to 1030.
    ''' </summary>
    Public Sub ini_register_system_keys(ByVal key_enable As Boolean)
        On Error Resume Next
        CheckEdit93.Checked = GetSetting("Shutdown_Manager", "Options", "enablesysshortcuts", False)
        PanelControl57.Enabled = CheckEdit93.Checked
        Select Case key_enable
            Case Is = False
                ' disable ANY shortcut
                UnregisterHotKey(Me.Handle, 1023)
                UnregisterHotKey(Me.Handle, 1024)
                UnregisterHotKey(Me.Handle, 1027)
                UnregisterHotKey(Me.Handle, 1028)
                UnregisterHotKey(Me.Handle, 1029)
                UnregisterHotKey(Me.Handle, 1030)
            Case Is = True
                'enable ANY shortcut
                RegisterHotKey(Me.Handle, 1023, 3, Windows.Forms.Keys.M)
                RegisterHotKey(Me.Handle, 1024, 3, Windows.Forms.Keys.O)
                RegisterHotKey(Me.Handle, 1027, 3, Windows.Forms.Keys.R)
                RegisterHotKey(Me.Handle, 1028, 3, Windows.Forms.Keys.L)
                RegisterHotKey(Me.Handle, 1029, 3, Windows.Forms.Keys.H)
                RegisterHotKey(Me.Handle, 1030, 3, Windows.Forms.Keys.B)
        End Select
    End Sub

    ''' <summary>
    ''' Unregisters all 17 ids from 1020 to 1036, whichever groups were enabled. Failures for ids
    ''' that were never registered are skipped by On Error Resume Next.
    ''' </summary>
    Public Sub reset_shortcuts()
        On Error Resume Next
        UnregisterHotKey(Me.Handle, 1020)
        UnregisterHotKey(Me.Handle, 1021)
        UnregisterHotKey(Me.Handle, 1022)
        UnregisterHotKey(Me.Handle, 1023)
        UnregisterHotKey(Me.Handle, 1024)
        UnregisterHotKey(Me.Handle, 1025)
        UnregisterHotKey(Me.Handle, 1026)
        UnregisterHotKey(Me.Handle, 1027)
        UnregisterHotKey(Me.Handle, 1028)
        UnregisterHotKey(Me.Handle, 1029)
        UnregisterHotKey(Me.Handle, 1030)
        UnregisterHotKey(Me.Handle, 1031)
        UnregisterHotKey(Me.Handle, 1032)
        UnregisterHotKey(Me.Handle, 1033)
        UnregisterHotKey(Me.Handle, 1034)
        UnregisterHotKey(Me.Handle, 1035)
        UnregisterHotKey(Me.Handle, 1036)
    End Sub
#End Region

    ''' <summary>
    ''' The base handler runs first for every message. Only WM_HOTKEY (&amp;H312) is then handled,
    ''' with WParam carrying the id passed to RegisterHotKey. Exit Sub inside a case only ends this
    ''' override after base processing is done.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = &H312 Then
            Select Case m.WParam.ToInt32
                Case 1020
                    LaunchMe()
                Case 1021
                    Form9.Show()
                    Form9.Activate()
                Case 1022
                    CheckEdit32.Checked = Not CheckEdit32.Checked

                Case 1023
                    TurnOff()
                Case 1024

                    ' The power actions record the time in AuToHideToTrayLastTime and do nothing
                    ' while a shutdown is already in progress. S, R and L also set AllowedToExit
                    ' before DirectActions_logs, while H and SB (ids 1029 and 1030) leave it
                    ' unchanged.
                    AuToHideToTrayLastTime = Now
                    If ShutdownStarted Then Exit Sub
                    AllowedToExit = True
                    DirectActions_logs("S")

                Case 1025
                    rem_closeall()
                Case 1026
                    rem_ejectall()
                Case 1027
                    AuToHideToTrayLastTime = Now
                    If ShutdownStarted Then Exit Sub
                    AllowedToExit = True
                    DirectActions_logs("R")
                Case 1028
                    AuToHideToTrayLastTime = Now
                    If ShutdownStarted Then Exit Sub
                    AllowedToExit = True
                    DirectActions_logs("L")

                Case 1029
                    AuToHideToTrayLastTime = Now
                    If ShutdownStarted Then Exit Sub
                    DirectActions_logs("H")
                Case 1030
                    AuToHideToTrayLastTime = Now
                    If ShutdownStarted Then Exit Sub
                    DirectActions_logs("SB")
                Case 1031
                    rem_lockall()
                Case 1032
                    rem_unlockall()

                Case 1033
                    ' Slot n of T_Control_id is opened only when its enabled flag is set. Any
                    ' exception from the lookup or the remote call is swallowed, so the message
                    ' handling carries on.
                    Try
                        If T_Control_id_enabled(1) Then
                            remote_OpenTray(T_Control_id(1))
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try

                Case 1034
                    Try
                        If T_Control_id_enabled(2) Then
                            remote_OpenTray(T_Control_id(2))
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try

                Case 1035
                    Try
                        If T_Control_id_enabled(3) Then
                            remote_OpenTray(T_Control_id(3))
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try

                Case 1036
                    Try
                        If T_Control_id_enabled(4) Then
                            remote_OpenTray(T_Control_id(4))
                        End If
                    Catch ex As Exception
                        Exit Sub
                    End Try

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Unless a shutdown has started, brings the form back on the first tab in a normal window.
    ''' When protection exists and PanelControl24 is visible, it then opens Form3 modally with
    ''' Admin_Protection_Selection set to 0.
    ''' </summary>
    Public Sub LaunchMe()
        AuToHideToTrayLastTime = Now
        If ShutdownStarted Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage1
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True

        If Not Me.Visible And Admin_Protection_Exists = True Then
            'open form
            Admin_Protection_Selection = 0
            Form3.ShowDialog()

        ElseIf Me.Visible And PanelControl24.Visible And Admin_Protection_Exists = True Then
            'open form
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
#Region "Schedule options"
    Public Sub iniCDTrayOptions()
        ' _drives must be filled before binding, because uxDrive shows it and lockatstart indexes
        ' it by the same position. Where WMI is missing GetDrives throws and the list stays empty,
        ' but the options below still come back.
        Try
            GetDrives()
        Catch ex As Exception
        End Try

        ' DisplayMember "FancyName" shows each CDROM by that property. An empty _drives leaves
        ' uxDrive with zero items, which makes lockatstart return at once.
        uxDrive.DataSource = _drives
        uxDrive.DisplayMember = "FancyName"

        ' Starts with every drive unlocked, before the lock settings below are loaded.
        rem_unlockall()

        ' The stored default tray option selects the list entry, and LaunchTraySettings then
        ' applies that selection.
        ListBoxControl5.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultTrayOption", 0)
        LaunchTraySettings()

        ' One ShowCDTrayIcon value drives both the tray icon and its checkbox, so the two start in
        ' step.
        NotifyIcon3.Visible = GetSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", False)

        CheckEdit83.Checked = GetSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", False)
        CheckEdit80.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatlock", True)
        CheckEdit81.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseat_", True)
        CheckEdit84.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatshutdown", True)
        CheckEdit85.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatrestart", True)
        CheckEdit87.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseathibern", True)
        CheckEdit88.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatstandby", True)
        CheckEdit89.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatmonitoff", True)
        CheckEdit90.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatlogoff", True)

        CheckEdit91.Checked = GetSetting("Shutdown_Manager", "Options", "autocloseatss_start", False)
        CheckEdit92.Checked = GetSetting("Shutdown_Manager", "Options", "autolockatss_start", False)
        ' Lock at start can only be chosen while close at start is enabled.
        CheckEdit92.Enabled = CheckEdit91.Checked

        CheckEdit82.Checked = GetSetting("Shutdown_Manager", "Options", "autoclosebytimer", False)
        ' CInt turns the stored string back into a number; the default delay is 10.
        SpinEdit12.Value = CInt(GetSetting("Shutdown_Manager", "Options", "autoclosebytimer_delay", 10))
        CheckEdit86.Checked = GetSetting("Shutdown_Manager", "Options", "ShowCDTrayInfo", True)

    End Sub
    ''' <summary>
    ''' Closes every listed drive and, when autolockatss_start is set, locks it as well, between the
    ''' "i" and "f" tray messages. Position j in uxDrive and _drives matches slot j + 1 of the
    ''' 1-based drive_closing, drive_ejected and drive_locked arrays. With three drives, j runs from
    ''' 0 to 2 and slots 1 to 3 are updated.
    ''' </summary>
    Public Sub lockatstart()
        If uxDrive.ItemCount = 0 Then
            Exit Sub
        End If
        affCDtrayMess("i", "")

        Dim _cdrom As CDROM
        For j As Integer = 0 To uxDrive.ItemCount - 1
            ' Lock the drive. we set both to true because we don't want the monitor to launch
            _cdrom = CType(_drives(j), CDROM)

            ' drive_closing is True only while LoadTray runs; afterward the drive is marked closed
            ' and not ejected.
            drive_closing(j + 1) = True
            _trayControl.LoadTray(_cdrom.DevicePath)
            drive_closing(j + 1) = False
            drive_ejected(j + 1) = False
            ' DoEvents lets the UI process messages between drives.
            Application.DoEvents()
            ' The setting is read again for each drive.
            If GetSetting("Shutdown_Manager", "Options", "autolockatss_start", False) Then
                _trayControl.LockTray(_cdrom.DevicePath)
                drive_locked(j + 1) = True
                Application.DoEvents()
            End If

        Next

        affCDtrayMess("f", "")
    End Sub

#End Region


    ''' <summary>
    ''' Runs ResetRamOptions only while the Options_Updates flag is unset, then stores the flag as
    ''' True so later starts skip the reset. If the reset throws, the flag is not saved and the
    ''' reset runs again on the next call.
    ''' </summary>
    Public Sub IniLoadUpdates()
        If Not CBool(GetSetting("Shutdown_Manager", "Options_Updates", "v8000", False)) Then
            ' for this one, all ram options will be set to default
            ResetRamOptions()

            SaveSetting("Shutdown_Manager", "Options_Updates", "v8000", True)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the protection controls from CheckProtection. With a password, CheckEdit31 and
    ''' TextEdit8 are enabled, and PanelControl24 is shown exactly when SettingsProtected is True.
    ''' Without a password, CheckEdit31 and TextEdit8 are disabled, CheckEdit31 is unchecked and the
    ''' panel is hidden.
    ''' </summary>
    Public Sub Protection()
        CheckProtection()
        If Admin_Protection_Exists Then

            Label69.Text = "User password specified"
            Label69.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            CheckEdit31.Enabled = True
            CheckEdit31.Checked = SettingsProtected
            TextEdit8.Enabled = True
            If SettingsProtected Then
                PanelControl24.Visible = True
            Else
                PanelControl24.Visible = False
            End If

        Else
            Label69.Text = "No user password specified"
            Label69.Font = New Font("Tahoma", 8.25F, FontStyle.Regular)
            CheckEdit31.Enabled = False
            CheckEdit31.Checked = False
            TextEdit8.Enabled = False

            PanelControl24.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Same as Protection, except that when a password exists PanelControl24 keeps its current
    ''' visibility instead of following SettingsProtected.
    ''' </summary>
    Public Sub NewProtection()
        CheckProtection()

        If Admin_Protection_Exists Then

            Label69.Text = "User password specified"
            Label69.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            CheckEdit31.Enabled = True
            CheckEdit31.Checked = SettingsProtected
            TextEdit8.Enabled = True

        Else
            Label69.Text = "No user password specified"
            Label69.Font = New Font("Tahoma", 8.25F, FontStyle.Regular)
            CheckEdit31.Enabled = False
            CheckEdit31.Checked = False
            TextEdit8.Enabled = False

            PanelControl24.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Syncs the weekday controls with CheckEdit8, which stands for every day, writes a summary to
    ''' Label23 and then rebuilds the schedule with IniSchedule. CheckEdit17 stays enabled only
    ''' while at least one of CheckEdit1 to CheckEdit8 is checked. Otherwise it is also unchecked,
    ''' which blanks the summary.
    ''' </summary>
    Public Sub LoadDays(ByVal hibernate_selected As Boolean)
        PanelControl4.Enabled = True
        ' With CheckEdit8 checked, the single-day panel is disabled and TimeEdit8 and
        ' ComboBoxEdit10 take over.
        PanelControl3.Enabled = Not CheckEdit8.Checked
        TimeEdit8.Enabled = CheckEdit8.Checked
        ComboBoxEdit10.Enabled = CheckEdit8.Checked
        If CheckEdit1.Checked Or CheckEdit2.Checked Or CheckEdit3.Checked Or CheckEdit4.Checked Or CheckEdit5.Checked Or CheckEdit6.Checked Or CheckEdit7.Checked Or CheckEdit8.Checked Then
            CheckEdit17.Enabled = True
        Else
            CheckEdit17.Checked = False
            CheckEdit17.Enabled = False
        End If

        EnableShutdownSchedulerToolStripMenuItem.Checked = SchedulerEnabled

        If CheckEdit8.Checked Then
            CheckEdit8.ForeColor = Color.Black
        End If
        If Not CheckEdit8.Checked Then
            CheckEdit8.ForeColor = Color.DimGray
        End If

        If CheckEdit17.Checked Then
            If CheckEdit8.Checked Then
                Label23.Text = "All Week is scheduled"
            Else

                ' Each checked day adds its abbreviation with a trailing space, which separates it
                ' from the verb. Monday and Friday give "mon fri are scheduled", and Wednesday
                ' alone gives "wed is scheduled".
                Dim daysText As String = ""
                Dim nb_d As Integer = 0
                If CheckEdit1.Checked Then
                    daysText &= "mon "
                    nb_d += 1
                End If

                If CheckEdit2.Checked Then
                    daysText &= "tue "
                    nb_d += 1
                End If
                If CheckEdit3.Checked Then
                    daysText &= "wed "
                    nb_d += 1
                End If
                If CheckEdit4.Checked Then
                    daysText &= "thu "
                    nb_d += 1
                End If
                If CheckEdit5.Checked Then
                    daysText &= "fri "
                    nb_d += 1
                End If
                If CheckEdit6.Checked Then
                    daysText &= "sat "
                    nb_d += 1
                End If
                If CheckEdit7.Checked Then
                    daysText &= "sun "
                    nb_d += 1
                End If
                If nb_d = 0 Then
                    Label23.Text = "No scheduled days"
                End If
                If nb_d = 1 Then
                    Label23.Text = daysText & "is scheduled"
                End If
                If nb_d > 1 Then
                    Label23.Text = daysText & "are scheduled"
                End If

            End If

        Else
            Label23.Text = ""
        End If

        IniSchedule()

        ' The hibernation hint appears only the first time hibernate_selected is True; saving the
        ' flag stops it from showing afterward.
        If hibernate_selected And Not CBool(GetSetting("Shutdown_Manager", "Options", "hibernate_selected_message", False)) Then
            MessageBox.Show("In order to use the ""Hibernation"" option, the ""Hibernation"" option must be enabled in the Power Options." & vbCrLf & "You'll find a shortcut to them in the ""External Tools"" from the ""Options"" of  Shutdown Scheduler, select then the ""Hibernate"" tab and check the ""Enable hibernation"" option if needed..." & vbCrLf & vbCrLf & "This message will not appear anymore...", "TalriNo.be Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            SaveSetting("Shutdown_Manager", "Options", "hibernate_selected_message", True)
        End If

    End Sub


End Class
