' Handles the options page and tray menu of a shutdown scheduler. Almost every handler follows one
' path: it stamps AuToHideToTrayLastTime, stops early while FormIsLoading is set, and copies the
' control's value into a shared form field. It then saves that value with SaveSetting under
' "Shutdown_Manager" and refreshes DisplayTimeSummary and DisplaySummary. The manual timer is
' started and cancelled by SimpleButton5, which stores the target through WriteNextScheduleToReg;
' CancelTimer and Resume_from_Hibern_standby restore the same idle state. Direct tray actions go
' through DirectActions_logs, which logs the action and calls ManageDrives before the power call.
Imports System.Threading
Imports System.ServiceProcess
Imports System.Management
Imports System.DirectoryServices
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraScheduler
Imports Microsoft.Win32
Partial Public Class Form1
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Does nothing once ShutdownStarted is set, so the program can't be exited from the tray while
   ''' a shutdown is under way. ClosedByButtons is set before Close so code running during the close
   ''' sees this as a menu exit.
   ''' </summary>
   Private Sub ExitShutdownSchedulerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitShutdownSchedulerToolStripMenuItem.Click
      AuToHideToTrayLastTime = Now
      If ShutdownStarted = True Then Exit Sub
      If Me.Visible = True Then Me.Visible = False
      ClosedByButtons = True
      Me.Close()
   End Sub

   ''' <summary>
   ''' Rounds the spin value to an integer and keeps it in GracePeriod, with a singular or plural
   ''' label, e.g. 5 gives "5 seconds" and 1 gives "1 second". A value of 0 or less still updates
   ''' GracePeriod but leaves Label1 unchanged.
   ''' </summary>
   Sub CalcGracePeriod()
      Dim NuW As Integer
      NuW = Convert.ToInt32(SpinEdit1.Value)
      If NuW > 1 Then
         Me.Label1.Text = NuW & " seconds"
      End If
      If NuW = 1 Then
         Me.Label1.Text = NuW & " second"
      End If
      GracePeriod = NuW
   End Sub
   ''' <summary>
   ''' Same pattern as CalcGracePeriod, in minutes: 1 gives "1 minute" and 3 gives "3 minutes".
   ''' Values below 1 keep the old label text but still overwrite RetryDelay.
   ''' </summary>
   Sub CalcRetryDelay()
      Dim NuW As Integer
      NuW = Convert.ToInt32(SpinEdit2.Value)
      If NuW > 1 Then
         Me.Label2.Text = NuW & " minutes"
      End If
      If NuW = 1 Then
         Me.Label2.Text = NuW & " minute"
      End If
      RetryDelay = NuW
   End Sub

   ''' <summary>
   ''' The FormIsLoading guard stops values assigned during form load from being written back or
   ''' redrawing the summaries. The field must be recalculated before SaveSetting, because the saved
   ''' value is GracePeriod, not the spin value.
   ''' </summary>
   Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      CalcGracePeriod()
      SaveSetting("Shutdown_Manager", "Options", "GracePeriod", GracePeriod)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      CalcRetryDelay()
      SaveSetting("Shutdown_Manager", "Options", "RetryDelay", RetryDelay)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   ''' <summary>
   ''' The Boolean is stored as its string form ("True" or "False") because SaveSetting takes
   ''' strings.
   ''' </summary>
   Private Sub CheckEdit9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit9.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      UseGracePeriod = CheckEdit9.Checked
      SaveSetting("Shutdown_Manager", "Options", "UseGracePeriod", UseGracePeriod)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   Private Sub CheckEdit10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit10.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      UseRetryDelay = CheckEdit10.Checked
      SaveSetting("Shutdown_Manager", "Options", "UseRetryDelay", UseRetryDelay)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   Private Sub CheckEdit11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit11.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      ForceShutdown = CheckEdit11.Checked
      SaveSetting("Shutdown_Manager", "Options", "ForceShutdown", ForceShutdown)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   ''' <summary>
   ''' The loading guard sits inside EnableScheduler, so RAM_Usage_Status still runs when this
   ''' checkbox changes during load.
   ''' </summary>
   Private Sub CheckEdit17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit17.CheckedChanged
      AuToHideToTrayLastTime = Now
      EnableScheduler()
      RAM_Usage_Status()
   End Sub
   ''' <summary>
   ''' Syncs SchedulerEnabled with CheckEdit17, saves it, rebuilds the day schedule and logs the
   ''' change. The icon and IcSelection are reset only while no manual timer is running. The off
   ''' icon s0_off is shown only when both the scheduler and the timer are off.
   ''' </summary>
   Sub EnableScheduler()
      If FormIsLoading = True Then Exit Sub
      SchedulerEnabled = CheckEdit17.Checked
      If SchedulerEnabledByTimer = False Then IcSelection = 2
      If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then : NotifyIcon1.Icon = My.Resources.s0_off : PictureEdit1.Image = My.Resources.sc0.ToBitmap : End If
      SaveSetting("Shutdown_Manager", "Options", "SchedulerEnabled", SchedulerEnabled)
      LoadDays(False)
      DisplayTimeSummary()
      DisplaySummary()
      If SchedulerEnabled = True Then : SaveLogs("Shutdown scheduler turned On") : End If
      If SchedulerEnabled = False Then : SaveLogs("Shutdown scheduler turned Off") : End If
      LoadLogs()
   End Sub

   ''' <summary>
   ''' One button toggles the manual timer; SchedulerEnabledByTimer decides whether this click
   ''' cancels or starts it.
   ''' </summary>
   Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      ' Scheduling by timer
      Dim NextAct As String = "S"
      ' Maps the combo text to the short action code later read back from NextAction. If no item
      ' matches, both variables keep their "S" defaults.
      If ComboBoxEdit11.SelectedItem = "Shutdown" Then NextAct = "S"
      If ComboBoxEdit11.SelectedItem = "Restart" Then NextAct = "R"
      If ComboBoxEdit11.SelectedItem = "Hibernate" Then NextAct = "H"
      If ComboBoxEdit11.SelectedItem = "Standby" Then NextAct = "SB"
      Dim NextActionMsg As String = "S"
      If ComboBoxEdit11.SelectedItem = "Shutdown" Then NextActionMsg = "shutdown"
      If ComboBoxEdit11.SelectedItem = "Restart" Then NextActionMsg = "restart"
      If ComboBoxEdit11.SelectedItem = "Hibernate" Then NextActionMsg = "hibernate"
      If ComboBoxEdit11.SelectedItem = "Standby" Then NextActionMsg = "standby"

      ' Cancel branch: a TimerVal of 0 makes WriteNextScheduleToReg store an empty NextSchedule,
      ' and the controls are unlocked before the flag is cleared.
      If SchedulerEnabledByTimer = True Then ' cancel
         WriteNextScheduleToReg(True, 0, Now, False, NextAct)
         LoadDays(False)
         ShutdownStarted = False
         ComboBoxEdit11.Enabled = True
         SpinEdit3.Enabled = True
         Label44.ForeColor = Color.Black
         Label22.ForeColor = Color.Black
         SchedulerEnabledByTimer = False
         PlannedAppLaunched = False
         SimpleButton5.Text = "Start"
      Else ' start        
         If SchedulerEnabledByTimer = False Then
            Dim TargetTime As Date
            ' The target is now plus the spin value converted to seconds. For example, 15 minutes
            ' at 23:50 gives 00:05.
            TargetTime = DateAdd(DateInterval.Second, SpinEdit3.Value * 60, Now)
            ' A target on another weekday is refused; in the example above, 00:05 falls on the
            ' next day, so nothing is scheduled and nothing changes.
            If TargetTime.DayOfWeek <> Now.DayOfWeek Then
               MessageBox.Show("The " & NextActionMsg & " by timer option is not allowed" & vbNewLine & "if the " & NextActionMsg & " time passes midnight." & vbNewLine & vbNewLine & vbNewLine, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
               Exit Sub
            End If
            ' While the timer runs, the day panels and the scheduler checkbox are locked. The tray
            ' toggle is tied to CheckEdit17.Enabled, so it is blocked as well.
            PanelControl3.Enabled = False
            PanelControl4.Enabled = False
            CheckEdit17.Enabled = False
            SchedulerEnabledByTimer = True
            ComboBoxEdit11.Enabled = False
            SpinEdit3.Enabled = False
            Label44.ForeColor = Color.DimGray
            Label22.ForeColor = Color.DimGray
            SimpleButton5.Text = "Cancel"
            ' WriteNextScheduleToReg recomputes the target from its own Now, so the stored time
            ' can differ very slightly from TargetTime. The Decimal spin value is converted to the
            ' Integer parameter.
            WriteNextScheduleToReg(True, SpinEdit3.Value, Now, True, NextAct)
         End If
      End If
      ' Runs after either branch. When neither the timer nor the weekly scheduler is active, the
      ' tray icon falls back to s0 (EnableScheduler uses s0_off in the same case).
      If SchedulerEnabled = False Then IcSelection = 2
      If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then : NotifyIcon1.Icon = My.Resources.s0 : PictureEdit1.Image = My.Resources.sc0.ToBitmap : End If
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   ''' <summary>
   ''' Restores the idle timer state like the cancel branch of SimpleButton5, but also writes
   ''' NextAction as "S" and leaves PlannedAppLaunched as it is.
   ''' </summary>
   Sub CancelTimer()
      WriteNextScheduleToReg(True, 0, Now, False, "S")
      LoadDays(False)
      ShutdownStarted = False
      ComboBoxEdit11.Enabled = True
      SpinEdit3.Enabled = True
      Label44.ForeColor = Color.Black
      Label22.ForeColor = Color.Black
      SchedulerEnabledByTimer = False
      SimpleButton5.Text = "Start"
      If SchedulerEnabled = False Then IcSelection = 2
      If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then : NotifyIcon1.Icon = My.Resources.s0 : PictureEdit1.Image = My.Resources.sc0.ToBitmap : End If
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   ''' <summary>
   ''' Performs the same reset as CancelTimer, clearing the stored timer target and unlocking the
   ''' timer controls.
   ''' </summary>
   Sub Resume_from_Hibern_standby()
      WriteNextScheduleToReg(True, 0, Now, False, "S")
      LoadDays(False)
      ShutdownStarted = False
      ComboBoxEdit11.Enabled = True
      SpinEdit3.Enabled = True
      Label44.ForeColor = Color.Black
      Label22.ForeColor = Color.Black
      SchedulerEnabledByTimer = False
      SimpleButton5.Text = "Start"
      If SchedulerEnabled = False Then IcSelection = 2
      If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then : NotifyIcon1.Icon = My.Resources.s0 : PictureEdit1.Image = My.Resources.sc0.ToBitmap : End If
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   ''' <summary>
   ''' Along with the saved option, writes the Run value of the current user so Windows launches
   ''' S_Start_Control.exe from the startup folder. Turning the option off writes an empty string
   ''' rather than removing the value.
   ''' </summary>
   Private Sub CheckEdit12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit12.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      AutoStart = CheckEdit12.Checked
      SaveSetting("Shutdown_Manager", "Options", "AutoStart", AutoStart)
      If AutoStart = True Then : fnSaveRegKey(enRegRoot.HKEY_CURRENT_USER, "Software\Microsoft\Windows\CurrentVersion\Run\", "Shutdown_Manager", Application.StartupPath & "\S_Start_Control.exe")
      Else : fnSaveRegKey(enRegRoot.HKEY_CURRENT_USER, "Software\Microsoft\Windows\CurrentVersion\Run\", "Shutdown_Manager", "")
      End If
      DisplayTimeSummary()
      DisplaySummary()
      If AutoStart = True Then SaveLogs("Start with system - Option turned On")
      If AutoStart = False Then SaveLogs("Start with system - Option turned Off")
      LoadLogs()
      ' The controls next to the auto-start option are usable only while auto-start is on.
      SpinEdit11.Enabled = AutoStart
      Label153.Enabled = AutoStart
      Label168.Enabled = AutoStart
   End Sub

   Private Sub CheckEdit15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit15.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      StartMinimized = CheckEdit15.Checked
      SaveSetting("Shutdown_Manager", "Options", "StartMinimized", StartMinimized)
      DisplayTimeSummary()
      DisplaySummary()
   End Sub

   Private Sub TimeEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' has been moved
   End Sub

   ''' <summary>
   ''' Has two storage formats. The timer path saves a full Date of now plus TimerVal minutes and
   ''' ignores SchedVal and WriteData; for example, TimerVal 30 at 14:10:00 stores 14:40:00 of
   ''' today. The other path saves only SchedVal as "HH:mm", or an empty string when WriteData is
   ''' False. NextAction is written in both cases.
   ''' </summary>
   Sub WriteNextScheduleToReg(ByVal SentByTimer As Boolean, ByVal TimerVal As Integer, ByVal SchedVal As Date, ByVal WriteData As Boolean, ByVal ScheduledAction As String)
      Dim NextShutdown As Date
      If SentByTimer = True Then
         NextShutdown = DateAdd(DateInterval.Second, TimerVal * 60, Now)
         If TimerVal <> 0 Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", NextShutdown)
         ' Zero means no pending timer, so the stored schedule is emptied rather than set to now.
         If TimerVal = 0 Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", "") ' no date in set case
         SaveSetting("Shutdown_Manager", "Options", "NextAction", ScheduledAction)
      End If

      If SentByTimer = False Then
         If WriteData = True Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", Format(SchedVal, "HH:mm"))
         If WriteData = False Then SaveSetting("Shutdown_Manager", "Options", "NextSchedule", "") ' do not write date
         SaveSetting("Shutdown_Manager", "Options", "NextAction", ScheduledAction)
      End If
   End Sub

   ''' <summary>
   ''' Saves TimerDelay on every change, even while a timer is running, then refreshes Label3.
   ''' </summary>
   Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "Options", "TimerDelay", SpinEdit3.Value)
      If SchedulerEnabledByTimer = True Then
         Label44.ForeColor = Color.DimGray
         Label22.ForeColor = Color.DimGray
         Label3.ForeColor = Color.Black
         Dim NextActionS As String = "Shutdown"
         ' While a timer runs, the label shows the action stored in NextAction rather than the
         ' combo, because the combo is disabled and may differ from the saved action. An unknown
         ' code stays "Shutdown".
         If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "S" Then NextActionS = "Shutdown"
         If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "R" Then NextActionS = "Restart"
         If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "H" Then NextActionS = "Hibernation"
         If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "SB" Then NextActionS = "Standby"
         Label3.Text = NextActionS & " scheduled by manual timer"
      End If
      If SchedulerEnabledByTimer = False Then
         Label44.ForeColor = Color.Black
         Label22.ForeColor = Color.Black
         Label3.ForeColor = Color.DimGray
         ' Idle preview: a value of 5 at 09:58:30 reads "5 minutes from now on" with target
         ' 10:03:30. Values below 1 update only the colours.
         If SpinEdit3.Value = 1 Then Label3.Text = SpinEdit3.Value & " minute from now on" & vbNewLine & "Target time " & Format(DateAdd(DateInterval.Second, SpinEdit3.Value * 60, Now), "HH:mm:ss")
         If SpinEdit3.Value > 1 Then Label3.Text = SpinEdit3.Value & " minutes from now on" & vbNewLine & "Target time " & Format(DateAdd(DateInterval.Second, SpinEdit3.Value * 60, Now), "HH:mm:ss")
      End If
   End Sub

   ''' <summary>
   ''' Ignored while a shutdown is in progress.
   ''' </summary>
   Private Sub EnableShutdownSchedulerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableShutdownSchedulerToolStripMenuItem.Click
      AuToHideToTrayLastTime = Now
      If ShutdownStarted = True Then Exit Sub
      ' extra proof
      If Me.Visible = False And Admin_Protection_Exists = True And SettingsProtected = True Then
         Admin_Protection_Selection = 1
         Form3.ShowDialog()
         If Admin_ProtectionBis_Matches = False Then Exit Sub
      ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True And SettingsProtected = True Then
         Admin_Protection_Selection = 1
         Form3.ShowDialog()
         If Admin_ProtectionBis_Matches = False Then Exit Sub
      End If
      ' Flipping CheckEdit17 raises its CheckedChanged handler, which updates SchedulerEnabled
      ' through EnableScheduler. Only after that does the menu check read the new value. A running
      ' manual timer disables CheckEdit17, so no toggle happens then.
      If CheckEdit17.Enabled = True Then
         CheckEdit17.Checked = Not SchedulerEnabled
         EnableShutdownSchedulerToolStripMenuItem.Checked = SchedulerEnabled
      End If
      RAM_Usage_Status()
   End Sub
   ''' <summary>
   ''' Logs a user-started action, calls ManageDrives with the code and then performs the action.
   ''' Shutdown, restart and log off go through PC__Shutdown_Restart with a delay of 0 and the
   ''' ForceShutdown option. An unrecognised code logs "shutdown" but calls no power action.
   ''' </summary>
   Sub DirectActions_logs(ByVal NextAct As String)
      Dim NextActionMsg As String = "shutdown"
      If NextAct = "S" Then NextActionMsg = "shutdown"
      If NextAct = "R" Then NextActionMsg = "restart"
      If NextAct = "L" Then NextActionMsg = "log off"
      If NextAct = "H" Then NextActionMsg = "going into hibernation"
      If NextAct = "SB" Then NextActionMsg = "going on standby"
      SaveLogs("Computer " & NextActionMsg & " by user action")
      LoadLogs()
      ManageDrives(NextAct)
      If NextAct = "S" Then PC__Shutdown_Restart("s", 0, ForceShutdown)
      If NextAct = "R" Then PC__Shutdown_Restart("r", 0, ForceShutdown)
      If NextAct = "L" Then PC__Shutdown_Restart("l", 0, ForceShutdown)
      ' Hibernate and standby use the DisableRestoring setting (default True) as the wake-event
      ' argument of SetSuspendState and ForceShutdownHS as its force flag.
      If NextAct = "H" Then : Dim DisableRestore As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "DisableRestoring", CStr(True))) : Application.SetSuspendState(PowerState.Hibernate, ForceShutdownHS, DisableRestore) : End If
      If NextAct = "SB" Then : Dim DisableRestore As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "DisableRestoring", CStr(True))) : Application.SetSuspendState(PowerState.Suspend, ForceShutdownHS, DisableRestore) : End If
   End Sub

   Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
      AuToHideToTrayLastTime = Now
      If ShutdownStarted = True Then Exit Sub
      ' AllowedToExit is set before the action so the form's closing code sees it when Windows
      ' ends the session.
      AllowedToExit = True
      DirectActions_logs("S")
   End Sub

   Private Sub RestartToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestartToolStripMenuItem1.Click
      AuToHideToTrayLastTime = Now
      If ShutdownStarted = True Then Exit Sub
      AllowedToExit = True
      DirectActions_logs("R")
   End Sub

   Private Sub LogOffToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogOffToolStripMenuItem1.Click
      AuToHideToTrayLastTime = Now
      If ShutdownStarted = True Then Exit Sub
      AllowedToExit = True
      DirectActions_logs("L")
   End Sub

   Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
      AuToHideToTrayLastTime = Now
      ' shutdown.exe with /i opens the Windows remote shutdown dialog.
      System.Diagnostics.Process.Start("Shutdown", "/i")
   End Sub

   Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
      AuToHideToTrayLastTime = Now
      ' On Error Resume Next swallows any failure to start the command prompt, so the click just
      ' does nothing.
      On Error Resume Next
      Shell("cmd.exe", AppWinStyle.NormalFocus)
   End Sub

   ''' <summary>
   ''' Turning on the whole-week schedule locks the per-day panel and enables only the weekly time
   ''' and action controls; turning it off does the reverse. LoadDays then rebuilds the schedule
   ''' from the saved settings.
   ''' </summary>
   Private Sub CheckEdit8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit8.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "Week", "scheduled", CheckEdit8.Checked)
      PanelControl3.Enabled = Not CheckEdit8.Checked
      TimeEdit8.Enabled = CheckEdit8.Checked
      ComboBoxEdit10.Enabled = CheckEdit8.Checked
      LoadDays(False)
   End Sub

   ''' <summary>
   ''' Each weekday checkbox writes to its own section (mon to sun). The schedule and the day data
   ''' are reloaded so the display follows the saved value.
   ''' </summary>
   Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "mon", "scheduled", CheckEdit1.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit2.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "tue", "scheduled", CheckEdit2.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "wed", "scheduled", CheckEdit3.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit4.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "thu", "scheduled", CheckEdit4.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit5.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "fri", "scheduled", CheckEdit5.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit6.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "sat", "scheduled", CheckEdit6.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   Private Sub CheckEdit7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit7.CheckedChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "sun", "scheduled", CheckEdit7.Checked)
      LoadDays(False)
      LoadDaysData()
   End Sub

   ''' <summary>
   ''' Times are saved as 24-hour "HH:mm" text, so seconds are dropped; for example, 22:15:40 is
   ''' stored as "22:15".
   ''' </summary>
   Private Sub TimeEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit8.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "Week", "scheduledtime", Format(TimeEdit8.Time, "HH:mm"))
      LoadDays(False)
   End Sub

   Private Sub TimeEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit1.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      ' Monday's time goes to the "mon" section in the same format as the weekly time. Only
      ' LoadDays runs here, not LoadDaysData as in the checkbox handlers.
      SaveSetting("Shutdown_Manager", "mon", "scheduledtime", Format(TimeEdit1.Time, "HH:mm"))
      LoadDays(False)
   End Sub

   Private Sub TimeEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit2.EditValueChanged
      AuToHideToTrayLastTime = Now
      If FormIsLoading = True Then Exit Sub
      SaveSetting("Shutdown_Manager", "tue", "scheduledtime", Format(TimeEdit2.Time, "HH:mm"))
      LoadDays(False)
   End Sub

End Class
