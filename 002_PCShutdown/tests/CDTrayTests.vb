Imports System.Linq
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports PC_Shutdown.My

' CD trays and hotkey groups; the kernel32 stand-in records each tray command.
Public Class CDTrayTests
    Implements IDisposable
    ''' <summary>
    ''' f is the shared main form, so every test puts back what it changes, and Dispose resets the
    ''' drives.
    ''' </summary>
    Private ReadOnly f As Form1 = MainForm()

    Public Sub New()
        f.Show()
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage9
        f.ListBoxControl5.SelectedIndex = 1
    End Sub

    ' Lists drives T:, U:... as GetDrives does from WMI (which throws under Mono).
    Private Sub PutDrives(ByVal n As Integer, Optional ByVal chosen As Boolean = False)
        f.CheckedListBoxControl3.Items.Clear()
        Dim t As Type = GetType(Form1).GetNestedType("CDROM", BindingFlags.NonPublic)
        Dim list As New ArrayList
        ' tot_drives and the arrays must be sized before checkCD_Tray_Items and LaunchTraySettings
        ' run. The arrays use indexes 1 to n, because drive_id gets i + 1.
        tot_drives = n
        ReDim drive_ejected(n) : ReDim drive_closing(n) : ReDim drive_locked(n) : ReDim drive_timer(n) : ReDim drive_id(n)
        For i As Integer = 0 To n - 1
            ' i = 0 gives "T:" and i = 1 gives "U:". cd is typed as ValueType so that the boxed
            ' struct is shared: each SetValue changes the box added to the list. On an unboxed
            ' struct variable, SetValue would change only a copy.
            Dim cd As ValueType = Activator.CreateInstance(t), letter As String = ChrW(84 + i) & ":"
            t.GetField("Caption").SetValue(cd, "DVD")
            t.GetField("Path").SetValue(cd, letter)
            t.GetField("DevicePath").SetValue(cd, "//./" & letter)
            list.Add(cd)
            drive_id(i + 1) = "//./" & letter
            f.CheckedListBoxControl3.Items.Add(letter & " DVD", chosen)
        Next
        ' The private _drives field is set directly, in place of the detection that does not work
        ' under Mono.
        GetType(Form1).GetField("_drives", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, list)
        f.uxDrive.DataSource = list
        f.uxDrive.DisplayMember = "FancyName"
        f.checkCD_Tray_Items()
        f.LaunchTraySettings()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If MyProject.Forms.Form9.Visible Then MyProject.Forms.Form9.Close()
        PutDrives(0)
    End Sub

    Private Shared Function LogLines() As String()
        Dim path As String = Environment.GetEnvironmentVariable("STUB_LOG")
        ' If the log file named by STUB_LOG does not exist yet, the result is empty, so a starting
        ' index of 0 is used.
        Return If(File.Exists(path), File.ReadAllLines(path), New String() {})
    End Function

    ' The tray commands recorded since line from, named as affCDtrayMess names them.
    Private Shared Function Actions(ByVal from As Integer) As String
        ' The 14-character cdb field of a recorded line maps to the letter the test compares. An
        ' unlisted field throws KeyNotFoundException and fails the test.
        Dim names As New Dictionary(Of String, String) From {{"1b.00.00.00.02", "e"}, {"1b.00.00.00.03", "l"}, {"1e.00.00.00.01", "lo"}, {"1e.00.00.00.00", "u"}}
        ' Only lines after index from are counted, so commands left by earlier tests are ignored.
        Return String.Join(" ", From l In LogLines().Skip(from) Where l.Contains("cdb=") Select names(l.Substring(l.IndexOf("cdb=") + 4, 14)))
    End Function

    Private Shared Sub Pump()
        ' The 15 rounds of 100 ms, about 1.5 seconds, let timers tick and queued messages run
        ' before the test checks the results.
        For i As Integer = 1 To 15 : Threading.Thread.Sleep(100) : Application.DoEvents() : Next
    End Sub

    ' Hands a window message to the control's own WndProc, as the message loop does.
    Private Sub Send(ByVal c As Control, ByVal msg As Integer, ByVal w As Integer)
        ' Calling OnMessage runs the handler at once, without going through the message queue. The
        ' lParam is a fixed value.
        c.WindowTarget.OnMessage(Message.Create(c.Handle, msg, New IntPtr(w), New IntPtr(&H50005)))
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub OneDriveEjectCloseLockUnlockExplore()
        PutDrives(1)
        f.uxDrive.SelectedIndex = 0
        Dim shown As New List(Of String)
        AddHandler f.Label142.TextChanged, Sub() shown.Add(f.Label142.Text)
        Dim from As Integer = LogLines().Length
        ' Traced from the expected string: 76 gives e and 77 gives l. 78 gives l then lo while
        ' CheckEdit80 is set, and only lo when it is unset. 79 gives u, and the double-click gives
        ' e.
        f.SimpleButton76.PerformClick()
        f.SimpleButton77.PerformClick()
        f.SimpleButton78.PerformClick()
        f.CheckEdit80.Checked = False
        f.SimpleButton78.PerformClick()
        f.CheckEdit80.Checked = True
        f.SimpleButton79.PerformClick()
        Assert.False(drive_locked(1))
        ' The double-click opens a closed tray.
        Send(f.uxDrive, &H203, 1)
        Send(f.uxDrive, &H202, 0)
        Assert.True(drive_ejected(1))
        Assert.Equal("e l l lo lo u e", Actions(from))
        ' The first line recorded since from is the CreateFile for T:, so the selected drive is
        ' the one opened.
        Assert.Contains("kernel32 CreateFile path=//./T:", LogLines()(from))
        ' Label142 first shows the wait text, then the eject text with the drive letter, then is
        ' cleared.
        Assert.Equal({"Please wait..." & vbNewLine, "Ejecting CD tray..." & vbNewLine & "[T:]", ""}, shown.Take(3))
        f.SimpleButton85.PerformClick()
        Pump()
        Assert.Contains("explorer.exe T:", LogLines())
    End Sub

    <Fact>
    Public Sub AllTraysButtonsSkipLockedDrivesOnEject()
        PutDrives(2)
        Dim from As Integer = LogLines().Length
        For Each b In {f.SimpleButton81, f.SimpleButton80, f.SimpleButton82, f.SimpleButton81, f.SimpleButton83}
            b.PerformClick()
        Next
        ' In order, the ten commands come from: 81 giving e e, 80 giving l l, and 82 giving l lo
        ' for each drive. The second 81 adds nothing because both drives are locked, and 83 gives
        ' u u.
        Assert.Equal("e e l l l lo l lo u u", Actions(from))
    End Sub

    <Fact>
    Public Sub AutoCloseAfterTheDelayAndAtStart()
        PutDrives(1)
        f.CheckEdit82.Checked = True
        f.SpinEdit12.Value = 30
        f.uxDrive.SelectedIndex = 0
        f.SimpleButton76.PerformClick()
        ' The tray now counts as ejected 5 seconds ago. That is under the 30-second delay, so it
        ' stays open until the delay drops to 3.
        drive_timer(1) = Now.AddSeconds(-5)
        Pump()
        Assert.True(drive_ejected(1))
        f.SpinEdit12.Value = 3
        Pump()
        Assert.False(drive_ejected(1))
        f.CheckEdit82.Checked = False
        ' At start Form1_Load enables TimerCD when CheckEdit91 is set.
        f.CheckEdit91.Checked = True
        f.CheckEdit92.Checked = True
        Dim from As Integer = LogLines().Length
        f.TimerCD.Enabled = True
        Pump()
        ' With both start options set, one TimerCD run records l and then lo for the single drive.
        Assert.Equal("l lo", Actions(from))
        f.CheckEdit91.Checked = False
        f.CheckEdit92.Checked = False
    End Sub

    ' Closes the program as its Exit does, or as a system shutdown does.
    Private Sub CloseFor(ByVal reason As CloseReason)
        Dim byButtons As FieldInfo = GetType(Form1).GetField("ClosedByButtons", BindingFlags.NonPublic Or BindingFlags.Instance)
        byButtons.SetValue(f, True)
        Admin_Protection_Matches_ForExit = True
        ' OnFormClosing raises FormClosing with the given reason without closing the form. The two
        ' flags are reset afterwards, so later tests see them False.
        GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New FormClosingEventArgs(reason, False)})
        byButtons.SetValue(f, False)
        Admin_Protection_Matches_ForExit = False
    End Sub

    <Fact>
    Public Sub TraysCloseByTheBoxOfTheActionUnderWay()
        PutDrives(2)
        Try
            For Each restartBox As Boolean In {True, False}
                f.CheckEdit85.Checked = restartBox
                f.CheckEdit84.Checked = Not restartBox
                Dim from As Integer = LogLines().Length
                f.RestartToolStripMenuItem1.PerformClick()
                Pump()
                ' A shutdown line is cut to its first 11 characters, "shutdown -r". Every tray
                ' command becomes "l".
                Dim recorded = From l In LogLines().Skip(from) Where l.Contains("cdb=") Or l.StartsWith("shutdown") Select If(l.StartsWith("shutdown"), l.Substring(0, 11), "l")
                ' Only with CheckEdit85 set are both trays closed, before the restart command.
                Assert.Equal(If(restartBox, {"l", "l", "shutdown -r"}, {"shutdown -r"}), recorded)
                AllowedToExit = False
            Next
            Dim exitFrom As Integer = LogLines().Length
            CloseFor(CloseReason.UserClosing)
            Assert.Equal("", Actions(exitFrom))
            CloseFor(CloseReason.WindowsShutDown)
            ' An Exit by the user closes no tray, but a Windows shutdown records l for each of the
            ' two drives.
            Assert.Equal("l l", Actions(exitFrom))
        Finally
            AllowedToExit = False
            f.CheckEdit85.Checked = True
            f.Timer1.Enabled = True
            f.Timer2.Enabled = True
        End Try
    End Sub

    <Fact>
    Public Sub TrayWindowShowsTheChosenTraysState()
        PutDrives(2, True)
        f.CheckedListBoxControl3.SetItemChecked(1, False)
        f.ListBoxControl5.SelectedIndex = 2
        f.SimpleButton84.PerformClick()
        Dim w As Form9 = MyProject.Forms.Form9
        ' Item 1 was unchecked, so Form9 lists only T:. The letter is followed by two spaces.
        Assert.Equal("T:  closed, unlocked", w.ListBoxControl1.Items(0).ToString())
        w.SimpleButton1.PerformClick()
        w.SimpleButton3.PerformClick()
        Assert.Equal("T:  closed, locked", w.ListBoxControl1.Items(0).ToString())
        w.ListBoxControl1.SelectedIndex = 0
        Assert.Contains("CD tray is locked", w.Label2.Text)
        f.CheckEdit86.Checked = False
        w.SimpleButton4.PerformClick()
        Assert.Equal("", w.Label2.Text)
        f.CheckEdit86.Checked = True
        f.HScrollBar4.Value = 40
        ' HScrollBar4 sets Form9's opacity as a percentage: 40 gives 0.4, compared to two
        ' decimals.
        Assert.Equal(0.4, w.Opacity, 2)
        f.HScrollBar4.Value = 100
        ' The tray item "CD Tray Icon" turns the icon and CheckEdit83 together.
        Dim icon As Boolean = f.NotifyIcon3.Visible
        f.ToolStripMenuItem22.PerformClick()
        Assert.Equal({Not icon, Not icon}, {f.NotifyIcon3.Visible, f.CheckEdit83.Checked})
        f.CheckEdit83.Checked = icon
        Assert.Equal(icon, f.NotifyIcon3.Visible)
        f.ComboBoxEdit22.SelectedIndex = 1
        Assert.Equal(5, TrayControlDockScale)
        f.ComboBoxEdit22.SelectedIndex = 3
    End Sub

    <Fact>
    Public Sub HotkeyIdsRunTheirTrayActions()
        PutDrives(2, True)
        f.CheckedListBoxControl3.SetItemChecked(0, False)
        Dim from As Integer = LogLines().Length
        For Each id As Integer In {1026, 1025, 1031, 1032, 1033, 1033, 1034, 1035}
            Send(f, &H312, id)
        Next
        ' The first four ids record the same ten commands as the all-tray buttons on both drives.
        ' The last four give only "e l", and they act on U:, the one drive still checked.
        Assert.Equal("e e l l l lo l lo u u e l", Actions(from))
        Assert.Contains("path=//./U:", LogLines().Last(Function(l) l.Contains("CreateFile")))
        ' Id 1021 opens the tray window.
        Send(f, &H312, 1021)
        Assert.True(MyProject.Forms.Form9.Visible)
    End Sub

    <Fact>
    Public Sub HotkeyGroupsRegisterAndUnregisterTheirKeys()
        Dim groups As New Dictionary(Of CheckEdit, Integer()) From {
            {f.CheckEdit94, {1020, 1022}}, {f.CheckEdit95, {1021, 1025, 1026, 1031, 1032}},
            {f.CheckEdit93, {1023, 1024, 1027, 1028, 1029, 1030}}, {f.CheckEdit97, {1033, 1034, 1035, 1036}}}
        For Each g In groups
            ' Each box is switched to the opposite state and then back, so it ends as it began.
            ' Each switch must register or unregister exactly its group's ids, in order.
            For Each state As Boolean In {Not g.Key.Checked, g.Key.Checked}
                Dim from As Integer = LogLines().Length
                g.Key.Checked = state
                Dim head As String = If(state, "user32 RegisterHotKey", "user32 UnregisterHotKey")
                ' The id is read from the third "="-separated field of the log line, up to the
                ' next space.
                Assert.Equal(g.Value, LogLines().Skip(from).Where(Function(l) l.StartsWith(head)).Select(Function(l) CInt(l.Split("="c)(2).Split(" "c)(0))))
            Next
        Next
    End Sub

    <Fact>
    Public Sub CDOptionsAndHotkeyGroupsComeBackAtStart()
        Dim boxes As CheckEdit() = {f.CheckEdit80, f.CheckEdit81, f.CheckEdit82, f.CheckEdit83, f.CheckEdit84, f.CheckEdit85,
            f.CheckEdit86, f.CheckEdit87, f.CheckEdit88, f.CheckEdit89, f.CheckEdit90, f.CheckEdit91, f.CheckEdit92,
            f.CheckEdit93, f.CheckEdit94, f.CheckEdit95, f.CheckEdit97}
        ' was holds the flipped states, which is what the reload is expected to bring back.
        Dim was As Boolean() = boxes.Select(Function(b) Not b.Checked).ToArray(), delay As Decimal = f.SpinEdit12.Value
        For Each b In boxes : b.Checked = Not b.Checked : Next
        f.SpinEdit12.Value = 17
        ' What the handlers saved is there again at the next start, the controls turned back.
        Dim saved As String(,) = GetAllSettings("Shutdown_Manager", "Options")
        For Each b In boxes : b.Checked = Not b.Checked : Next
        f.SpinEdit12.Value = delay
        ' Flipping the controls back saved the original states again, so the snapshot is written
        ' back over them.
        For i As Integer = 0 To saved.GetUpperBound(0)
            SaveSetting("Shutdown_Manager", "Options", saved(i, 0), saved(i, 1))
        Next
        ' The same initializers as at start read the options and the hotkey groups back from the
        ' registry.
        f.iniCDTrayOptions()
        f.ini_register_keys(True) : f.ini_register_system_keys(True) : f.ini_register_cdtray_keys(True) : f.ini_register_cdtray_selected_keys(True)
        Dim back As Boolean() = boxes.Select(Function(b) b.Checked).ToArray(), delayBack As Decimal = f.SpinEdit12.Value
        ' The controls are flipped once more, which saves the original states, so the shared form
        ' and registry end as they started.
        For Each b In boxes : b.Checked = Not b.Checked : Next
        f.SpinEdit12.Value = delay
        Assert.Equal(was, back)
        Assert.Equal(17D, delayBack)
    End Sub
End Class
