' Handles the main form's CD-tray and shortcut option controls, and the public entry points that
' open, close, lock, unlock and browse optical drives. Option handlers stamp
' AuToHideToTrayLastTime, do nothing more while FormIsLoading is True, and otherwise write the
' value with SaveSetting under "Shutdown_Manager"; several then read it back to refresh cached
' state or re-register hotkeys. Drive actions turn a zero-based index into a CDROM from _drives
' and call _trayControl. The per-drive arrays drive_ejected, drive_locked, drive_closing and
' drive_timer are indexed one higher, so list index 0 uses slot 1. UI-driven drive actions bracket
' their work with affCDtrayMess("i") and affCDtrayMess("f"), while the remote_ methods make only
' the closing "f" call, and only when LastTray is True.
Imports System.ServiceProcess
Imports System.Net.Sockets
Imports System.Management
Imports System.Threading
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub CheckEdit87_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit87.CheckedChanged
        ' Nearly every handler here first stamps AuToHideToTrayLastTime with the current time,
        ' then returns early while FormIsLoading is True so that values pushed into controls
        ' during loading are not written back to the settings store.
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "autocloseathibern", CStr(CheckEdit87.Checked))
    End Sub

    Private Sub CheckEdit91_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit91.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "autocloseatss_start", CStr(CheckEdit91.Checked))
        ' The lock-at-start option (CheckEdit92) is usable only while close-at-start is checked;
        ' this runs only after loading, so the initial enabled state must be set elsewhere.
        CheckEdit92.Enabled = CheckEdit91.Checked
    End Sub

    Private Sub TimerCD_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCD.Tick
        ' Disables itself before calling lockatstart, so each enabling of TimerCD produces exactly
        ' one call.
        TimerCD.Enabled = False
        Call lockatstart()
    End Sub

    Private Sub CheckEdit90_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit90.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "autocloseatlogoff", CStr(CheckEdit90.Checked))
    End Sub

    Private Sub CheckEdit82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit82.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "autoclosebytimer", CStr(CheckEdit82.Checked))
    End Sub

    Private Sub SpinEdit12_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit12.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The spin value is stored as text; readers must convert it back with the same culture
        ' that CStr used.
        SaveSetting("Shutdown_Manager", "Options", "autoclosebytimer_delay", CStr(SpinEdit12.Value))
    End Sub

    Private Sub Label144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label144.Click

    End Sub

    Private Sub NotifyIcon3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon3.MouseDown
        AuToHideToTrayLastTime = Now
        ' A left click opens Form9 only when no loading, About display or shutdown is in progress;
        ' other buttons fall through untouched.
        If AppIsLoading_for_mem = True Then Exit Sub
        If AboutIsVisible = True Then Exit Sub
        If ShutdownStarted = True Then Exit Sub
        If e.Button = MouseButtons.Left Then
            Form9.Show()
            Form9.Activate()

        End If
    End Sub

    Private Sub SimpleButton84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton84.Click
        Form9.Show()
        Form9.Activate()
    End Sub

    Private Sub PanelControl54_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl54.Paint

    End Sub

    Private Sub Label146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label146.Click

    End Sub

    Private Sub CheckEdit92_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit92.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "autolockatss_start", CStr(CheckEdit92.Checked))
    End Sub

    Private Sub Label149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label149.Click

    End Sub

    Private Sub CheckEdit93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit93.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "enablesysshortcuts", CStr(CheckEdit93.Checked))
        PanelControl57.Enabled = CheckEdit93.Checked
        ini_register_system_keys(CBool(GetSetting("Shutdown_Manager", "Options", "enablesysshortcuts", CStr(False))))
    End Sub

    Private Sub CheckEdit94_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit94.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "enablesschedushortcuts", CStr(CheckEdit94.Checked))
        PanelControl58.Enabled = CheckEdit94.Checked
        ini_register_keys(CBool(GetSetting("Shutdown_Manager", "Options", "enablesschedushortcuts", CStr(True))))
    End Sub

    Private Sub PanelControl59_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl59.Paint

    End Sub

    Private Sub SimpleButton85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton85.Click
        AuToHideToTrayLastTime = Now

        ' Without any listed drive, SelectedIndex cannot address _drives, so the method returns
        ' before touching it.
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i", "")


        ' SelectedIndex is used directly; uxDrive_SelectedIndexChanged disables this button while
        ' it is -1.
        Dim cdrom As CDROM = _drives(uxDrive.SelectedIndex)

        ' Strips a "//./" prefix from the device path so Explorer gets a plain drive, e.g.
        ' "//./E:" becomes "E:".
        Dim folder As String = Replace(cdrom.DevicePath, "//./", "")


        Try
            ' Any failure to start Explorer is swallowed, so the closing affCDtrayMess("f") call
            ' below still runs.
            Process.Start("explorer.exe", folder)
        Catch ex As Exception

        End Try
        affCDtrayMess("f", "")
    End Sub

    Private Sub Label167_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label167.Click

    End Sub

    Private Sub uxDrive_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxDrive.DoubleClick
        ' close is always True here, so an ejected drive is always reloaded on double-click.
        Dim close As Boolean = True
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i", "")


        Dim cdrom As CDROM = _drives(uxDrive.SelectedIndex)
        'ejected or lock is disabled


        If drive_ejected(uxDrive.SelectedIndex + 1) = False Then
            If drive_locked(uxDrive.SelectedIndex + 1) = False Then
                _trayControl.Eject(cdrom.DevicePath)
                ' Records when the eject happened, in the same slot as the ejected flag.
                drive_timer(uxDrive.SelectedIndex + 1) = Now
                drive_ejected(uxDrive.SelectedIndex + 1) = True
            End If
        Else
            If close = True Then
                ' drive_closing is True only while LoadTray runs, then cleared together with the
                ' ejected flag.
                drive_closing(uxDrive.SelectedIndex + 1) = True
                _trayControl.LoadTray(cdrom.DevicePath)
                drive_closing(uxDrive.SelectedIndex + 1) = False
                drive_ejected(uxDrive.SelectedIndex + 1) = False
            End If
        End If
        affCDtrayMess("f", "")
    End Sub

    ''' <summary>
    ''' Same toggle as uxDrive_DoubleClick but for a caller-supplied zero-based cd_id instead of the
    ''' list selection; it is guarded only by the list having items, not by cd_id being in range of
    ''' _drives.
    ''' </summary>
    Public Sub remote_OpenTray(ByVal cd_id As Integer)
        Dim close As Boolean = True
        cd_id = cd_id
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        affCDtrayMess("i", "")


        Dim cdrom As CDROM = _drives(cd_id)
        'ejected Or lock Is disabled


        If drive_ejected(cd_id + 1) = False Then
            If drive_locked(cd_id + 1) = False Then
                _trayControl.Eject(cdrom.DevicePath)
                drive_timer(cd_id + 1) = Now
                drive_ejected(cd_id + 1) = True
            End If
        Else
            If close = True Then
                drive_closing(cd_id + 1) = True
                _trayControl.LoadTray(cdrom.DevicePath)
                drive_closing(cd_id + 1) = False
                drive_ejected(cd_id + 1) = False
            End If
        End If
        affCDtrayMess("f", "")
    End Sub


    Private Sub ComboBoxEdit22_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit22.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "TMagnets", CStr(ComboBoxEdit22.SelectedIndex))
        ' The saved combo index is scaled by 5: index 2 gives a dock scale of 10, and the default
        ' "3" would give 15.
        TrayControlDockScale = CInt(CDbl(GetSetting("Shutdown_Manager", "Options", "TMagnets", CStr(3))) * 5)
    End Sub

    Private Sub HScrollBar4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar4.ValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' Values above 100 are pulled back to 100; assigning Value raises ValueChanged again, and
        ' that second pass saves 100, so exiting here keeps the oversized value from being stored.
        If HScrollBar4.Value > 100 Then HScrollBar4.Value = 100 : Exit Sub


        ' The progress bar mirrors the slider so the chosen opacity is visible as a percentage.
        ProgressBarControl11.Position = HScrollBar4.Value
        SaveSetting("Shutdown_Manager", "Options", "DisplayTrayControlOpacity", CStr(HScrollBar4.Value))

        ' The opacity reaches Form9 while it is shown. If that fails, the saved value still stands.
        If Form9.Visible = True Then
            Try
                ' IniOpacity is called only while Form9 is visible; an exception just ends the
                ' handler after the value has been saved.
                Form9.IniOpacity(HScrollBar4.Value)
            Catch ex As Exception
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub CDTrayControlConfigureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDTrayControlConfigureToolStripMenuItem.Click
        Call TrayConfig()
    End Sub

    Public Sub TrayConfig()
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub

        ' Switches to the CD tray page and its third list entry before showing and restoring the
        ' form.
        XtraTabControl1.SelectedTabPage = XtraTabPage9
        ListBoxControl5.SelectedIndex = 2
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        ' AllowMovesSavings is turned on once the form is visible and normal-sized.
        AllowMovesSavings = True
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If

    End Sub

    Private Sub CheckedListBoxControl3_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl3.ItemCheck
        ' Rebuilds the tray-control slots and settings first, then activates shortcuts from the
        ' refreshed state.
        checkCD_Tray_Items()
        activate_sel_tray_shortcuts()
    End Sub
    Public Sub checkCD_Tray_Items()
        Dim cpt As Integer
        Dim cpt1 As Integer
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        If ShutdownStarted = True Then Exit Sub
        Try
            ' Clears the whole CD_Tray_Options section so keys for list positions that no longer
            ' exist do not linger; any error, e.g. when the section does not exist yet, is
            ' ignored.
            DeleteSetting("Shutdown_Manager", "CD_Tray_Options")
        Catch ex As Exception
        End Try
        ' At most four drives may be checked: a fifth check unchecks the currently selected item.
        If CheckedListBoxControl3.CheckedItems.Count > 4 Then
            CheckedListBoxControl3.Items(CheckedListBoxControl3.SelectedIndex).CheckState = CheckState.Unchecked
            Label146.Text = CheckedListBoxControl3.CheckedItems.Count & " - 4"
        End If


        Dim cdrom As CDROM
        cpt = 0
        cpt1 = 0

        ' Resets all six slots (0 to 5) before refilling them from the checked items.
        For cpt = 0 To 5
            T_Control_id_enabled(cpt) = False
            T_Control_id(cpt) = -1
            T_Control_id_letter(cpt) = ""
        Next

        For cpt = 0 To CheckedListBoxControl3.ItemCount - 1
            If CheckedListBoxControl3.GetItemChecked(cpt) = True Then
                ' Checked items fill slots from 1 upward, leaving slot 0 in its reset state: with
                ' items 0 and 2 checked, slot 1 gets id 0 and slot 2 gets id 2.
                cpt1 = (cpt1 + 1)

                T_Control_id_enabled(cpt1) = True

                T_Control_id(cpt1) = cpt

                ' Assumes the list items line up one-to-one with _drives, since the item index is
                ' used directly as the drive index.
                cdrom = _drives(cpt)


                Dim cdrom_1 As String = Replace(cdrom.DevicePath, "//./", "")

                ' Stores the bare drive string with the "//./" prefix removed, as elsewhere in
                ' this file.
                T_Control_id_letter(cpt1) = cdrom_1

            End If
            Label146.Text = CheckedListBoxControl3.CheckedItems.Count & " - 4"
            ' Every item's checked flag and display name are saved under its list position,
            ' whether or not it is checked.
            SaveSetting("Shutdown_Manager", "CD_Tray_Options", CStr(cpt), CStr(CheckedListBoxControl3.GetItemChecked(cpt)))
            SaveSetting("Shutdown_Manager", "CD_Tray_Options", "name_" & cpt, CStr(CheckedListBoxControl3.Items(cpt).ToString))
        Next
    End Sub

    Private Sub CheckedListBoxControl3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl3.SelectedIndexChanged

    End Sub

    Private Sub uxDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxDrive.SelectedIndexChanged
        ' The five drive action buttons are enabled only while a drive is selected, so their
        ' handlers can index _drives with SelectedIndex.
        If uxDrive.SelectedIndex = -1 Then
            SimpleButton76.Enabled = False
            SimpleButton77.Enabled = False
            SimpleButton78.Enabled = False
            SimpleButton79.Enabled = False
            SimpleButton85.Enabled = False
        End If

        If uxDrive.SelectedIndex <> -1 Then
            SimpleButton76.Enabled = True
            SimpleButton77.Enabled = True
            SimpleButton78.Enabled = True
            SimpleButton79.Enabled = True
            SimpleButton85.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Opens Explorer on the given zero-based drive without the affCDtrayMess bracket used by the
    ''' button handler.
    ''' </summary>
    Public Sub XploreT(ByVal cd_id As Integer)
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        Dim cdrom As CDROM = _drives(cd_id)
        Dim folder As String = Replace(cdrom.DevicePath, "//./", "")
        Try
            Process.Start("explorer.exe", folder)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub remote_OpenT(ByVal cd_id As Integer)
        cd_id = cd_id
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub

        Dim cdrom As CDROM = _drives(cd_id)
        ' Eject is issued whatever drive_locked says; the lock flag only decides whether the eject
        ' time and ejected flag are recorded.
        _trayControl.Eject(cdrom.DevicePath)
        If drive_locked(cd_id + 1) = False Then
            drive_timer(cd_id + 1) = Now
            drive_ejected(cd_id + 1) = True
        End If
        ' No matching affCDtrayMess("i") call is made here; the closing call depends on LastTray.
        If LastTray = True Then
            affCDtrayMess("f", "")
        End If


    End Sub

    Public Sub remote_CloseT(ByVal cd_id As Integer)
        cd_id = cd_id
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        Dim cdrom As CDROM = _drives(cd_id)
        ' Unconditionally loads the tray, holding drive_closing True only for the LoadTray call
        ' and then marking the drive not ejected.
        drive_closing(cd_id + 1) = True
        _trayControl.LoadTray(cdrom.DevicePath)
        drive_closing(cd_id + 1) = False
        drive_ejected(cd_id + 1) = False
        If LastTray = True Then
            affCDtrayMess("f", "")
        End If
    End Sub

    Public Sub remote_UnlockallT(ByVal cd_id As Integer)
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        Dim cdrom As CDROM = _drives(cd_id)
        ' Unlocks the physical tray and clears the remembered lock so later eject requests are
        ' honoured.
        _trayControl.UnLockTray(cdrom.DevicePath)
        drive_locked(cd_id + 1) = False
        ' Lets pending UI messages run before the optional affCDtrayMess("f") call.
        Application.DoEvents()
        If LastTray = True Then
            affCDtrayMess("f", "")
        End If

    End Sub

    Public Sub remote_LockallT(ByVal cd_id As Integer)
        AuToHideToTrayLastTime = Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        Dim cdrom As CDROM = _drives(cd_id)
        ' When "autocloseatlock" is set (default True), the tray is closed before locking, so a
        ' locked drive is also left closed and marked not ejected.
        If CBool(GetSetting("Shutdown_Manager", "Options", "autocloseatlock", CStr(True))) Then
            drive_closing(cd_id + 1) = True
            _trayControl.LoadTray(cdrom.DevicePath)
            drive_closing(cd_id + 1) = False
            drive_ejected(cd_id + 1) = False
        End If
        Application.DoEvents()
        ' Locking happens after the optional close; the DoEvents calls around it let the UI
        ' process messages between the drive operations.
        _trayControl.LockTray(cdrom.DevicePath)
        drive_locked(cd_id + 1) = True
        Application.DoEvents()
        If LastTray = True Then
            affCDtrayMess("f", "")
        End If
    End Sub

    ''' <summary>
    ''' Emits only the closing affCDtrayMess("f") call, for callers that need to finish a run of
    ''' remote_ tray operations themselves.
    ''' </summary>
    Public Sub resetatend()
        affCDtrayMess("f", "")
    End Sub

    Private Sub SimpleButton86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton86.Click
        show_shortcuts()
    End Sub

    Public Sub show_shortcuts()
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub

        XtraTabControl1.SelectedTabPage = XtraTabPage2
        ' Opens the shortcut options: fifth entry here, sixth in show_shortcuts_Activation;
        ' otherwise the two methods are identical.
        ListBoxControl2.SelectedIndex = 4
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True

        ' Form3 is shown modally only when admin protection exists, with the selection reset to 0
        ' first.
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
    Public Sub show_shortcuts_Activation()
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub

        XtraTabControl1.SelectedTabPage = XtraTabPage2
        ListBoxControl2.SelectedIndex = 5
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

    Private Sub SimpleButton87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton87.Click
        show_shortcuts()
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        show_shortcuts()
    End Sub

    Private Sub Label129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label129.Click

    End Sub

    Private Sub PanelControl42_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl42.Paint

    End Sub

    Private Sub SimpleButton88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton88.Click
        ' Only Yes continues to launch the Services console; No or a dialog with no result returns
        ' without doing anything.
        Dim result As DialogResult = MessageBox.Show("You can use the Windows Services configuration to enable the " & Chr(34) & "Messenger" & Chr(34) & " service if it doesn't start." & vbCrLf & vbCrLf & "Search for " & Chr(34) & "Messenger" & Chr(34) & " into the services list and set its startup type to manual or automatic if it is disabled." & vbCrLf & "Wait the end of process and then close the services window." & vbCrLf & vbCrLf & "You'll then be able to start the messenger service from Shutdown Scheduler..." & vbCrLf & vbCrLf & "Do you want to launch Windows services ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case result
            Case DialogResult.Yes
            Case DialogResult.No
                Exit Sub
            Case DialogResult.None
                Exit Sub
        End Select
        Try
            ' services.msc is started through the shell, and any failure to launch it is ignored.
            Process.Start("services.msc")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CheckEdit86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit86.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "ShowCDTrayInfo", CStr(CheckEdit86.Checked))
        ' Caches the just-saved value in show_cd_info so other code can read it without going back
        ' to the settings store.
        show_cd_info = CBool(GetSetting("Shutdown_Manager", "Options", "ShowCDTrayInfo", CStr(True)))

    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Form9.Show()
        Form9.Activate()
    End Sub

    Private Sub SimpleButton89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton89.Click
        ' These two buttons swap which of PanelControl56 and PanelControl61 is visible.
        PanelControl61.Visible = False
        PanelControl56.Visible = True
    End Sub

    Private Sub PanelControl61_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl61.Paint

    End Sub

    Private Sub SimpleButton90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton90.Click
        PanelControl56.Visible = False
        PanelControl61.Visible = True
    End Sub

    Private Sub XtraTabPage3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage3.Paint

    End Sub

    Private Sub Label156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label156.Click

    End Sub

    Private Sub PanelControl58_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl58.Paint

    End Sub

    Private Sub CheckEdit95_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit95.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "enablecdtrayshortcuts", CStr(CheckEdit95.Checked))
        ' The shortcut panel is usable only while the option is on, and the CD tray hotkeys are
        ' re-registered from the saved value; the system and scheduler checkboxes above do the
        ' same with their own keys.
        PanelControl62.Enabled = CheckEdit95.Checked
        ini_register_cdtray_keys(CBool(GetSetting("Shutdown_Manager", "Options", "enablecdtrayshortcuts", CStr(False))))
    End Sub


End Class
