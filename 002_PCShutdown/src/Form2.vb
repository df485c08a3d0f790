Public Class Form2
    ''' <summary>
    ''' Timing counts the seconds left: the grace period when it is used, else 0 (the action runs
    ''' on the first tick).
    ''' </summary>
    Private Timing As Integer = 0
    Private NextAct As String = "S"
    Private ActionToDo As String = "Shutdown"
    Private AllowedToClose As Boolean = False
    Private InitialVolume As Integer = -1
    Private ReduceFrom As Integer = 0
    Private Snd As New SoundClass

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any NextAction code other than R, H or SB stays a shutdown, as in Timer2_Tick.
        NextAct = GetSetting("Shutdown_Manager", "Options", "NextAction", "S")
        If NextAct = "R" Then ActionToDo = "Restart"
        If NextAct = "H" Then ActionToDo = "Hibernation"
        If NextAct = "SB" Then ActionToDo = "Standby"
        Form1.CalcGracePeriod()
        Form1.CalcRetryDelay()
        If UseGracePeriod = True Then Timing = GracePeriod
        ShowTiming()
        Me.Timer1.Enabled = True
    End Sub

    Private Sub ShowTiming()
        If Timing > 1 Then Me.Label1.Text = ActionToDo & " in " & Timing & " seconds"
        If Timing = 1 Then Me.Label1.Text = ActionToDo & " in " & Timing & " second"
        If Timing < 1 Then Me.Label1.Text = ActionToDo & " in progress"
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timing = Timing - 1
        ShowTiming()
        ' Programs and the volume start LaunchProgramStart and AutoReduceStart seconds before the
        ' action, or at once when fewer seconds are left. PlannedAppLaunched keeps a retry from
        ' launching them twice.
        If LaunchProgram = True And PlannedAppLaunched = False And Timing <= LaunchProgramStart Then
            PlannedAppLaunched = True
            Form1.Execute_Scheduled_Apps()
        End If
        If AutoReduceVolume = True And Timing <= AutoReduceStart Then ReduceVolume()
        If Timing <= 0 Then
            Me.Timer1.Enabled = False
            RunAction()
        End If
    End Sub

    ''' <summary>
    ''' Lowers the volume in even steps from its level at the first call down to TargetVolume at
    ''' the action. A volume already at or below the target is left alone.
    ''' </summary>
    Private Sub ReduceVolume()
        Try
            If InitialVolume = -1 Then
                InitialVolume = Snd.GetVolume
                ReduceFrom = Timing
            End If
            If InitialVolume <= TargetVolume Then Exit Sub
            Snd.SetVolume(TargetVolume + ((InitialVolume - TargetVolume) * Math.Max(Timing, 0)) \ Math.Max(ReduceFrom, 1))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RestoreVolume()
        Try
            If RestoreInitialVolume = True And InitialVolume <> -1 Then Snd.SetVolume(InitialVolume)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RunAction()
        AllowedToClose = True
        PlannedAppLaunched = False
        RestoreVolume()
        Form1.ManageDrives(NextAct)
        Select Case NextAct
            Case "R"
                AllowedToExit = True
                PC__Shutdown_Restart("r", 0, ForceShutdown)
            Case "H", "SB"
                ' Hibernate and standby use ForceShutdownHS and the DisableRestoring setting, as
                ' DirectActions_logs does; once the machine is back the schedule is reset.
                Dim DisableRestore As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "DisableRestoring", CStr(True)))
                If NextAct = "H" Then Application.SetSuspendState(PowerState.Hibernate, ForceShutdownHS, DisableRestore)
                If NextAct = "SB" Then Application.SetSuspendState(PowerState.Suspend, ForceShutdownHS, DisableRestore)
                Form1.Resume_from_Hibern_standby()
            Case Else
                AllowedToExit = True
                PC__Shutdown_Restart("s", 0, ForceShutdown)
        End Select
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        AuToHideToTrayLastTime = Now
        ' With "Protect shutdown cancel by password" the countdown waits for Form3; a wrong
        ' password lets it go on.
        If Admin_Protection_Exists = True And SettingsProtected = True And CBool(GetSetting("Shutdown_Manager", "Options", "Segsp_cancel", CStr(True))) = True Then
            Me.Timer1.Enabled = False
            Admin_ProtectionBis_Matches = False
            Admin_Protection_Selection = 1
            Form3.ShowDialog()
            If Admin_ProtectionBis_Matches = False Then
                Me.Timer1.Enabled = True
                Exit Sub
            End If
        End If
        Me.Timer1.Enabled = False
        RestoreVolume()
        ' The retry keeps the action and comes back RetryDelay minutes later, unless that passes
        ' midnight (refused there as for the manual timer).
        Dim RetryTime As Date = DateAdd(DateInterval.Minute, RetryDelay, Now)
        If UseRetryDelay = True And RetryTime.DayOfWeek = Now.DayOfWeek Then
            Form1.WriteNextScheduleToReg(True, RetryDelay, Now, True, NextAct)
            ShutdownStarted = False
            SaveLogs(ActionToDo & " procedure cancelled by user - retry at " & Format(RetryTime, "HH:mm:ss"))
        Else
            PlannedAppLaunched = False
            Form1.CancelTimer()
            SaveLogs(ActionToDo & " procedure cancelled by user")
        End If
        Form1.LoadLogs()
        AllowedToClose = True
        Me.Close()
    End Sub

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only Cancel and the end of the countdown close it; a close by the system is let through.
        If AllowedToClose = False And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        End If
        Me.Timer1.Enabled = False
        Me.Dispose()
        FlushMemory()
    End Sub
End Class
