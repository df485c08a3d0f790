' Handles the events of a shutdown scheduler form. It covers a countdown timer that can be started
' and cancelled, weekly and per-day schedule checkboxes and times, and options saved with
' SaveSetting under the "Shutdown_Manager" key. It also covers tray-menu and button actions that
' call PC__Shutdown_Restart, clearing of logs and the memo, and the remote-shutdown tab. Most
' handlers first stamp AuToHideToTrayLastTime and then stop while FormIsLoading is True, so the
' form can be filled from saved settings without writing them back. The shared flags
' SchedulerEnabledByTimer, SchedulerEnabled and ShutdownStarted decide which branch runs. After
' saving a change, handlers call LoadDays, DisplayTimeSummary or DisplaySummary so the screen
' matches the stored values.
Imports System.Threading
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as a start/cancel toggle for the countdown, chosen by SchedulerEnabledByTimer. The
    ''' combo box is mapped to a one-letter action code ("S" or "R") for storage and to a lower-case
    ''' word for messages. If neither "Shutdown" nor "Restart" is selected, the code stays "S".
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' The stamp is taken before the loading guard, so events raised while the form is loading
        ' also update it.
        AuToHideToTrayLastTime = Now
        ' While settings are being loaded into the controls, the change events they raise must not
        ' write back or start anything.
        If FormIsLoading = True Then Exit Sub
        Dim ScheduledAction As String = "S"
        If ComboBoxEdit11.SelectedItem = "Shutdown" Then ScheduledAction = "S"
        If ComboBoxEdit11.SelectedItem = "Restart" Then ScheduledAction = "R"
        Dim ScheduledActionText As String = "S"
        If ComboBoxEdit11.SelectedItem = "Shutdown" Then ScheduledActionText = "shutdown"
        If ComboBoxEdit11.SelectedItem = "Restart" Then ScheduledActionText = "restart"
        '------------------------------
        If SchedulerEnabledByTimer = True Then
            ' Cancel branch. TimerVal 0 in timer mode clears NextSchedule but still writes
            ' NextAction. It then restores the controls that the start branch locked.
            WriteNextScheduleToReg(True, 0, Now, False, ScheduledAction)
            LoadDays()
            ShutdownStarted = False
            ComboBoxEdit11.Enabled = True
            SpinEdit3.Enabled = True
            Label44.ForeColor = Color.Black
            Label22.ForeColor = Color.Black
            SchedulerEnabledByTimer = False
            PlannedAppLaunched = False
            SimpleButton5.Text = "Start"
        ElseIf SchedulerEnabledByTimer = False Then
            ' The target is now plus the spin value in minutes, converted to seconds. For example,
            ' at 23:50 with 15 minutes the target is 00:05 on the next day.
            Dim TargetTime As Date = DateAdd(DateInterval.Second, (SpinEdit3.Value * 60), Now)
            ' Only the day of the week is compared. In the 23:50 + 15 example the day changes, so
            ' the start is refused and nothing is saved or locked.
            If TargetTime.DayOfWeek <> Now.DayOfWeek Then
                MessageBox.Show("The " & ScheduledActionText & " by timer option is not allowed" & vbCrLf & "if the " & ScheduledActionText & " time passes midnight." & vbCrLf & vbCrLf & vbCrLf, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            ' Locks the day panels and the scheduler checkbox while a countdown runs. CheckEdit17
            ' being disabled also makes the tray "enable scheduler" item do nothing.
            PanelControl3.Enabled = False
            PanelControl4.Enabled = False
            CheckEdit17.Enabled = False

            SchedulerEnabledByTimer = True
            ComboBoxEdit11.Enabled = False
            SpinEdit3.Enabled = False
            Label44.ForeColor = Color.DimGray
            Label22.ForeColor = Color.DimGray
            SimpleButton5.Text = "Cancel"
            ' Timer mode stores the full date and time of Now plus SpinEdit3 minutes, not an
            ' "HH:mm" string as schedule mode does.
            WriteNextScheduleToReg(True, SpinEdit3.Value, Now, True, ScheduledAction)
        End If
        ' IcSelection is changed only when the day scheduler is off. When that scheduler is on,
        ' its value stays as it was.
        If SchedulerEnabled = False Then
            IcSelection = 2
        End If
        ' The idle icons are restored only when neither the countdown nor the day scheduler is
        ' active. The start branch sets SchedulerEnabledByTimer, so this runs only after a cancel.
        If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then
            NotifyIcon1.Icon = My.Resources.s0
            PictureEdit1.Image = My.Resources.sc0.ToBitmap
        End If
        ' Both summaries are redrawn last, after the flags and the stored NextSchedule have been
        ' updated.
        DisplayTimeSummary()
        DisplaySummary()
    End Sub
    ''' <summary>
    ''' Public counterpart of the cancel branch of SimpleButton5_Click, callable from elsewhere in
    ''' the form. Unlike that branch, it always stores "S" as NextAction and leaves
    ''' PlannedAppLaunched untouched.
    ''' </summary>
    Public Sub CancelTimer()
        WriteNextScheduleToReg(True, 0, Now, False, "S")
        LoadDays()
        ShutdownStarted = False
        ComboBoxEdit11.Enabled = True
        SpinEdit3.Enabled = True
        Label44.ForeColor = Color.Black
        Label22.ForeColor = Color.Black
        SchedulerEnabledByTimer = False
        SimpleButton5.Text = "Start"
        If SchedulerEnabled = False Then
            IcSelection = 2
        End If
        If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then
            NotifyIcon1.Icon = My.Resources.s0
            PictureEdit1.Image = My.Resources.sc0.ToBitmap
        End If
        DisplayTimeSummary()
        DisplaySummary()
    End Sub
    ''' <summary>
    ''' Saves the start-with-system option, then writes or blanks the current user's Run entry.
    ''' Turning the option off writes an empty string to the "Shutdown_Manager" value rather than
    ''' removing it.
    ''' </summary>
    Private Sub CheckEdit12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit12.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        AutoStart = CheckEdit12.Checked
        SaveSetting("Shutdown_Manager", "Options", "AutoStart", AutoStart)
        If AutoStart = True Then
            ' The Run value is the application's startup folder joined to the fixed file name "PC
            ' Shutdown.exe".
            fnSaveRegKey(enRegRoot.HKEY_CURRENT_USER, "Software\Microsoft\Windows\CurrentVersion\Run\", "Shutdown_Manager", Application.StartupPath & "\" & "PC Shutdown.exe")
        Else
            fnSaveRegKey(enRegRoot.HKEY_CURRENT_USER, "Software\Microsoft\Windows\CurrentVersion\Run\", "Shutdown_Manager", "")
        End If
        DisplayTimeSummary()
        DisplaySummary()
        ' A log line is written for either state, and LoadLogs then refreshes the log view so the
        ' new entry appears.
        If AutoStart = True Then SaveLogs("Start with system - Option turned On")
        If AutoStart = False Then SaveLogs("Start with system - Option turned Off")
        LoadLogs()
    End Sub
    Private Sub CheckEdit15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit15.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The field and the saved setting are kept in step, so later reads in this session do not
        ' need to go back to storage.
        StartMinimized = CheckEdit15.Checked
        SaveSetting("Shutdown_Manager", "Options", "StartMinimized", StartMinimized)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub
    Private Sub TimeEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Saves the next planned event in one of two formats. With SentByTimer True it stores Now plus
    ''' TimerVal minutes, and SchedVal and WriteData are ignored. With SentByTimer False it stores
    ''' SchedVal as "HH:mm", or "" when WriteData is False, and TimerVal is ignored. NextAction is
    ''' written in both modes.
    ''' </summary>
    Sub WriteNextScheduleToReg(ByVal SentByTimer As Boolean, ByVal TimerVal As Integer, ByVal SchedVal As Date, ByVal WriteData As Boolean, ByVal ScheduledAction As String)
        If SentByTimer = True Then
            ' Computed even when TimerVal is 0; in that case it is simply not used. Example:
            ' TimerVal 30 at 14:10:00 gives 14:40:00 on the same date.
            Dim NextSChed As Date = DateAdd(DateInterval.Second, (TimerVal * 60), Now)
            ' SaveSetting takes a string, so the Date is converted with the current culture's
            ' date/time format.
            If TimerVal <> 0 Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", NextSChed)
            ' TimerVal 0 is the "no countdown" signal. It clears NextSchedule instead of storing
            ' Now.
            If TimerVal = 0 Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", "")
            SaveSetting("Shutdown_Manager", "Options", "NextAction", ScheduledAction)
        End If
        If SentByTimer = False Then
            ' Uses the 24-hour format, so 9:30 PM is stored as "21:30".
            If WriteData = True Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", Format(SchedVal, "HH:mm"))
            If WriteData = False Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", "")
            SaveSetting("Shutdown_Manager", "Options", "NextAction", ScheduledAction)
        End If
    End Sub
    ''' <summary>
    ''' Saves the delay on every change, then updates Label3. While a countdown runs, the label
    ''' shows the stored action. Otherwise it previews the target time, for example value 5 at
    ''' 10:00:00 gives "5 minutes from now on" and "Target time 10:05:00".
    ''' </summary>
    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "TimerDelay", SpinEdit3.Value)
        If SchedulerEnabledByTimer = True Then
            Label44.ForeColor = Color.DimGray
            Label22.ForeColor = Color.DimGray
            Label3.ForeColor = Color.Black

            Dim ScheduledAction As String = ("Shutdown")

            ' The action is read back from NextAction rather than from the combo box, which is
            ' locked while the countdown runs. Any stored value other than "S" or "R" leaves
            ' "Shutdown".
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "S" Then ScheduledAction = "Shutdown"
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "R" Then ScheduledAction = "Restart"
            Label3.Text = ScheduledAction & " scheduled by manual timer"
        ElseIf SchedulerEnabledByTimer = False Then
            Label44.ForeColor = Color.Black
            Label22.ForeColor = Color.Black
            Label3.ForeColor = Color.DimGray
            ' Chooses singular or plural wording. A value below 1 matches neither line, so Label3
            ' keeps its previous text.
            If SpinEdit3.Value = 1 Then Label3.Text = SpinEdit3.Value & " minute from now on" & vbCrLf & "Target time " & Format(DateAdd(DateInterval.Second, (SpinEdit3.Value * 60), Now), "HH:mm:ss")
            If SpinEdit3.Value > 1 Then Label3.Text = SpinEdit3.Value & " minutes from now on" & vbCrLf & "Target time " & Format(DateAdd(DateInterval.Second, (SpinEdit3.Value * 60), Now), "HH:mm:ss")
        End If
    End Sub
    ''' <summary>
    ''' Tray-menu toggle for the day scheduler. A password dialog (Form3) is shown when protection
    ''' exists and either the form is hidden or PanelControl24 is visible. Form3 reports its result
    ''' through Admin_ProtectionBis_Matches, which is read only after ShowDialog returns.
    ''' </summary>
    Private Sub EnableShutdownSchedulerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 1
            Form3.ShowDialog()
            If Admin_ProtectionBis_Matches = False Then Exit Sub
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 1
            Form3.ShowDialog()
            If Admin_ProtectionBis_Matches = False Then Exit Sub
        End If
        ' Toggling is skipped while CheckEdit17 is disabled, which the countdown start does.
        ' Setting Checked raises that checkbox's change event first. The menu check mark is then
        ' copied from SchedulerEnabled as that event left it.
        If CheckEdit17.Enabled = True Then
            CheckEdit17.Checked = Not SchedulerEnabled
            EnableShutdownSchedulerToolStripMenuItem.Checked = SchedulerEnabled
        End If
    End Sub
    ''' <summary>
    ''' Shuts down at once: action "s", delay 0, and the current ForceShutdown choice. AllowedToExit
    ''' is set before the call so it is already True while the call runs.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        AllowedToExit = True
        PC__Shutdown_Restart("s", 0, ForceShutdown)
    End Sub
    ''' <summary>
    ''' Same pattern as the shutdown item, with action "r".
    ''' </summary>
    Private Sub RestartToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestartToolStripMenuItem1.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        AllowedToExit = True
        PC__Shutdown_Restart("r", 0, ForceShutdown)
    End Sub
    ''' <summary>
    ''' Same pattern, with action "l".
    ''' </summary>
    Private Sub LogOffToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOffToolStripMenuItem1.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        AllowedToExit = True
        PC__Shutdown_Restart("l", 0, ForceShutdown)
    End Sub
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        AuToHideToTrayLastTime = Now
        ' Runs the Windows shutdown command with "/i", which opens its own remote shutdown dialog
        ' outside this form.
        Process.Start("Shutdown", "/i")
    End Sub
    ''' <summary>
    ''' Weekly mode and per-day mode are exclusive: checking this disables the per-day panel and
    ''' enables the single weekly time and combo box. Unchecking does the reverse.
    ''' </summary>
    Private Sub CheckEdit8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit8.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Week", "scheduled", CheckEdit8.Checked)
        PanelControl3.Enabled = Not CheckEdit8.Checked
        TimeEdit8.Enabled = CheckEdit8.Checked
        ComboBoxEdit10.Enabled = CheckEdit8.Checked
        LoadDays()
    End Sub
    ''' <summary>
    ''' Each day checkbox (CheckEdit1 to CheckEdit7, Monday to Sunday) saves "scheduled" under its
    ''' own day section. It then reloads both the day layout and the day data.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "mon", "scheduled", CheckEdit1.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "tue", "scheduled", CheckEdit2.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "wed", "scheduled", CheckEdit3.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "thu", "scheduled", CheckEdit4.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit5.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "fri", "scheduled", CheckEdit5.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit6.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sat", "scheduled", CheckEdit6.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    Private Sub CheckEdit7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit7.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sun", "scheduled", CheckEdit7.Checked)
        LoadDays()
        LoadDaysData()
    End Sub
    ''' <summary>
    ''' Stores the weekly time in 24-hour "HH:mm", for example 7:05 PM as "19:05". Unlike the day
    ''' checkboxes, the time editors call only LoadDays.
    ''' </summary>
    Private Sub TimeEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit8.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Week", "scheduledtime", Format(TimeEdit8.Time, "HH:mm"))
        LoadDays()
    End Sub
    ''' <summary>
    ''' Each day's time editor (TimeEdit1 to TimeEdit7) writes "scheduledtime" under that day's
    ''' section in the same format.
    ''' </summary>
    Private Sub TimeEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "mon", "scheduledtime", Format(TimeEdit1.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit2.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "tue", "scheduledtime", Format(TimeEdit2.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit3.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "wed", "scheduledtime", Format(TimeEdit3.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "thu", "scheduledtime", Format(TimeEdit4.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit5.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "fri", "scheduledtime", Format(TimeEdit5.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit6.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sat", "scheduledtime", Format(TimeEdit6.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub TimeEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit7.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "sun", "scheduledtime", Format(TimeEdit7.Time, "HH:mm"))
        LoadDays()
    End Sub
    Private Sub MemoExEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoExEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        ' Button state is updated before the loading guard, so a memo loaded at startup already
        ' enables its clear button.
        If MemoExEdit1.Text = "" Then SimpleButton9.Enabled = False
        If MemoExEdit1.Text <> "" Then SimpleButton9.Enabled = True
        If FormIsLoading = True Then Exit Sub
        ' The memo is saved on every edit, with no separate save step.
        SaveSetting("Shutdown_Manager", "Options", "Memo", MemoExEdit1.Text)
    End Sub
    Private Sub CheckEdit16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit16.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Each "Disp" option both persists the choice and shows or hides the matching tray-menu
        ' item at once. The same pattern is used for restart and log off.
        SaveSetting("Shutdown_Manager", "Options", "DispShutdown", CheckEdit16.Checked)
        ToolStripMenuItem2.Enabled = CheckEdit16.Checked
    End Sub
    Private Sub CheckEdit14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit14.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DispRestart", CheckEdit14.Checked)
        RestartToolStripMenuItem1.Enabled = CheckEdit14.Checked
    End Sub
    Private Sub CheckEdit13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit13.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DispLogoff", CheckEdit13.Checked)
        LogOffToolStripMenuItem1.Enabled = CheckEdit13.Checked
    End Sub
    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "RetentionDays", SpinEdit4.Value)
        ' The field is updated before LoadLogs, so the reload uses the new retention period.
        RetentionDays = SpinEdit4.Value
        LoadLogs()
    End Sub
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        AuToHideToTrayLastTime = Now
        Dim LogsReply As DialogResult = MessageBox.Show("Do you confirm you want to delete all saved logs ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' DialogResult values: 6 is Yes, 7 is No, 0 is None. Only Yes falls through to the
        ' deletion.
        Select Case LogsReply
            Case 6 'Yes
            Case 7 'No Deleting
                Exit Sub
            Case 0 ' No button
                Exit Sub
        End Select
        ' DeleteSetting raises an error when the "Logs" section does not exist. The error is
        ' ignored, so clearing already-empty logs still ends by reloading the view.
        Try
            DeleteSetting("Shutdown_Manager", "Logs")
        Catch ex As Exception
        End Try
        LoadLogs()
    End Sub
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        AuToHideToTrayLastTime = Now
        If MemoExEdit1.Text = "" Then Exit Sub
        Dim MemoReply As DialogResult = MessageBox.Show("Do you confirm you want to delete the memo content ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case MemoReply
            Case 6 'Yes
            Case 7 'No Deleting
                Exit Sub
            Case 0 ' No button
                Exit Sub
        End Select
        ' Clearing the text raises MemoExEdit1_EditValueChanged. That handler disables this button
        ' and saves the empty memo.
        MemoExEdit1.Text = ""
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub
    ''' <summary>
    ''' Opens the remote-shutdown tab and brings the form up. Visible is set True first, so only the
    ''' PanelControl24 branch of the protection check can show Form3 here.
    ''' Admin_Protection_Selection is 0 for this path and 1 for the scheduler toggle.
    ''' </summary>
    Private Sub RemoteShutdownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoteShutdownToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage5
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
    Private Sub CheckedListBoxControl1_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl1.ItemCheck
        AuToHideToTrayLastTime = Now
        ' The send button follows the count of checked computers: any checked item enables it,
        ' none disables it. ReadyForRemote is then called to recompute the remote state.
        If CheckedListBoxControl1.CheckedItems.Count > 0 Then SimpleButton17.Enabled = True
        If CheckedListBoxControl1.CheckedItems.Count = 0 Then SimpleButton17.Enabled = False
        ReadyForRemote()
    End Sub
    Private Sub CheckedListBoxControl1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl1.LostFocus
        AuToHideToTrayLastTime = Now
        ' Clearing the selection and moving focus to TextEdit7 removes the highlight when the list
        ' is left.
        CheckedListBoxControl1.SelectedIndex = -1
        TextEdit7.Focus()
    End Sub
    ''' <summary>
    ''' Same flow as the tray shutdown item, but only after the user confirms with Yes.
    ''' </summary>
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        Dim ShutdownReply As DialogResult = MessageBox.Show("Do you confirm you want to shutdown now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case ShutdownReply
            Case 6 'Yes
            Case 7 'No Deleting
                Exit Sub
            Case 0 ' No button
                Exit Sub
        End Select
        AllowedToExit = True
        PC__Shutdown_Restart("s", 0, ForceShutdown)
    End Sub
End Class
