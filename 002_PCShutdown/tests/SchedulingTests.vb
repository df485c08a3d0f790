Imports System.Reflection
Imports DevExpress.XtraEditors

' Scheduling and power actions through Form1, ending in the stand-ins' record.
Public Class SchedulingTests
    Const S As String = "Shutdown_Manager"
    Private Shared Seen As String

    ''' <summary>
    ''' Returns the shared Form1, shown; a page of 0 or more also selects XtraTabPage3 and that row
    ''' of ListBoxControl1, and the default -1 leaves the page unchanged.
    ''' </summary>
    Private Shared Function Main(Optional page As Integer = -1) As Form1
        Dim f As Form1 = MainForm()
        f.Show()
        If page >= 0 Then f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3 : f.ListBoxControl1.SelectedIndex = page
        Return f
    End Function

    ' Answers the next modal window (MessageBox, Form2, Form7); its caption goes to Seen.
    Private Shared Sub OnDialog(reply As Action(Of Form))
        ' The timer ticks on the UI thread, so it still fires while PerformClick sits inside the
        ' dialog's modal loop.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   ' The timer stops before the reply, so the reply runs once and
                                   ' only for the first modal form found; while no modal form is
                                   ' open, it keeps polling.
                                   If d.Modal Then t.Stop() : Seen = d.Text : reply(d) : Exit Sub
                               Next
                           End Sub
        ' Cleared before the start, so a caption from an earlier dialog cannot satisfy a later
        ' check.
        Seen = Nothing
        t.Start()
    End Sub

    ' Pumps the window for ms, then gives the stand-ins' lines after line n that start with head.
    Private Shared Function Stub(n As Integer, Optional ms As Integer = 300, Optional head As String = "") As String()
        ' Do...Loop While runs once even when ms is 0, so Stub(0, 0) pumps a single pass; callers
        ' take its Length as the baseline n before acting.
        Dim t As Date = Now.AddMilliseconds(ms)
        Do : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop While Now < t
        Dim p As String = Environment.GetEnvironmentVariable("STUB_LOG")
        ' A missing STUB_LOG file reads as no lines rather than an error.
        If Not File.Exists(p) Then Return {}
        ' Skip(n) drops the lines written before the caller's baseline, and the empty default head
        ' keeps every line.
        Return File.ReadAllLines(p).Skip(n).Where(Function(l) l.StartsWith(head)).ToArray()
    End Function

    Private Shared Function Opt(key As String, Optional sec As String = "Options") As String
        Return GetSetting(S, sec, key, "")
    End Function

    Private Shared Function Log() As String
        ' Today's log lives in the Logs section under the date formatted yyyyMMdd.
        Return Opt(Format(Now, "yyyyMMdd"), "Logs")
    End Function

    <Fact>
    Public Sub SchedulerOnOffFromCheckBoxAndTray()
        Dim f = Main()
        f.CheckEdit17.Checked = True
        Assert.Equal({"True", "Shutdown Scheduler enabled"}, {Opt("SchedulerEnabled"), f.NotifyIcon1.Text.Split(vbCr)(0)})
        Assert.Contains("Shutdown scheduler turned On", Log())
        f.EnableShutdownSchedulerToolStripMenuItem.PerformClick()
        Assert.Equal({"False", "Shutdown Scheduler disabled"}, {Opt("SchedulerEnabled"), f.NotifyIcon1.Text.Split(vbCr)(0)})
        Assert.False(f.CheckEdit17.Checked)
    End Sub

    <Fact>
    Public Sub WeeklyScheduleIsSavedAndOnlyTodayOrTheWeekCounts()
        Dim f = Main()
        Dim days = {"mon", "tue", "wed", "thu", "fri", "sat", "sun"}
        ' Maps DayOfWeek to 1 for Monday through 7 for Sunday: Sunday gives (0 + 6) Mod 7 + 1 = 7,
        ' Monday (1 + 6) Mod 7 + 1 = 1; d Mod 7 + 1 is then tomorrow, 7 wrapping to 1.
        Dim d = (CInt(Now.DayOfWeek) + 6) Mod 7 + 1
        ' Controls.Find with True searches nested containers; the Object result lets Checked, Time
        ' and SelectedItem bind late.
        Dim c As Func(Of String, Integer, Object) = Function(n, k) f.Controls.Find(n & k, True)(0)
        Try
            f.CheckEdit8.Checked = False
            c("CheckEdit", d).Checked = True
            c("CheckEdit", d Mod 7 + 1).Checked = True
            c("TimeEdit", d).Time = #11:59:00 PM#
            ' The day's action box is the control numbered d + 2, two above its check box and time
            ' edit.
            c("ComboBoxEdit", d + 2).SelectedItem = "R"
            f.CheckEdit17.Checked = True
            Assert.Equal({"True", "23:59", "R"}, {"scheduled", "scheduledtime", "scheduledAction"}.Select(Function(k) Opt(k, days(d - 1))))
            Assert.Matches("^(\w{3} ){2}are scheduled$", f.Label23.Text)
            ' Only pumps messages for 600 ms so Label14 is refreshed; the returned lines are not
            ' used.
            Stub(0, 600)
            Assert.Equal("Next restart today at 23:59", f.Label14.Text)
            ' Today's time passed: tomorrow's entry is not taken.
            c("TimeEdit", d).Time = #12:00:00 AM#
            Assert.Equal({"", "S"}, {Opt("NextSchedule"), Opt("NextAction")})
            f.TimeEdit8.Time = #11:59:00 PM#
            f.CheckEdit8.Checked = True
            f.ComboBoxEdit10.SelectedItem = "SB"
            Assert.Equal({"All Week is scheduled", "23:59", "SB"}, {f.Label23.Text, Opt("NextSchedule"), Opt("NextAction")})
        Finally
            f.CheckEdit17.Checked = False
            ' Written straight to the settings so every day ends off whatever was ticked, then
            ' LoadDaysData brings the controls back in line with them.
            For Each k In days : SaveSetting(S, k, "scheduled", "False") : Next
            SaveSetting(S, "Week", "scheduledAction", "S")
            f.TimeEdit8.Time = #11:00:00 PM#
            f.LoadDaysData()
        End Try
    End Sub

    <Fact>
    Public Sub ScheduledTimeOpensForm2ThatCountsRetriesAndActs()
        Dim f = Main()
        Dim n = Stub(0, 0).Length
        Dim shown = ""
        Try
            ' A retry delay of 2 means the cancelled action comes back about 120 seconds later,
            ' hence the range checked below.
            f.SpinEdit2.Value = 2
            f.CheckEdit17.Checked = True
            OnDialog(Sub(d)
                         shown = CType(d, Form2).Label1.Text
                         CType(d, Form2).SimpleButton1.PerformClick()
                     End Sub)
            f.WriteNextScheduleToReg(False, 0, Now, True, "S")
            ' Form2 was cancelled, so no shutdown command may appear within the 1.5 s pumped.
            Assert.Empty(Stub(n, 1500, "shutdown"))
            Assert.Equal("Shutdown in 15 seconds", shown)
            Dim retry = CDate(Opt("NextSchedule"))
            Assert.InRange((retry - Now).TotalSeconds, 110, 121)
            Assert.Contains("Shutdown procedure cancelled by user - retry at " & Format(retry, "HH:mm:ss"), Log())
            ' Without a grace period the action runs at the first second.
            f.CheckEdit9.Checked = False
            f.CheckEdit21.Checked = True
            f.WriteNextScheduleToReg(False, 0, Now, True, "R")
            ' CheckEdit11 is still on here, so the restart carries -f; the power test below clears
            ' it and expects no -f.
            Assert.Equal({"shutdown -r -t 0 -f"}, Stub(n, 2500, "shutdown"))
            Assert.Contains("Restart procedure by scheduler started", Log())
        Finally
            ' Shared flags left set by the action that ran; clearing them keeps later tests from
            ' seeing an action in progress.
            ShutdownStarted = False : AllowedToExit = False
            f.CheckEdit17.Checked = False
            f.CheckEdit9.Checked = True
            f.CheckEdit21.Checked = False
            f.SpinEdit2.Value = 1
        End Try
    End Sub

    <Fact>
    Public Sub ActionInMinutesStartsCancelsAndIsRefusedPastMidnight()
        Dim f = Main()
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage1
        Try
            f.ComboBoxEdit11.SelectedItem = "Restart"
            f.SpinEdit3.Value = 5
            f.SimpleButton5.PerformClick()
            Dim at = CDate(Opt("NextSchedule"))
            Assert.InRange((at - Now).TotalSeconds, 290, 301)
            Assert.Equal({"Cancel", "R", "Next restart today at " & Format(at, "HH:mm:ss")}, {f.SimpleButton5.Text, Opt("NextAction"), f.Label14.Text})
            f.SimpleButton5.PerformClick()
            Assert.Equal("Start", f.SimpleButton5.Text)
            ' Minutes to midnight plus one, so the end falls past midnight: at 22:30:20 that is
            ' Int(89.67) + 1 = 90, ending at 00:00:20; capped at the 1440 maximum.
            f.SpinEdit3.Value = Math.Min(1440, CInt(Int((Today.AddDays(1) - Now).TotalMinutes)) + 1)
            ' The refusal is a modal box captioned "Shutdown Scheduler", closed with OK.
            OnDialog(Sub(d) d.DialogResult = DialogResult.OK)
            f.SimpleButton5.PerformClick()
            Assert.Equal({"Shutdown Scheduler", "Start"}, {Seen, f.SimpleButton5.Text})
            Assert.False(SchedulerEnabledByTimer)
        Finally
            If SchedulerEnabledByTimer Then f.CancelTimer()
            f.SpinEdit3.Value = 1
            f.ComboBoxEdit11.SelectedItem = "Shutdown"
        End Try
    End Sub

    <Fact>
    Public Sub ShutdownRestartLogOffHibernateStandbyNow()
        Dim f = Main(2)
        Dim n = Stub(0, 0).Length
        Try
            ' Confirms SimpleButton13's forced shutdown; OnDialog is armed again below because
            ' each call answers one dialog only.
            OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
            f.SimpleButton13.PerformClick()
            f.CheckEdit11.Checked = False
            f.RestartToolStripMenuItem1.PerformClick()
            ' Ctrl+Alt+L: WM_HOTKEY with its id.
            GetType(Form1).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Message.Create(f.Handle, &H312, New IntPtr(1028), IntPtr.Zero)})
            OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
            f.SimpleButton56.PerformClick()
            f.StandbyToolStripMenuItem.PerformClick()
            ' SetSuspendState answers False under Mono. The stand-ins run side by side: sorted.
            Assert.Equal({"shutdown -l", "shutdown -r -t 0", "shutdown -s -t 0 -f"}, Stub(n, 1000, "shutdown").OrderBy(Function(l) l))
            ' Today's log keeps the newest entry first, so the pattern lists the last three
            ' actions in reverse of the order they ran.
            Assert.Matches("standby by user action\s+.+hibernation by user action\s+.+log off by", Log())
            Assert.False(f.IsDisposed)
        Finally
            f.CheckEdit11.Checked = True
            AllowedToExit = False
        End Try
    End Sub

    <Fact>
    Public Sub MonitorOffAtOnceAfterForm7OrCancelled()
        Dim f = Main(2)
        ' The exact SendMessageA line the monitor action must write for this form's handle.
        Dim off = "user32 SendMessageA hwnd=" & f.Handle.ToString & " msg=274 wparam=61808 lparam=2"
        Dim n = Stub(0, 0).Length
        Try
            f.CheckEdit65.Checked = False
            f.SimpleButton62.PerformClick()
            Assert.Equal({off}, Stub(n, 300, "user32 Send"))
            f.CheckEdit65.Checked = True
            f.SpinEdit9.Value = 1
            n = Stub(0, 0).Length
            OnDialog(Sub(d) CType(d, Form7).SimpleButton2.PerformClick())
            f.SimpleButton62.PerformClick()
            Assert.Empty(Stub(n, 1000, "user32 Send"))
            ' No reply is armed this time; the line must still appear within the 1000 ms pumped.
            f.SimpleButton62.PerformClick()
            Assert.Contains(off, Stub(n, 1000))
        Finally
            f.SpinEdit9.Value = 5
        End Try
    End Sub

    <Fact>
    Public Sub ActionOptionsAreSavedAndComeBackAtStart()
        Dim f = Main()
        ' Keys pair with the check boxes below by position: CheckEdit9 is UseGracePeriod,
        ' CheckEdit21 PlaySoundAlert, CheckEdit64 Segsp_cancel.
        Dim keys = {"UseGracePeriod", "UseRetryDelay", "ForceShutdown", "PlaySoundAlert", "Allow_Sys_Shutdown", "DisableRestoring", "ForceShutdownHS", "Segsp_cancel"}
        Dim boxes As Func(Of Form1, CheckEdit()) = Function(x) {x.CheckEdit9, x.CheckEdit10, x.CheckEdit11, x.CheckEdit21, x.CheckEdit25, x.CheckEdit58, x.CheckEdit63, x.CheckEdit64}
        Dim was = boxes(f).Select(Function(b) b.Checked).ToArray()
        Try
            f.SpinEdit1.Value = 30
            f.SpinEdit2.Value = 3
            Assert.Equal("Grace period is On (30 seconds)", f.Label15.Text)
            OnDialog(Sub(d) d.DialogResult = DialogResult.OK)
            For Each b In boxes(f) : b.Checked = Not b.Checked : Next
            ' Each option is saved as the text of its negated state, "True" or "False", then
            ' GracePeriod and RetryDelay as "30" and "3".
            Assert.Equal(was.Select(Function(b) CStr(Not b)).Concat({"30", "3"}), keys.Concat({"GracePeriod", "RetryDelay"}).Select(Function(k) Opt(k)))
            ' A fresh Form1 reads the same settings when it loads, which shows they come back at
            ' start.
            Using g As New Form1
                g.Show()
                Application.DoEvents()
                Assert.Equal(was.Select(Function(b) Not b), boxes(g).Select(Function(b) b.Checked))
                Assert.Equal({30D, 3D}, {g.SpinEdit1.Value, g.SpinEdit2.Value})
            End Using
        Finally
            For k = 0 To 7 : boxes(f)(k).Checked = was(k) : Next
            f.SpinEdit1.Value = 15
            f.SpinEdit2.Value = 1
        End Try
    End Sub
End Class
