Imports System.Reflection
Imports PC_Shutdown.My

' System usage, CPU temperature, RAM control and the desktop clock Form4.
Public Class UsageClockTests
    ''' <summary>
    ''' Calls the control's protected On handler by reflection, chosen by the runtime type of e; the
    ''' default is OnClick with EventArgs.Empty.
    ''' </summary>
    Private Shared Sub Raise(c As Control, Optional e As EventArgs = Nothing, Optional name As String = "OnClick")
        e = If(e, EventArgs.Empty)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub
    Private Shared Sub Pump(ms As Integer)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop While Now < t
    End Sub
    Private Shared Function Opt(key As String) As String
        Return GetSetting("Shutdown_Manager", "Options", key, "")
    End Function
    ''' <summary>
    ''' Opens the options through the tray menu, goes to row 9 and pumps 700 ms so the first usage
    ''' refresh has run.
    ''' </summary>
    Private Shared Function UsagePage() As Form1
        Dim f As Form1 = MainForm()
        f.ShutdownSchedulerOptionsToolStripMenuItem.PerformClick()
        f.ListBoxControl1.SelectedIndex = 9
        Pump(700)
        Return f
    End Function
    Private Shared ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)

    <Fact>
    Public Sub UsageShowsThisMachineAndClicksToggleFreeUsedAndDecimals()
        Dim f As Form1 = UsagePage()
        ' Bytes to MB, rounded by CInt: 8589934592 bytes / 1024 ^ 2 = 8192.
        Dim totalMB As Integer = CInt(New Devices.ComputerInfo().TotalPhysicalMemory / 1024 ^ 2)
        Assert.Equal(totalMB, f.ProgressBarControl4.Properties.Maximum)
        Assert.Matches("^\d+ MB used on " & totalMB & " MB$", f.Label75.Text)
        ' Each click on the label toggles between used and available memory.
        Raise(f.Label75)
        Assert.Matches("^\d+ MB available on " & totalMB & " MB$", f.Label75.Text)
        Raise(f.PanelControl27)
        Assert.Equal("False", Opt("Local_RAM_Settings_Free"))
        ' The click only switches the format; SysUsageDisplay redraws the label at once instead of
        ' waiting for the timer.
        Raise(f.Label76) : f.SysUsageDisplay()
        Assert.Matches("^\d+\.\d{3} MB$", f.Label76.Text)
        Raise(f.PanelControl29) : f.SysUsageDisplay()
        Assert.Matches("^\d+ MB$", f.Label76.Text)
    End Sub

    <Fact>
    Public Sub AverageIsTakenOverTheLastSpinEdit8Seconds()
        Dim f As Form1 = UsagePage()
        Dim old As Decimal = f.SpinEdit8.Value
        Try
            ' A setting of 5 is stored as "10", and ten samples are what the average below is
            ' taken over.
            f.SpinEdit8.Value = 5
            Assert.Equal("10", Opt("RAMAverageToLog"))
            ' On the RAM page (no CPU temperature read, whose DoEvents would let a tick in):
            ' nine samples of 1000 MB, then the display's own one, the working set Label135 shows.
            f.ShutdownSchedulerSettingsToolStripMenuItem.PerformClick()
            f.ListBoxControl2.SelectedIndex = 3
            ' Each sample is 1000 MB given in bytes.
            For i = 1 To 9 : f.CalcAverageNow(1000 * 1024 ^ 2) : Next
            f.SysUsageDisplay()
            ' The tenth sample is the display's own, the working set on Label135's second line:
            ' 120 MB there gives (9000 + 120) / 10 = 912.
            Dim avg As Double = (9000 + Val(f.Label135.Text.Split(CChar(vbLf))(1))) / 10
            Assert.InRange(f.ProgressBarControl10.Position, avg - 1, avg + 1)
        Finally
            f.SpinEdit8.Value = old
        End Try
    End Sub

    <Fact>
    Public Sub CpuTemperatureUnitSwitchesAndThePageRunsWithoutWmi()
        Dim f As Form1 = UsagePage()
        ' Switches to Fahrenheit, where the bar's top is 212, matching 100 °C.
        Raise(f.PanelControl40)
        Assert.Equal("False", Opt("CPU_Temperature_IsCelsius"))
        Assert.Equal(212, f.ProgressBarControl9.Properties.Maximum)
        Assert.False(f.ProgressBarControl9.Properties.ShowTitle)
        Raise(f.ProgressBarControl9)
        Assert.Equal("True", Opt("CPU_Temperature_IsCelsius"))
        Assert.Equal(100, f.ProgressBarControl9.Properties.Maximum)
        ' Blanked so the next timer refresh must rewrite it, proving the page keeps running
        ' without temperature data.
        f.Label75.Text = ""
        Pump(1200)
        Assert.Contains(" MB used on ", f.Label75.Text)
    End Sub

    <Fact>
    Public Sub RamControlSavesItsOptionsAndFreeRamNowTrims()
        Dim f As Form1 = MainForm()
        f.ShutdownSchedulerSettingsToolStripMenuItem.PerformClick()
        f.ListBoxControl2.SelectedIndex = 3
        ' Waits until the memory page has finished loading, so the option changes below are saved
        ' rather than skipped.
        Do While AppIsLoading_for_mem : Pump(100) : Loop
        Try
            f.ToolStripMenuItem15.PerformClick()
            f.ComboBoxEdit20.SelectedIndex = 0
            f.SpinEdit10.Value = 30
            f.CheckEdit76.Checked = True
            f.ComboBoxEdit21.SelectedIndex = 0
            Assert.Equal({"False", "0", "30", "True", "0"}, {Opt("DecreaseRAM_smart"), Opt("RAM_Control_Value"), Opt("DecreaseRAM_Interval"), Opt("DecreaseRAM_Continue"), Opt("Smart_RAM_Control_Value")})
            Assert.Equal("Reset (Recommended)", f.SimpleButton74.Text)
            f.SimpleButton73.PerformClick()
            ' Freeing memory shows the busy text at once and the result only after the pumped
            ' wait.
            Assert.Equal("Processing...", f.Label134.Text)
            Pump(1500)
            Assert.Equal("RAM control disabled", f.Label134.Text)
            Assert.Matches("^\d+ MB$", f.Label139.Text)
        Finally
            ' Reset restores the defaults checked after the Finally block, including the menu
            ' item's tick.
            f.SimpleButton74.PerformClick()
        End Try
        Assert.Equal({"True", "3", "5", "False", "2"}, {Opt("DecreaseRAM_smart"), Opt("RAM_Control_Value"), Opt("DecreaseRAM_Interval"), Opt("DecreaseRAM_Continue"), Opt("Smart_RAM_Control_Value")})
        Assert.True(f.ToolStripMenuItem15.Checked)
    End Sub

    <Fact>
    Public Sub ClockShowsHidesAndTakesItsOptionsAtOnce()
        Dim f As Form1 = MainForm()
        f.ShutdownSchedulerOptionsToolStripMenuItem.PerformClick()
        f.ListBoxControl1.SelectedIndex = 10
        f.CheckEdit32.Checked = True
        ' The default instance, the same form the check box shows and hides.
        Dim c As Form4 = MyProject.Forms.Form4
        Try
            Assert.True(c.Visible)
            Assert.Equal(Format(Now, "dddd"), c.SimpleButton5.Text)
            ' A 12-hour time followed by its AM/PM designator.
            Assert.Matches("^(0[1-9]|1[0-2]):[0-5]\d:[0-5]\d \S+$", c.SimpleButton8.Text)
            f.CheckEdit42.Checked = False
            Assert.True(c.SimpleButton9.Visible And Not c.SimpleButton1.Visible)
            f.CheckEdit43.Checked = True
            Assert.True(c.SimpleButton8.Visible And Not c.SimpleButton9.Visible)
            Assert.Matches("^([01]\d|2[0-3]):[0-5]\d:[0-5]\d$", c.SimpleButton8.Text)
            f.TextEdit11.Text = "yyyy"
            ' The date format is applied on the clock's next tick, hence the wait.
            Pump(600)
            Assert.Equal(Format(Now, "yyyy"), c.SimpleButton6.Text)
            f.HScrollBar3.Value = 50
            Assert.Equal(0.5, c.Opacity, 2)
        Finally
            f.SimpleButton42.PerformClick()
        End Try
        Assert.Equal(1.0, c.Opacity, 2)
        Assert.True(c.SimpleButton1.Visible)
        ' Ctrl+Alt+C (WM_HOTKEY 1022) hides it; the tray item shows it and hides it again.
        GetType(Form1).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Message.Create(f.Handle, &H312, New IntPtr(1022), IntPtr.Zero)})
        ' Hiding by hotkey disposes the form and saves DisplayExtClock as False.
        Assert.True(c.IsDisposed)
        Assert.Equal("False", Opt("DisplayExtClock"))
        ' The default instance is recreated after disposal, so the tray item shows a new clock.
        f.ShutdownSchedulerClockToolStripMenuItem.PerformClick()
        Assert.True(MyProject.Forms.Form4.Visible)
        f.ShutdownSchedulerClockToolStripMenuItem.PerformClick()
        Assert.False(f.CheckEdit32.Checked)
    End Sub

    <Fact>
    Public Sub ClockRightClickOpensItsPagesF1HelpAndItDocks()
        Dim f As Form1 = MainForm()
        f.CheckEdit32.Checked = True
        Dim c As Form4 = MyProject.Forms.Form4
        SaveSetting("Shutdown_Manager", "Options", "SharedNotesFirstUse", "False")
        Try
            ' Waits until the clock's Timer2 has stopped before sending it clicks.
            Do While c.Timer2.Enabled : Pump(100) : Loop
            Raise(c.SimpleButton2, RightClick, "OnMouseDown")
            Assert.Equal(10, f.ListBoxControl1.SelectedIndex)
            Assert.Same(f.XtraTabPage3, f.XtraTabControl1.SelectedTabPage)
            Raise(c.SimpleButton12, RightClick, "OnMouseDown")
            Assert.Same(f.XtraTabPage7, f.XtraTabControl1.SelectedTabPage)
            Raise(c, New KeyEventArgs(Keys.F1), "OnKeyDown")
            Assert.Same(f.XtraTabPage6, f.XtraTabControl1.SelectedTabPage)
            ' Within ClockDockScale (15) of the left edge it snaps to it, and the place is saved.
            c.Top = (Screen.PrimaryScreen.WorkingArea.Height - c.Height) \ 2 : c.Left = 100 : c.DownWin(50, 5) : c.MoveWin(-34, 5)
            ' Grabbed at x 50 and moved to -34, the form shifts by -84, from 100 to 16, one pixel
            ' outside the 15-pixel snap zone.
            Assert.Equal(16, c.Left)
            ' Moving to -36 leaves 14, inside the zone, so it snaps to 0 and that place is saved.
            c.Left = 100 : c.MoveWin(-36, 5)
            Assert.Equal("0", GetSetting("Shutdown_Manager", "Forms_Positions", "Form4_Left_Pos", ""))
            ' Snapped to the left edge, it still follows the mouse down that edge.
            Dim top As Integer = c.Top : c.MoveWin(-36, 25)
            ' The mouse goes from y 5 to y 25, so the form moves down 20 while Left stays 0.
            Assert.Equal({0, top + 20}, {c.Left, c.Top})
        Finally
            f.CheckEdit32.Checked = False
        End Try
    End Sub

    <Fact>
    Public Sub NotesLineAlternatesCountsAndGreysOffline()
        Dim c As New Form4
        ' These shared values are saved first and put back in Finally, so other tests see them
        ' unchanged.
        Dim old() As Object = {DisplayExtClockNotesTotal, UnreadNotesTotal, UnreadNotes, NetworkAvailable}
        Try
            DisplayExtClockNotesTotal = 12 : UnreadNotesTotal = 2 : UnreadNotes = True : NetworkAvailable = False
            ' The second is read before and after IniNotesOptions; the text is checked only if it
            ' did not change in between, and its last digit picks the expected text.
            Dim s As String = Format(Now, "ss")
            c.IniNotesOptions()
            ' Seconds ending in 3, 4, 8 or 9 show the modified notes, the others the total.
            If s = Format(Now, "ss") Then Assert.Equal(If("3489".Contains(s(1)), "2 modified notes", "12 notes available"), c.SimpleButton12.Text)
            Assert.Equal(Drawing.Color.DimGray, c.SimpleButton12.ForeColor)
            UnreadNotes = False : NetworkAvailable = True : DisplayExtClockNotesTotal = 150 : c.IniNotesOptions()
            ' With 150 notes the text is cut off and ends in "...".
            Assert.Equal("150 notes avail...", c.SimpleButton12.Text)
            Assert.Equal(Drawing.Color.Black, c.SimpleButton12.ForeColor)
        Finally
            DisplayExtClockNotesTotal = old(0) : UnreadNotesTotal = old(1) : UnreadNotes = old(2) : NetworkAvailable = old(3)
            c.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EveryPictureIndexHasAPictureAndRandomPicksEnd()
        Dim c As New Form4
        Try
            ' ImageCollection2 holds 12 pictures and ImageCollection3 holds MaxPicsAmount - 14.
            Assert.Equal({12, MaxPicsAmount - 14}, {c.ImageCollection2.Images.Count, c.ImageCollection3.Images.Count})
            For i = 1 To MaxPicsAmount
                c.IniPicture(i)
                Assert.NotNull(c.SimpleButton7.Image)
            Next
            ' Index 0 picks at random, so 50 picks check that the random choice always lands on a
            ' picture.
            For i = 1 To 50 : c.IniPicture(0) : Next
            Assert.NotNull(c.SimpleButton7.Image)
        Finally
            c.Dispose()
        End Try
    End Sub
End Class
