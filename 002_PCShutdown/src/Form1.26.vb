' Handles the smart RAM level, the tray-icon menu and the CD tray panel: eject, close, lock and
' unlock on the selected drive or on all drives, plus saving the auto-close options. Each drive
' action follows the same path. It sets AuToHideToTrayLastTime and stops if uxDrive is empty. It
' calls affCDtrayMess with an action code to show a status and disable the buttons. It acts on the
' CDROM's DevicePath through _trayControl, updates the per-drive arrays drive_locked,
' drive_ejected, drive_closing and drive_timer, and ends with affCDtrayMess("f") to re-enable the
' buttons. Settings go through SaveSetting/GetSetting under "Shutdown_Manager"/"Options", and the
' FormIsLoading checks stop writes while controls are being filled at load.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the chosen index as Smart_RAM_Control_Value, logs the level only when CheckEdit78 is
    ''' checked, then re-applies the limit and panel colours through IniSmartRamValue and refreshes
    ''' the RAM status.
    ''' </summary>
    Private Sub ComboBoxEdit21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.SelectedIndexChanged
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Smart_RAM_Control_Value", ComboBoxEdit21.SelectedIndex)
        ' In the log text, index 0 is "High", 1 is "Normal" and 2 is "Low"; any other index writes
        ' no log line.
        If CheckEdit78.Checked Then If ComboBoxEdit21.SelectedIndex = 0 Then SaveLogs("Smart RAM Control level is High") Else If ComboBoxEdit21.SelectedIndex = 1 Then SaveLogs("Smart RAM Control level is Normal") Else If ComboBoxEdit21.SelectedIndex = 2 Then SaveLogs("Smart RAM Control level is Low")
        LoadLogs()
        IniSmartRamValue()
        RAM_Usage_Status()
    End Sub
    ''' <summary>
    ''' Turns the stored level into a byte limit in Max_RAM_ToUse: 0 gives 10 MiB (10,485,760), 1
    ''' gives 15 MiB (15,728,640) and 2 gives 20 MiB (20,971,520). So "High" is the smallest limit.
    ''' A stored value outside 0–2 leaves Max_RAM_ToUse unchanged. When DecreaseRAM_smart is off,
    ''' the panel is made transparent and the per-level second gradient colour is not set.
    ''' </summary>
    Public Sub IniSmartRamValue()

        If BETA_VERSION_Debug = True Then MessageBox.Show("Debug #sr1", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' GetSetting returns the stored text, which CBool converts; an absent key falls back to
        ' True, so the feature counts as on until it is first saved.
        If Not CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) Then
            PanelControl50.Appearance.BackColor = Color.Transparent
            PanelControl50.Appearance.BackColor2 = Color.Transparent
        Else
            PanelControl50.Appearance.BackColor = Color.White
        End If

        ' The stored string is compared numerically with each level, and the default of 2 applies
        ' when the key was never written, so a fresh install gets the 20 MiB limit.
        If GetSetting("Shutdown_Manager", "Options", "Smart_RAM_Control_Value", 2) = 0 Then
            Max_RAM_ToUse = (1024 * 1024) * 10

            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) = True Then PanelControl50.Appearance.BackColor2 = Color.FromArgb(128, 255, 255)

        ElseIf GetSetting("Shutdown_Manager", "Options", "Smart_RAM_Control_Value", 2) = 1 Then
            Max_RAM_ToUse = (1024 * 1024) * 15

            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) = True Then PanelControl50.Appearance.BackColor2 = Color.FromArgb(192, 255, 255)

        ElseIf GetSetting("Shutdown_Manager", "Options", "Smart_RAM_Control_Value", 2) = 2 Then
            Max_RAM_ToUse = (1024 * 1024) * 20
            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) = True Then PanelControl50.Appearance.BackColor2 = Color.FromArgb(227, 241, 254)
        End If
        ' Keeps the tray menu item's tick in line with the stored DecreaseRAM_smart value each
        ' time the level is re-applied.
        ToolStripMenuItem15.Checked = CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True))


    End Sub
    ''' <summary>
    ''' Moving the mouse over the tray icon while the window is hidden, or in any state other than
    ''' Normal, calls ManageTime(0) and starts TimerIniRam; with the window shown normally it does
    ''' nothing.
    ''' </summary>
    Private Sub NotifyIcon1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        If FormIsLoading Then Exit Sub
        If Me.WindowState <> FormWindowState.Normal Or Me.Visible = False Then
            ManageTime(0)
            TimerIniRam.Enabled = True
        Else
        End If
    End Sub
    ''' <summary>
    ''' Only flips CheckEdit78; no setting is written in this handler.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        If FormIsLoading Then Exit Sub
        If CheckEdit78.Checked Then
            CheckEdit78.Checked = False
        ElseIf (CheckEdit78.Checked = False) Then
            CheckEdit78.Checked = True
        End If
    End Sub

    Private Sub PanelControl6_Paint(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl6.Paint
    End Sub


    ''' <summary>
    ''' Locks the selected drive's tray. If autocloseatlock is on (default True), the tray is closed
    ''' first so it gets locked shut, and the drive is marked as no longer ejected.
    ''' </summary>
    Private Sub SimpleButton78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton78.Click
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub

        affCDtrayMess("i")
        Dim cd As CDROM = _drives(uxDrive.SelectedIndex)
        ' The stored string is converted to Boolean for the If; an absent key counts as True.
        If GetSetting("Shutdown_Manager", "Options", "autocloseatlock", True) Then
            ' drive_closing is True only while LoadTray runs for this drive, and the arrays are
            ' indexed by list position plus one.
            drive_closing(uxDrive.SelectedIndex + 1) = True
            _trayControl.LoadTray(cd.DevicePath)
            drive_closing(uxDrive.SelectedIndex + 1) = False
            drive_ejected(uxDrive.SelectedIndex + 1) = False
        End If

        _trayControl.LockTray(cd.DevicePath)
        ' Setting drive_locked makes SimpleButton76_Click and rem_ejectall skip this drive until
        ' it is unlocked.
        drive_locked(uxDrive.SelectedIndex + 1) = True

        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Shows a status for a tray action code and sets enable_buttons. "i" means wait, "e" eject,
    ''' "l" close, "lo" lock and "u" unlock; the last four append the drive id in brackets with
    ''' "//./" removed, so "//./E:" becomes "[E:]" and an empty id gives "[]". "f" and any unknown
    ''' code clear the text and re-enable. The same message and state are sent to Form9 when it is
    ''' visible.
    ''' </summary>
    Public Sub affCDtrayMess(ByVal Tray_action As String, Optional ByVal cd_id As String = "")
        Dim mess As String
        Dim CDID As String = "[" & Replace(cd_id, "//./", "") & "]"
        mess = ""
        Select Case Tray_action
            Case "i"
                mess = "Please wait..." & vbNewLine
                Label142.Text = mess
                enable_buttons = False
            Case "e"
                mess = "Ejecting CD tray..." & vbNewLine & CDID
                Label142.Text = mess
                enable_buttons = False
            Case "l"
                mess = "Closing CD tray..." & vbNewLine & CDID
                Label142.Text = mess
                enable_buttons = False
            Case "lo"
                mess = "Locking CD tray..." & vbNewLine & CDID
                Label142.Text = mess
                enable_buttons = False
            Case "u"
                mess = "Unlocking CD tray..." & vbNewLine & CDID
                Label142.Text = mess
                enable_buttons = False
            Case "f"
                mess = ""
                Label142.Text = mess
                enable_buttons = True
            Case Else
                mess = ""
                Label142.Text = mess
                enable_buttons = True
        End Select
        ' The tray calls that follow run synchronously on the UI thread, so the label is repainted
        ' now; otherwise the message would not appear until the handler returned.
        Label142.Refresh()
        If Form9.Visible Then Form9.Remote_mess(mess, enable_buttons)
        Buttons_managment(enable_buttons)
        ' Pumps pending messages so the disabled buttons and the status paint before the blocking
        ' call; this also lets other queued events run in between.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Has three cases. With no drives, every tray control is disabled whatever b_enabled is. With
    ''' drives but no selection, the single-drive buttons (76, 77, 78, 79, 85) are disabled while
    ''' the all-drive buttons (80–83) and CheckEdit80 follow b_enabled. With a selection, all of
    ''' them follow b_enabled.
    ''' </summary>
    Public Sub Buttons_managment(ByVal b_enabled As Boolean)
        If uxDrive.ItemCount = 0 Then
            SimpleButton76.Enabled = False
            SimpleButton77.Enabled = False
            SimpleButton78.Enabled = False
            SimpleButton79.Enabled = False
            SimpleButton85.Enabled = False
            SimpleButton80.Enabled = False
            SimpleButton81.Enabled = False
            SimpleButton82.Enabled = False
            SimpleButton83.Enabled = False
            CheckEdit80.Enabled = False
        ElseIf uxDrive.ItemCount <> 0 Then
            If uxDrive.SelectedIndex = -1 Then
                SimpleButton76.Enabled = False
                SimpleButton77.Enabled = False
                SimpleButton78.Enabled = False
                SimpleButton79.Enabled = False
                SimpleButton85.Enabled = False
            ElseIf uxDrive.SelectedIndex <> -1 Then
                SimpleButton76.Enabled = b_enabled
                SimpleButton77.Enabled = b_enabled
                SimpleButton78.Enabled = b_enabled
                SimpleButton79.Enabled = b_enabled
                SimpleButton85.Enabled = b_enabled
            End If
            SimpleButton80.Enabled = b_enabled
            SimpleButton81.Enabled = b_enabled
            SimpleButton82.Enabled = b_enabled
            SimpleButton83.Enabled = b_enabled
            CheckEdit80.Enabled = b_enabled
        End If
    End Sub
    ''' <summary>
    ''' Ejects the selected drive unless it is marked locked. The eject time goes into drive_timer
    ''' and the drive is marked ejected; a locked drive is left as is and gets no message.
    ''' </summary>
    Private Sub SimpleButton76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton76.Click
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        Dim cd As CDROM = _drives(uxDrive.SelectedIndex)
        If drive_locked(uxDrive.SelectedIndex + 1) = False Then
            _trayControl.Eject(cd.DevicePath)
            drive_timer(uxDrive.SelectedIndex + 1) = Now
            drive_ejected(uxDrive.SelectedIndex + 1) = True
        End If

        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Closes the selected tray and clears its ejected flag; unlike the eject button, this ignores
    ''' drive_locked.
    ''' </summary>
    Private Sub SimpleButton77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton77.Click
        AuToHideToTrayLastTime = Now

        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        Dim cd As CDROM = _drives(uxDrive.SelectedIndex)
        drive_closing(uxDrive.SelectedIndex + 1) = True
        _trayControl.LoadTray(cd.DevicePath)
        drive_closing(uxDrive.SelectedIndex + 1) = False
        drive_ejected(uxDrive.SelectedIndex + 1) = False
        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Unlocks the selected tray and clears drive_locked, so ejecting it is allowed again.
    ''' </summary>
    Private Sub SimpleButton79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton79.Click
        AuToHideToTrayLastTime = Now

        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        Dim cd As CDROM = _drives(uxDrive.SelectedIndex)

        _trayControl.UnLockTray(cd.DevicePath)
        drive_locked(uxDrive.SelectedIndex + 1) = False
        affCDtrayMess("f")
    End Sub


    ''' <summary>
    ''' Passes focus straight to TextEdit18, so the list never keeps keyboard focus.
    ''' </summary>
    Private Sub ListBoxControl5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl5.GotFocus
        AuToHideToTrayLastTime = Now
        TextEdit18.Focus()
    End Sub

    ''' <summary>
    ''' Switches the visible tray panel, then clears both list selections again. On Error Resume
    ''' Next makes any error from these assignments skip silently.
    ''' </summary>
    Private Sub ListBoxControl5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl5.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        LaunchTraySettings()
        On Error Resume Next
        CheckedListBoxControl3.SelectedIndex = -1
        uxDrive.SelectedIndex = -1


    End Sub
    ''' <summary>
    ''' Shows the one panel that matches ListBoxControl5's index: 0 shows PanelControl52, 1 shows
    ''' PanelControl53 and 2 shows PanelControl54. Any other index, such as -1, leaves the panels
    ''' unchanged. Selections are cleared so that no single-drive action stays targeted at a stale
    ''' drive.
    ''' </summary>
    Public Sub LaunchTraySettings()
        On Error Resume Next
        CheckedListBoxControl3.SelectedIndex = -1
        uxDrive.SelectedIndex = -1
        Select Case ListBoxControl5.SelectedIndex
            Case 0
                PanelControl53.Visible = False
                PanelControl54.Visible = False
                PanelControl52.Visible = True
                On Error Resume Next
                CheckedListBoxControl3.SelectedIndex = -1
                uxDrive.SelectedIndex = -1
            Case 1
                On Error Resume Next
                CheckedListBoxControl3.SelectedIndex = -1
                uxDrive.SelectedIndex = -1
                PanelControl52.Visible = False
                PanelControl54.Visible = False
                PanelControl53.Visible = True
            Case 2
                PanelControl52.Visible = False
                PanelControl53.Visible = False
                PanelControl54.Visible = True
                On Error Resume Next
                CheckedListBoxControl3.SelectedIndex = -1
                uxDrive.SelectedIndex = -1
        End Select
        ' The all-drive buttons depend only on whether any drive is listed here, not on the
        ' enable_buttons state used by Buttons_managment.
        If uxDrive.ItemCount > 0 Then
            SimpleButton80.Enabled = True
            SimpleButton81.Enabled = True
            SimpleButton82.Enabled = True
            SimpleButton83.Enabled = True
            CheckEdit80.Enabled = True
        Else
            SimpleButton80.Enabled = False
            SimpleButton81.Enabled = False
            SimpleButton82.Enabled = False
            SimpleButton83.Enabled = False
            CheckEdit80.Enabled = False
        End If
    End Sub
    Private Sub SimpleButton75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton75.Click
        AuToHideToTrayLastTime = Now
        ' Saves the selected panel index as the default tray option; -1 is stored if nothing is
        ' selected.
        SaveSetting("Shutdown_Manager", "Options", "DefaultTrayOption", ListBoxControl5.SelectedIndex)
    End Sub
    Private Sub SimpleButton80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton80.Click
        rem_closeall()
    End Sub
    Private Sub SimpleButton81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton81.Click
        rem_ejectall()
    End Sub
    ''' <summary>
    ''' Pairs each uxDrive position i with _drives(i), so _drives needs at least ItemCount entries.
    ''' Example: with two drives and the second locked, only drive 0 is ejected, setting
    ''' drive_timer(1) and drive_ejected(1); drive 1 is left alone.
    ''' </summary>
    Public Sub rem_ejectall()
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        For i As Integer = 0 To uxDrive.ItemCount - 1
            Dim cd As CDROM = _drives(i)
            If drive_locked(i + 1) = False Then
                _trayControl.Eject(cd.DevicePath)
                Application.DoEvents()
                drive_timer(i + 1) = Now
                drive_ejected(i + 1) = True
            End If
        Next
        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Closes every listed tray, locked or not, and clears each ejected flag; drive_closing is
    ''' raised only around each LoadTray call.
    ''' </summary>
    Public Sub rem_closeall()
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        For i As Integer = 0 To uxDrive.ItemCount - 1
            Dim cd As CDROM = _drives(i)
            drive_closing(i + 1) = True
            _trayControl.LoadTray(cd.DevicePath)
            drive_closing(i + 1) = False
            drive_ejected(i + 1) = False
            Application.DoEvents()
        Next
        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Locks every listed tray. autocloseatlock is read again for each drive, and when it is on,
    ''' each tray is closed before it is locked.
    ''' </summary>
    Public Sub rem_lockall()
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        For i As Integer = 0 To uxDrive.ItemCount - 1
            Dim cd As CDROM = _drives(i)
            If GetSetting("Shutdown_Manager", "Options", "autocloseatlock", True) Then
                drive_closing(i + 1) = True
                _trayControl.LoadTray(cd.DevicePath)
                drive_closing(i + 1) = False
                drive_ejected(i + 1) = False
            End If

            Application.DoEvents()
            _trayControl.LockTray(cd.DevicePath)
            drive_locked(i + 1) = True
            Application.DoEvents()
        Next
        affCDtrayMess("f")
    End Sub
    ''' <summary>
    ''' Unlocks every listed tray and clears all drive_locked flags, so rem_ejectall then ejects
    ''' every drive.
    ''' </summary>
    Public Sub rem_unlockall()
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i")
        For i As Integer = 0 To uxDrive.ItemCount - 1
            Dim cd As CDROM = _drives(i)
            _trayControl.UnLockTray(cd.DevicePath)
            drive_locked(i + 1) = False
            Application.DoEvents()
        Next
        affCDtrayMess("f")
    End Sub

    Private Sub SimpleButton82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton82.Click
        rem_lockall()
    End Sub
    Private Sub SimpleButton83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton83.Click
        rem_unlockall()
    End Sub


    ''' <summary>
    ''' Opens the CD tray tab on its first entry and shows the window. If the selected index
    ''' changes, ListBoxControl5's handler swaps the panel through LaunchTraySettings. When admin
    ''' protection exists and PanelControl24 is showing, Form3 is shown modally with selection 0.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage9
        ListBoxControl5.SelectedIndex = 0
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal

        AllowMovesSavings = True
        If Me.Visible = False And Admin_Protection_Exists Then : Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists Then : Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same as the previous menu item, but selects the second tray entry, so PanelControl53 is
    ''' shown.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage9
        ListBoxControl5.SelectedIndex = 1
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True
        If Me.Visible = False And Admin_Protection_Exists Then : Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists Then : Admin_Protection_Selection = 0 : Form3.ShowDialog() : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Toggles the CD tray notify icon, saves the new state, then syncs CheckEdit83 from the stored
    ''' value. If the checkbox changes, its own handler writes the same value back, so both handlers
    ''' end in the same state.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        NotifyIcon3.Visible = Not NotifyIcon3.Visible
        SaveSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", NotifyIcon3.Visible)
        CheckEdit83.Checked = CBool(GetSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", False))
    End Sub

    ''' <summary>
    ''' Stores autocloseatlock, which is read when a drive is locked singly or all drives are
    ''' locked.
    ''' </summary>
    Private Sub CheckEdit80_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit80.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub


        SaveSetting("Shutdown_Manager", "Options", "autocloseatlock", CheckEdit80.Checked)
    End Sub

    ''' <summary>
    ''' Stores the autocloseat_ option as the checkbox's Boolean state.
    ''' </summary>
    Private Sub CheckEdit81_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit81.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "autocloseat_", CheckEdit81.Checked)
    End Sub
    ''' <summary>
    ''' Saves the checkbox state, then sets the icon's visibility from the stored value, with False
    ''' as the fallback if the key cannot be read.
    ''' </summary>
    Private Sub CheckEdit83_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit83.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", CheckEdit83.Checked)
        NotifyIcon3.Visible = CBool(GetSetting("Shutdown_Manager", "Options", "ShowCDTrayIcon", False))
    End Sub
    Private Sub PanelControl52_Paint(ByVal sender As Object, _
                                     ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl52.Paint
    End Sub
    ''' <summary>
    ''' Stores the monitor-off auto-close option.
    ''' </summary>
    Private Sub CheckEdit89_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit89.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "autocloseatmonitoff", CheckEdit89.Checked)
    End Sub

    ''' <summary>
    ''' Stores the standby auto-close option.
    ''' </summary>
    Private Sub CheckEdit88_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit88.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "autocloseatstandby", CheckEdit88.Checked)
    End Sub

    ''' <summary>
    ''' Stores the shutdown auto-close option.
    ''' </summary>
    Private Sub CheckEdit84_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit84.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "autocloseatshutdown", CheckEdit84.Checked)
    End Sub

    ''' <summary>
    ''' Stores the restart auto-close option; like the others, it is skipped while FormIsLoading is
    ''' set.
    ''' </summary>
    Private Sub CheckEdit85_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit85.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "autocloseatrestart", CheckEdit85.Checked)
    End Sub

End Class
