Imports System.Linq
Imports PC_Shutdown.My

' Sound, volume, programs, clock sync, updates, news through Form1.
Public Class SoundSyncTests
    ''' <summary>
    ''' The registry application name under which every option, list and log here is read and
    ''' written.
    ''' </summary>
    Const S As String = "Shutdown_Manager"

    ' Form1 shown on the page of list (ListBoxControl1 or 2) at item.
    Private Shared Function Page(ByVal list As Func(Of Form1, ListBox), ByVal item As Integer) As Form1
        Dim f As Form1 = MainForm()
        f.Show() : f.WindowState = FormWindowState.Normal
        ' Selects whichever tab page holds the given list, then the list's row picks the page
        ' inside it.
        f.XtraTabControl1.SelectedTab = list(f).Parent
        list(f).SelectedIndex = item
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Stub() As String
        Return File.ReadAllText(Environment.GetEnvironmentVariable("STUB_LOG"))
    End Function

    Private Shared Function LastLog() As String
        ' Element 0 of today's log split on CRLF; the tests treat it as the latest entry.
        Return Split(GetSetting(S, "Logs", Format(Now, "yyyyMMdd"), ""), vbCrLf)(0)
    End Function

    Private Shared Sub Pump(ByVal ms As Integer, ByVal done As Func(Of Boolean))
        Dim t As Date = Now.AddMilliseconds(ms)
        ' Stops as soon as done() holds or the time is up; it never fails by itself, so callers
        ' assert afterwards.
        Do : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop Until Now > t OrElse done()
    End Sub

    ' Starts stubs/name (beside stubs/bin on PATH) and waits until port listens.
    Private Shared Function Serve(ByVal name As String, ByVal port As Integer, ByVal args As String) As Process
        ' PATH is split on ":" and the first directory whose parent holds the script is used;
        ' First throws if none does.
        Dim bin As String = Environment.GetEnvironmentVariable("PATH").Split(":"c).First(Function(d) File.Exists(Path.Combine(d, "..", name)))
        ' Its output goes to this process, so a server left behind holds no pipe of the runner's.
        Serve = Process.Start(New ProcessStartInfo("python3", Path.Combine(bin, "..", name) & " " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' /proc/net/tcp lists the local port as four hex digits and 0A as the listening state with
        ' no remote end, so port 13 is sought as ":000D 00000000:0000 0A".
        Pump(5000, Function() File.ReadAllText("/proc/net/tcp").Contains(":" & port.ToString("X4") & " 00000000:0000 0A"))
    End Function

    ' A program to launch: a script that leaves a file "<path>.ran".
    Private Shared Function Script(ByVal name As String) As String
        ' Ticks keeps each script's path, and its ".ran" marker, apart from earlier runs.
        Dim p As String = Path.Combine(Path.GetTempPath(), "launch-" & Now.Ticks & name)
        File.WriteAllText(p, "#!/bin/sh" & vbLf & "echo ran > """ & p & ".ran""" & vbLf)
        ' Waits for chmod so the script is executable before anything launches it.
        Process.Start("chmod", "+x " & p).WaitForExit()
        Return p
    End Function

    <Fact>
    Public Sub AlertSoundPlaysTheChosenFileThenResets()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl2, 0)
        ' SimpleButton20's file dialog would block: its choice is saved as it saves it.
        SaveSetting(S, "Options", "UserSound", "/tmp/alert.wav")
        ' Plays the sound named by UserSound; the log line below must name that file.
        f.SimpleButton21.PerformClick()
        Assert.Contains("winmm PlaySound /tmp/alert.wav flags=1", Stub())
        ' Resetting clears UserSound back to empty and the label to the default sound.
        f.SimpleButton22.PerformClick()
        Assert.Equal("Default Sound", f.Label40.Text)
        Assert.Equal("", GetSetting(S, "Options", "UserSound"))
        f.SimpleButton21.PerformClick() ' the built-in sound, through My.Computer.Audio
    End Sub

    <Fact>
    Public Sub VolumeAndMuteGoThroughSoundClass()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl2, 1)
        Dim target As Integer = f.HScrollBar1.Value
        Try
            ' A percent set reads back the same, so the bar doesn't step itself down.
            f.HScrollBar2.Value = 50
            ' Only the last SetVolume line counts, since earlier tests may have written others.
            Assert.EndsWith("winmm waveOutSetVolume 0x7fff7fff", Stub().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Last(Function(l) l.Contains("SetVolume")))
            Assert.Equal({50, 50}, {f.HScrollBar2.Value, f.ProgressBarControl1.Position})
            ' Text length as a baseline, so Substring(n) sees only what the mute writes.
            Dim n As Integer = Stub().Length
            f.CheckEdit28.Checked = True
            Assert.Contains("winmm waveOutSetVolume 0x00000000", Stub().Substring(n))
            f.HScrollBar1.Value = 70 ' the target can't pass the current volume
            Assert.Equal("50", GetSetting(S, "Options", "TargetVolume", ""))
        Finally
            f.CheckEdit28.Checked = False
            f.HScrollBar2.Value = 100
            f.HScrollBar1.Value = target
        End Try
        ' Restoring the volume to 100 must bring the progress bar back to full.
        Assert.Equal(100, f.ProgressBarControl1.Position)
    End Sub

    <Fact>
    Public Sub ProgramIsAddedEditedTestedAndRemoved()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl2, 2)
        Dim a As String = Script("a"), b As String = Script("b")
        f.TextEdit6.Text = a
        ' Adding stores the path under App_To_Launch with "1", the ticked state.
        f.SimpleButton32.PerformClick()
        Assert.Equal("1", GetSetting(S, "App_To_Launch", a, ""))
        f.CheckedListBoxControl2.SelectedIndex = f.CheckedListBoxControl2.Items.Count - 1
        ' Loads the selected entry for editing; SimpleButton35 then saves the new path in place of
        ' the old, removing a's key.
        f.SimpleButton33.PerformClick()
        f.TextEdit6.Text = b
        f.SimpleButton35.PerformClick()
        Assert.Equal("", GetSetting(S, "App_To_Launch", a, ""))
        ' Runs the entry now; the marker file shows the script really started.
        f.SimpleButton34.PerformClick()
        Pump(5000, Function() File.Exists(b & ".ran"))
        Assert.True(File.Exists(b & ".ran"))
        f.SimpleButton29.PerformClick()
        Assert.Equal("", GetSetting(S, "App_To_Launch", b, ""))
        ' Holds only when the list was empty before this test added its entry.
        Assert.Equal(0, f.CheckedListBoxControl2.Items.Count)
    End Sub

    <Fact>
    Public Sub TheActionLaunchesOnlyCheckedProgramsAsLoadedBack()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl2, 2)
        Dim a As String = Script("a"), b As String = Script("b")
        For Each p As String In {a, b}
            f.TextEdit6.Text = p : f.SimpleButton32.PerformClick()
        Next
        f.CheckedListBoxControl2.SelectedIndex = 0 ' the row unticked is not the one selected
        ' Unticks the second row while the first stays selected, so the saved state cannot come
        ' from the selection.
        f.CheckedListBoxControl2.SetItemChecked(1, False)
        ' Reloads the list from the settings, so the untick must have been stored.
        f.Load_Scheduled_Apps()
        Assert.False(f.CheckedListBoxControl2.GetItemChecked(1))
        f.Execute_Scheduled_Apps() ' as Form2 does before the action
        Pump(3000, Function() File.Exists(a & ".ran"))
        Assert.True(File.Exists(a & ".ran"))
        Assert.False(File.Exists(b & ".ran"))
        Assert.EndsWith("Program launched (" & a & ")", LastLog())
        For i As Integer = 1 To 2
            ' Each removal takes row 0, so two passes clear both entries.
            f.CheckedListBoxControl2.SelectedIndex = 0 : f.SimpleButton29.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub SyncNowSetsTheClockFromTheLocalServer()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl1, 4)
        f.TextEdit4.Text = "127.0.0.1"
        ' The local daytime server answers a single request on port 13, then exits.
        Serve("daytime_server.py", 13, "--once")
        f.SimpleButton26.PerformClick()
        ' The clock is set in UTC, so the logged date is today's universal date.
        Assert.Contains("kernel32 SetSystemTime " & Format(Now.ToUniversalTime(), "yyyy-MM-dd"), Stub())
        Assert.EndsWith("Manual Synchronization Successful", LastLog())
        Assert.EndsWith("Successful", f.Label51.Text)
    End Sub

    <Fact>
    Public Sub AutoSyncRunsAtItsTimerAndAnUnreachableServerFails()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl1, 4)
        ' The reset button puts the server address back to time.nist.gov.
        f.SimpleButton25.PerformClick()
        Assert.Equal("time.nist.gov", GetSetting(S, "Options", "ServerAddress", ""))
        f.TextEdit4.Text = ""
        ' An empty address disables Sync now.
        Assert.False(f.SimpleButton26.Enabled)
        f.TextEdit4.Text = "127.0.0.2" ' loopback, where no time server listens
        Try
            f.CheckEdit23.Checked = True
            f.Timer4.Interval = 1 : f.Timer4.Enabled = True ' as Timer2 starts it in a sync hour
            ' Done once Timer4 has stopped itself and Sync now is enabled again.
            Pump(3000, Function() Not f.Timer4.Enabled AndAlso f.SimpleButton26.Enabled)
            Assert.EndsWith("Auto Synchronization Failed", LastLog())
            Assert.Equal(System.Drawing.Color.Firebrick, f.Label51.ForeColor)
            Assert.Equal("False", GetSetting(S, "Options", "NTPLastSyncStatus", ""))
        Finally
            f.CheckEdit23.Checked = False
            f.TextEdit4.Text = "127.0.0.1"
        End Try
    End Sub

    ' Points UpdateURL at a free local port, served with version v unless v is Nothing.
    Private Shared Function UpdateServer(ByVal v As String) As Process
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port; the listener is stopped so the Python server
        ' can bind it.
        l.Start() : Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        SaveSetting(S, "Options", "UpdateURL", "http://127.0.0.1:" & port & "/apps/pc_shutdown/version.log")
        ' With v Nothing no server starts, leaving the URL on a port nobody listens on.
        If v IsNot Nothing Then Return Serve("update_server.py", port, "--port " & port & " --version " & v)
        Return Nothing
    End Function

    ' frmUpdates's labels once it shows the result; closing it ends the check.
    Private Shared Function Shown() As String()
        ' Waits up to 10 s for Label2 to leave its checking text, which marks a result.
        Pump(10000, Function() Application.OpenForms.OfType(Of frmUpdates).Any(Function(u) u.Label2.Text <> "Checking for updates..."))
        ' Single fails if no update window or more than one is open.
        Dim w As frmUpdates = Application.OpenForms.OfType(Of frmUpdates).Single()
        w.Close()
        Return {w.Label1.Text, w.Label2.Text}
    End Function

    Private Shared ReadOnly V() As String = System.Windows.Forms.Application.ProductVersion.Split("."c)

    <Fact>
    Public Sub AutomaticCheckShowsTheNewerVersion()
        Dim f As Form1 = MainForm()
        ' V(0) is a string; + with an Integer converts it to a number, so a first part "3" makes
        ' "4.0".
        Dim srv As Process = UpdateServer(V(0) + 1 & ".0")
        ' Unticking then ticking makes sure the automatic check is switched on and saved, whatever
        ' it was before.
        f.CheckEdit22.Checked = False : f.CheckEdit22.Checked = True
        ' Cleared so the automatic check runs again even if one already ran.
        UpdateIsChecked = False
        AuToHideToTrayLastTime = Now.AddMinutes(-5) ' idle past CheckUpDelay
        ' A 10 ms interval fires the check almost at once.
        f.Timer5.Interval = 10 : f.Timer5.Enabled = True
        Dim w() As String = Shown()
        srv.Kill()
        Assert.Equal("Version found " & V(0) + 1 & ".0", w(0))
        Assert.StartsWith("Version " & V(0) + 1 & ".0 is available.", w(1))
        Assert.Equal(f.Label86.Text, GetSetting(S, "Options", "LastUpdateCheckDate", ""))
    End Sub

    <Fact>
    Public Sub ManualCheckSaysUpToDateOrCouldNotCheck()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl1, 6)
        Dim srv As Process = UpdateServer(V(0) - 1 & ".9.9")
        f.SimpleButton23.PerformClick()
        ' An older online version yields the up-to-date text UpdtLast.
        Assert.Equal(UpdtLast, Shown()(1))
        srv.Kill()
        Assert.EndsWith("Software up-to-date (No new version found)", LastLog())
        UpdateServer(Nothing)
        f.SimpleButton23.PerformClick()
        Assert.Equal(UpdtNA, Shown()(1))
        Assert.EndsWith("Online version unreachable", LastLog())
    End Sub

    <Fact>
    Public Sub VersionComparison()
        Dim newer As String = V(0) & "." & V(1) + 91 & ".0" ' parts compare as numbers
        Assert.Equal("new", ChckUpdt(True, newer))
        ' A newer version is kept in UpdateVersionFound; an older one clears it, as checked below.
        Assert.Equal(newer, UpdateVersionFound)
        Assert.Equal("new", ChckUpdt(True, V(0) & "." & V(1) + 1)) ' fewer parts than this version
        Assert.Equal("uptodate", ChckUpdt(True, V(0) - 1 & ".99.99"))
        Assert.Equal("", UpdateVersionFound)
        ' Empty or non-numeric input gives "na" rather than an error.
        Assert.Equal("na", ChckUpdt(True, ""))
        Assert.Equal("na", ChckUpdt(True, "x.y"))
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheNewsPageASecondLater()
        Dim f As Form1 = Page(Function(g) g.ListBoxControl1, 7)
        f.SimpleButton27.PerformClick()
        Assert.Equal(1000, f.Timer8.Interval)
        Pump(3000, Function() Not f.Timer8.Enabled) ' the tick sets WebBrowser2.Url
        Assert.False(f.Timer8.Enabled)
    End Sub
End Class
