Imports System.Drawing
Imports System.Linq
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

' Logs, memo, window, tray, pages and the small windows, through Form1 as the program
' opens it. Keys and mouse clicks are raised through the controls' own On... methods.
Public Class WindowTests
    ''' <summary>
    ''' Application name for SaveSetting and GetSetting, so every setting below lives under this key
    ''' of the VB and VBA Program Settings area of the current user's registry; it is also the value
    ''' name the Run key is checked for.
    ''' </summary>
    Const S As String = "Shutdown_Manager"

    Private Shared Sub Raise(ByVal c As Object, ByVal name As String, ByVal e As EventArgs)
        ' GetMethod matches the exact type of e, so a KeyEventArgs finds OnKeyDown(KeyEventArgs)
        ' and a MouseEventArgs finds the mouse overloads; NonPublic reaches the protected On...
        ' methods, and an unmatched name leaves Nothing, so Invoke throws.
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub
    Private Shared Sub Key(ByVal c As Object, ByVal k As Keys)
        Raise(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub
    Private Shared Sub Mouse(ByVal c As Object, ByVal name As String, ByVal b As MouseButtons, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0)
        ' One click at (x, y) with no wheel delta; the button is what the handlers under test tell
        ' apart.
        Raise(c, name, New MouseEventArgs(b, 1, x, y, 0))
    End Sub

    ''' <summary>Form1 once started, back from the tray (it starts minimized), on a panel of the Options page.</summary>
    Private Shared Function Shown(Optional ByVal panel As Integer = -1) As Form1
        Dim f As Form1 = MainForm()
        Dim t As Date = Now.AddSeconds(3)
        ' Pumps messages for up to three seconds while AppIsLoading_for_mem is True, so loading
        ' finishes before the test touches the window.
        Do While AppIsLoading_for_mem And Now < t : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop
        ' A left press on the tray icon restores the window, as HideToTrayAndBackByTheTrayIcon
        ' checks.
        Mouse(f.NotifyIcon1, "OnMouseDown", MouseButtons.Left)
        ' In a one-line If, both statements after Then belong to it, so the tab and the panel
        ' change only when a panel is given.
        If panel >= 0 Then f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3 : f.ListBoxControl1.SelectedIndex = panel
        Return f
    End Function

    ''' <summary>Runs act; the modal window of type name that it opens gets answer once it is up. True when it came.</summary>
    Private Shared Function Answered(ByVal name As String, ByVal answer As Action(Of Form), ByVal act As Action) As Boolean
        Dim seen As Form = Nothing, done As Boolean = False
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(o) o.GetType().Name = name And o.Visible)
                               ' An answer is given only when two ticks in a row find the same
                               ' visible window, so it comes at least one interval after the
                               ' window appears.
                               If d Is Nothing Or d IsNot seen Then seen = d : Exit Sub ' up, not loading
                               t.Stop() : done = True : answer(d)
                           End Sub
        ' act blocks while the modal window runs its own message loop, which keeps the timer
        ' ticking; if no such window opens, act returns and done stays False.
        t.Start() : act() : t.Stop()
        Return done
    End Function
    ''' <summary>
    ''' Setting DialogResult on a modal form closes it and makes ShowDialog return that value.
    ''' </summary>
    Private Shared ReadOnly Yes As Action(Of Form) = Sub(d) d.DialogResult = DialogResult.Yes
    Private Shared ReadOnly No As Action(Of Form) = Sub(d) d.DialogResult = DialogResult.No

    <Fact>
    Public Sub LogsKeptForRetentionDaysAndDeletedAfterConfirm()
        Dim f As Form1 = Shown(1)
        Dim old As Date = Now.AddDays(-2)
        SaveSetting(S, "Logs", Format(old, "yyyyMMdd"), "10:00:00 - Old line")
        ' With one day of retention, the entry from two days ago is left out of the log view.
        f.SpinEdit4.Value = 1
        Assert.DoesNotContain("Old line", f.MemoExEdit2.Text)
        f.SpinEdit4.Value = 2
        ' Each day's entries come under a long date header followed by a blank line.
        Assert.Contains(Format(old, "dddd dd MMMM yyyy") & vbCrLf & vbCrLf & "10:00:00 - Old line", f.MemoExEdit2.Text)
        Assert.Equal("2", GetSetting(S, "Options", "RetentionDays"))
        ' Answering No keeps the Logs section; only Yes removes it, and GetAllSettings then
        ' returns Nothing.
        Assert.True(Answered("MessageBoxForm", No, AddressOf f.SimpleButton8.PerformClick))
        Assert.NotNull(GetAllSettings(S, "Logs"))
        Assert.True(Answered("MessageBoxForm", Yes, AddressOf f.SimpleButton8.PerformClick))
        Assert.Null(GetAllSettings(S, "Logs"))
        Assert.False(f.SimpleButton8.Enabled Or f.MemoExEdit2.Text <> "")
        ' Sets retention back to one day for the other tests.
        f.SpinEdit4.Value = 1
    End Sub

    <Fact>
    Public Sub MemoSavedAndClearedAfterConfirmCalculatorWorksOut()
        Dim f As Form1 = Shown(1)
        f.MemoExEdit1.Text = "Call Bob"
        ' Typing into the memo writes the setting at once, with no save step.
        Assert.Equal("Call Bob", GetSetting(S, "Options", "Memo"))
        Assert.True(Answered("MessageBoxForm", Yes, AddressOf f.SimpleButton9.PerformClick))
        ' The default "x" would come back if the key were gone, so "" shows the memo is stored as
        ' empty rather than deleted.
        Assert.Equal("", GetSetting(S, "Options", "Memo", "x"))
        Assert.False(f.SimpleButton9.Enabled)
        f.CalcEdit1.Text = "12*3+4"
        Key(f.CalcEdit1, Keys.Enter)
        ' Enter evaluates the expression: 12*3 gives 36, and adding 4 gives 40.
        Assert.Equal("40", f.CalcEdit1.Text)
    End Sub

    <Fact>
    Public Sub TrayItemAndF1OpenTheirPageThroughThePasswordPromptWhenProtected()
        Dim f As Form1 = Shown()
        ' A password with this flag makes Protection put the pages behind the Form3 prompt.
        SaveSetting(S, "Options", "Segpw", "x") : SaveSetting(S, "Options", "Segsp", "True")
        Try
            f.Protection()
            f.SimpleButton37.PerformClick()
            Assert.False(f.Visible)
            ' Cancels the password prompt through its SimpleButton2.
            Dim cancel As Action(Of Form) = Sub(d) CType(d, Form3).SimpleButton2.PerformClick()
            Assert.True(Answered("Form3", cancel, AddressOf f.ShutdownSchedulerSettingsToolStripMenuItem.PerformClick))
            Assert.True(f.Visible)
            ' Even after the prompt is cancelled, the tray item has shown the window on
            ' XtraTabPage2.
            Assert.Same(f.XtraTabPage2, f.XtraTabControl1.SelectedTabPage)
            Assert.True(Answered("Form3", cancel, Sub() Key(f, Keys.F1)))
            Assert.Same(f.XtraTabPage6, f.XtraTabControl1.SelectedTabPage)
        Finally
            ' Clears the protection even when an assert fails, so later tests open pages without a
            ' prompt.
            SaveSetting(S, "Options", "Segpw", "") : SaveSetting(S, "Options", "Segsp", "False")
            f.Protection()
        End Try
    End Sub

    <Fact>
    Public Sub HideToTrayAndBackByTheTrayIcon()
        Dim f As Form1 = Shown()
        ' Button, Esc and Close all hide to the tray; the same form is reused after Close, so it
        ' is hidden rather than disposed.
        For Each hide As Action In {AddressOf f.SimpleButton1.PerformClick, Sub() Key(f, Keys.Escape), AddressOf f.Close}
            f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
            hide()
            Assert.False(f.Visible)
            ' A right press on the tray icon leaves the window hidden.
            Mouse(f.NotifyIcon1, "OnMouseDown", MouseButtons.Right)
            Assert.False(f.Visible)
            Mouse(f.NotifyIcon1, "OnMouseDown", MouseButtons.Left)
            Assert.True(f.Visible And f.WindowState = FormWindowState.Normal)
        Next
    End Sub

    <Fact>
    Public Sub DragMovesDocksToTheEdgeAndSavesThePosition()
        Dim f As Form1 = Shown()
        Dim drag = Sub(dx As Integer, dy As Integer)
                       ' Pressing at (50, 10) and moving by (dx, dy) should shift the form by the
                       ' same amount.
                       Mouse(f.PanelControl1, "OnMouseDown", MouseButtons.Left, 50, 10)
                       Mouse(f.PanelControl1, "OnMouseMove", MouseButtons.Left, 50 + dx, 10 + dy)
                       Mouse(f.PanelControl1, "OnMouseUp", MouseButtons.Left)
                   End Sub
        Dim saved = Function() GetSetting(S, "Forms_Positions", "Form1_Left_Pos") & " " & GetSetting(S, "Forms_Positions", "Form1_Top_Pos")
        f.ComboBoxEdit12.SelectedIndex = 0
        f.Location = New Point(10, 5)
        drag(20, 8)
        ' From (10, 5), a drag of (20, 8) lands at (30, 13), and the position is saved on release.
        Assert.Equal("30 13", saved())
        ' Index 4 sets DockScale to 20 pixels.
        f.ComboBoxEdit12.SelectedIndex = 4
        Assert.Equal(20, modMain.DockScale)
        ' Left goes from 30 to 15, which is within 20 of the edge, so it snaps to 0.
        drag(-15, 0)
        Assert.Equal("0 0", saved()) ' 13 is within DockScale of the top as well, so both edges snap
        ' Puts the combo on index 3 at the end of the test.
        f.ComboBoxEdit12.SelectedIndex = 3
    End Sub

    <Fact>
    Public Sub DefaultOptionsPageSavedAndShownWhenItsTabOpens()
        Dim f As Form1 = Shown(4)
        Assert.True(f.PanelControl16.Visible)
        ' SimpleButton19 saves the open panel, index 4, as the default one.
        f.SimpleButton19.PerformClick()
        f.ListBoxControl1.SelectedIndex = 0
        Assert.False(f.PanelControl16.Visible)
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage1
        ' Coming back to XtraTabPage3 opens the saved panel, not the last one viewed.
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage3
        Assert.Equal(4, f.ListBoxControl1.SelectedIndex)
        Assert.True(f.PanelControl16.Visible)
        ' Resets the default panel for the other tests.
        SaveSetting(S, "Options", "DefaultOption", "0")
    End Sub

    <Fact>
    Public Sub TrayOptionsChangeTheTrayAndAreSaved()
        Dim f As Form1 = Shown(0)
        For Each v As Boolean In {False, True}
            ' All four options are switched together; the loop ends with them on.
            f.CheckEdit16.Checked = v : f.CheckEdit74.Checked = v : f.CheckEdit68.Checked = v : f.CheckEdit73.Checked = v
            Assert.Equal(v, f.ToolStripMenuItem2.Enabled)
            Assert.Equal(v, f.NotifyIcon1.ContextMenuStrip Is f.ContextMenuStrip1)
            Assert.Equal(v, f.NotifyIcon1.Visible And f.NotifyIcon2.Visible)
            ' CStr stores the Boolean as "True" or "False".
            Assert.Equal(CStr(v), GetSetting(S, "Options", "SystrayIconVisible"))
        Next
        f.CheckEdit59.Checked = False
        Dim n As Integer = f.ComboBoxEdit17.Properties.Items.Count
        f.ComboBoxEdit17.SelectedIndex = n - 1
        ' The stored value is one less than the list index; with 5 items, selecting index 4 saves
        ' "3".
        Assert.Equal(CStr(n - 2), GetSetting(S, "Options", "UserDefaultIcon"))
        f.CheckEdit59.Checked = True
    End Sub

    <Fact>
    Public Sub TrayDirectActionsLieInTheirPanelAndAboutShowsTheVersion()
        Dim f As Form1 = Shown(0)
        f.SimpleButton60.PerformClick()
        f.SimpleButton65.PerformClick()
        For Each c As Control In {f.GroupBox1, f.GroupBox2, f.CheckEdit65, f.SimpleButton65, f.SimpleButton59}
            ' Each control's screen rectangle, mapped into PanelControl11, must fit inside its
            ' client area; the control's name is the failure message.
            Assert.True(f.PanelControl11.ClientRectangle.Contains(f.PanelControl11.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))), c.Name)
        Next
        f.SimpleButton59.PerformClick()
        Assert.Equal(Application.ProductVersion, f.Label8.Text)
        Assert.Equal(GetOSVersion(), f.Label126.Text)
    End Sub

    <Fact>
    Public Sub StartWithSystemWritesTheRunKeyAndLogsIt()
        Dim f As Form1 = Shown(0)
        Dim run = Function() Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue(S)
        f.CheckEdit12.Checked = False
        ' Turning the option off leaves the Run value as an empty string rather than removing it.
        Assert.Equal("", run())
        Assert.False(f.SpinEdit11.Enabled)
        Assert.Contains("Start with system - Option turned Off", f.MemoExEdit2.Text)
        f.CheckEdit12.Checked = True
        Assert.EndsWith("S_Start_Control.exe", CStr(run()))
        f.SpinEdit11.Value = 29
        ' A delay of 29 is shown in Crimson and 45 in Black, so the warning threshold lies between
        ' them.
        Assert.Equal(Color.Crimson, f.Label153.ForeColor)
        f.SpinEdit11.Value = 45
        Assert.Equal(Color.Black, f.Label153.ForeColor)
    End Sub

    <Fact>
    Public Sub CalendarOpensOnceAndKeepsItsDateFormat()
        Dim f As Form1 = Shown(3)
        Dim open = Function() Application.OpenForms.OfType(Of Form6).Where(Function(c) c.Visible).ToList()
        ' A second click while the calendar is open must not open another; Single fails on zero or
        ' two windows.
        f.SimpleButton61.PerformClick() : f.SimpleButton61.PerformClick()
        Dim c6 As Form6 = open().Single()
        c6.ComboBoxEdit1.SelectedIndex = 1
        ' Format index 1 shows the date in the short form "d".
        Assert.Equal(Format(Today, "d"), c6.SimpleButton2.Text)
        c6.SimpleButton1.PerformClick()
        Assert.Empty(open())
        f.SimpleButton61.PerformClick()
        c6 = open().Single()
        ' A reopened calendar comes back with the format last chosen.
        Assert.Equal(1, c6.ComboBoxEdit1.SelectedIndex)
        c6.ComboBoxEdit1.SelectedIndex = 2
        ' Leaves format index 2 selected for later runs.
        c6.SimpleButton1.PerformClick()
    End Sub

    <Fact>
    Public Sub ExternalToolStartsAndMailLinkWithoutMailProgramKeepsTheWindow()
        Dim f As Form1 = Shown(3)
        ' STUB_LOG names a file where started programs are recorded; the test polls it for up to
        ' five seconds.
        Dim record As String = Environment.GetEnvironmentVariable("STUB_LOG")
        f.SimpleButton71.PerformClick()
        Dim t As Date = Now.AddSeconds(5)
        Do Until (File.Exists(record) AndAlso File.ReadAllText(record).Contains("Taskmgr.exe")) Or Now > t : Threading.Thread.Sleep(50) : Loop
        Assert.Contains("Taskmgr.exe", File.ReadAllText(record))
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage4
        ' With no mail program to take the link, the click must leave the window shown.
        Raise(f.Label10, "OnClick", EventArgs.Empty)
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub SystemInfoShowsThisMachineSwitchesViewsAndClosesOnEsc()
        Dim f As Form1 = Shown(9)
        Dim seen As New Collections.Generic.List(Of String)
        Dim look = Sub(d As Form)
                       Dim w As frmSysInfo = d, l As ListBoxControl = w.ListBoxControl1
                       seen.Add(w.Label3.Text & "|" & w.Label4.Text)
                       seen.Add(w.Label13.Text)
                       ' Label25 switches the drive line from free space to used space.
                       Raise(w.Label25, "OnClick", EventArgs.Empty)
                       seen.Add(w.Label13.Text)
                       ' The third item from the end is the total space line.
                       seen.Add(l.Items(l.Items.Count - 3).ToString)
                       ' SimpleButton22 lists items with sizes in K; Label29 then shows them in MB
                       ' with three decimals.
                       w.SimpleButton22.PerformClick()
                       seen.Add(l.Items(0).ToString)
                       Raise(w.Label29, "OnClick", EventArgs.Empty)
                       seen.Add(l.Items(0).ToString)
                       ' Esc closes the window, so ShowDialog returns and Answered can finish.
                       Key(w, Keys.Escape)
                   End Sub
        Assert.True(Answered("frmSysInfo", look, AddressOf f.SimpleButton69.PerformClick))
        Dim sc As Rectangle = Screen.PrimaryScreen.Bounds
        Assert.Equal("Computer Name: " & My.Computer.Name & "|Resolution: " & sc.Width & "x" & sc.Height, seen(0))
        Assert.Contains(" MB free on ", seen(1))
        Assert.Contains(" MB used on ", seen(2))
        Assert.StartsWith(vbTab & "Total Space: ", seen(3))
        Assert.Matches("\(\d+K\)$", seen(4))
        Assert.Matches("\(\d+\.\d{3}MB\)$", seen(5))
        ' Closed, the window gives Form1 back.
        Assert.True(f.ContextMenuStrip1.Enabled And f.Enabled)
    End Sub
End Class
