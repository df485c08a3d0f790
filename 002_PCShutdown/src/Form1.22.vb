' Handles the main form's option controls, tray menu items, power-action buttons and tray-icon
' animation. Most option handlers first stamp AuToHideToTrayLastTime with the current time, then
' return early while FormIsLoading is True, and otherwise save the control's value as a string
' under "Shutdown_Manager", "Options". The same settings are later read back with GetSetting, as
' AffIcon does on each call. Standby and hibernate requests from the buttons and the tray menu all
' go to DirectActions_logs with the code "SB" or "H", and are ignored once ShutdownStarted is
' True. IniIcons must fill lbmpTemporaireIcon before AffIcon can show custom tray icons, which it
' takes from that array in groups of four frames per icon set.
Imports System.io
Imports DevExpress.XtraScheduler
Imports System.Net.Mail
Imports System.DirectoryServices
Imports System.security.principal
Imports System.ServiceProcess
Imports System.Management
Imports DevExpress.Utils
Imports System.Drawing.Drawing2D
Imports System.text
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports PC_Shutdown.Form1.SystemPowerInformation
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub CheckEdit56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit56.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        ' Changes that arrive while FormIsLoading is True are not saved, so filling the controls
        ' from stored settings during load does not write those same values back.
        If FormIsLoading = True Then Exit Sub
        DisplayExtClockUnreadNotes = CheckEdit56.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockUnreadNotes", CStr(DisplayExtClockUnreadNotes))

    End Sub

    Private Sub CheckEdit57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit57.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesWrapNotes", CStr(CheckEdit57.Checked))
        ' Checked sets NoWrap and unchecked sets Wrap. Because this runs after the loading guard,
        ' it does not change the list's wrapping while the form is loading.
        If CheckEdit57.Checked = True Then
            ListBoxControl4.Appearance.TextOptions.WordWrap = WordWrap.NoWrap
        End If
        If CheckEdit57.Checked = False Then
            ListBoxControl4.Appearance.TextOptions.WordWrap = WordWrap.Wrap
        End If

    End Sub

    ''' <summary>
    ''' The pressed key is identified by comparing the hash code of KeyChar with fixed values. The
    ''' checks run in order, and the first one that matches returns.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        AuToHideToTrayLastTime = Now ' ReGeneration
        If PanelControl35.Visible = True And e.KeyChar.GetHashCode = 1245203 Then ' CTRL+S
            ' Ctrl+S is consumed whenever the note editor panel is visible, but it only sends when
            ' the send button itself is visible and enabled. This way the shortcut cannot send
            ' while the button is unavailable.
            If SimpleButton48.Visible = True And SimpleButton48.Enabled = True Then SendAfterSubmit()
            Return
        End If

        ' Escape only counts while SimpleButton45 reads "Cancel", meaning a note is being edited.
        ' It clears the title and body before StartNewNote runs.
        If PanelControl35.Visible = True And SimpleButton45.Text = "Cancel" And e.KeyChar.GetHashCode = 1769499 Then ' ESC
            AuToHideToTrayLastTime = Now ' ReGeneration
            TextEdit17.Text = ""
            MemoEdit2.Text = ""
            StartNewNote()
            Return
        End If

        ' Ctrl+N only counts while the editor panel is hidden, one of the two list panels is
        ' showing, and the button reads "New note".
        If PanelControl35.Visible = False And (PanelControl34.Visible = True Or PanelControl36.Visible = True) And SimpleButton45.Text = "New note" And e.KeyChar.GetHashCode = 917518 Then ' CTRL+N
            AuToHideToTrayLastTime = Now ' ReGeneration
            TextEdit17.Text = ""
            MemoEdit2.Text = ""
            StartNewNote()
            Return
        End If

    End Sub

    Private Sub SimpleButton55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton55.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        ExportNoteAtUserLocation()
    End Sub

    Private Sub SimpleButton57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton57.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        Dim dial As DialogResult
        ' The check comes before the dialog, so no confirmation is shown once a shutdown is under
        ' way.
        If ShutdownStarted = True Then Exit Sub
        dial = MessageBox.Show("Do you confirm you want to standby now ?", _
                        "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' Only Yes falls through to the action. No, or a dialog closed without an answer, leaves
        ' the method.
        Select Case dial
            Case 6 'Yes
            Case 7 'No
                Exit Sub
            Case 0 'None
                Exit Sub
        End Select
        ' "SB" is the same code that the tray Standby item sends, but the tray item skips this
        ' confirmation.
        DirectActions_logs("SB")
    End Sub

    Private Sub SimpleButton56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton56.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        Dim dial As DialogResult
        If ShutdownStarted = True Then Exit Sub
        dial = MessageBox.Show("Do you confirm you want to hibernate now ?" & vbNewLine & vbNewLine & "Attention, the hibernation mode must be enabled in the power options otherwise it will only standby.", _
                        "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case dial
            Case 6 'Yes
            Case 7 'No
                Exit Sub
            Case 0 'None
                Exit Sub
        End Select
        ' "H" is also sent by the tray Hibernate item, which skips the confirmation.
        DirectActions_logs("H")
    End Sub

    Private Sub SimpleButton58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton58.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        Try
            ' Opens the Windows Power Options control panel. A failure to launch it is ignored.
            Process.Start("Powercfg.cpl")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' This handler does not refresh AuToHideToTrayLastTime. The two Ifs below are complementary,
    ''' so LoadDays runs exactly once, with True only when "Hibernate" is selected.
    ''' </summary>
    Private Sub ComboBoxEdit11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "LastManualTimer", CStr(ComboBoxEdit11.SelectedItem))
        If ComboBoxEdit11.SelectedItem <> "Hibernate" Then LoadDays(False)
        If ComboBoxEdit11.SelectedItem = "Hibernate" Then LoadDays(True)
    End Sub

    Private Sub CheckEdit58_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit58.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DisableRestoring", CStr(CheckEdit58.Checked))
        ' The summaries are rebuilt after saving so that they reflect the new DisableRestoring
        ' value.
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    ''' <summary>
    ''' Unlike the hibernate button, this tray item acts at once, without a confirmation dialog.
    ''' </summary>
    Private Sub HibernateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HibernateToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        If ShutdownStarted = True Then Exit Sub
        DirectActions_logs("H")
    End Sub

    Private Sub StandbyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandbyToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        If ShutdownStarted = True Then Exit Sub
        DirectActions_logs("SB")
    End Sub

    Private Sub CheckEdit59_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit59.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(CheckEdit59.Checked))
        ' The icon-set combo is only usable when the default icon is turned off.
        ComboBoxEdit17.Enabled = Not CheckEdit59.Checked
    End Sub

    ''' <summary>
    ''' Builds one Icon per image in ImageCollection3, grouped four frames per entry of
    ''' ComboBoxEdit17. Each icon is stored at index frame + entry * 4, so entry 2, frame 3 lands at
    ''' index 11. The array grows with ReDim Preserve and ends at Items.Count * 4 elements, so
    ''' ImageCollection3 must hold at least that many images.
    ''' </summary>
    Public Sub IniIcons()
        Dim bmp As Bitmap = Nothing
        Dim resindex As Integer = 0
        Dim CountIcons As Integer = 0
        For resindex = 0 To ComboBoxEdit17.Properties.Items.Count - 1
            For CountIcons = 0 To 3
                ReDim Preserve lbmpTemporaireIcon(CountIcons + resindex * 4)
                bmp = ImageCollection3.Images(CountIcons + resindex * 4)
                ' GetHicon creates a native icon handle from the bitmap, and Icon.FromHandle wraps
                ' that handle.
                lbmpTemporaireIcon(CountIcons + resindex * 4) = Icon.FromHandle(bmp.GetHicon)
            Next
        Next
        bmp.Dispose()
    End Sub

    Public Sub AffIcon()
        ' DisplayingIconNow stops a second call from running while one is still drawing. Every
        ' exit path below clears it again.
        If DisplayingIconNow = True Then Exit Sub
        DisplayingIconNow = True
        Try
            ' And binds tighter than Or, so this reads as (both scheduler flags off) Or (animation
            ' off). It selects the static icon. Stored settings are the strings "True"/"False",
            ' and comparing them with a Boolean converts them.
            If SchedulerEnabled = False And SchedulerEnabledByTimer = False Or GetSetting("Shutdown_Manager", "Options", "AnimateIcon", CStr(True)) = False Then
                If SchedulerEnabled = False And SchedulerEnabledByTimer = False And GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = True Then NotifyIcon1.Icon = My.Resources.s0_off
                If (SchedulerEnabled = True Or SchedulerEnabledByTimer = True) And GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = True Then NotifyIcon1.Icon = My.Resources.s0
                If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = False Then
                    ' With custom icons and the scheduler on, the static icon is frame 0 of the
                    ' chosen set. For set 1 that is array index 4.
                    If SchedulerEnabled = True Or SchedulerEnabledByTimer = True Then NotifyIcon1.Icon = lbmpTemporaireIcon(0 + ComboBoxEdit17.SelectedIndex * 4)
                    If SchedulerEnabled = False And SchedulerEnabledByTimer = False Then NotifyIcon1.Icon = My.Resources.s0_off
                End If

                If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = True Then PictureEdit1.Image = My.Resources.sc0.ToBitmap
                If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = True Then PictureEdit11.Image = My.Resources.sc0.ToBitmap
                If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = False Then
                    ' The form's picture boxes are only updated when the window is not minimized.
                    ' The tray icon is updated either way.
                    If WindowState <> FormWindowState.Minimized Then PictureEdit1.Image = ImageCollection3.Images(0 + ComboBoxEdit17.SelectedIndex * 4)
                    If WindowState <> FormWindowState.Minimized Then PictureEdit11.Image = ImageCollection3.Images(0 + ComboBoxEdit17.SelectedIndex * 4)
                End If
                ' The frame counter is reset so that animation starts from frame 0 when it
                ' resumes.
                If IcSelection >= 3 Then IcSelection = -1
                DisplayingIconNow = False

                Exit Sub
            End If


            If (SchedulerEnabled = True Or SchedulerEnabledByTimer = True) And GetSetting("Shutdown_Manager", "Options", "AnimateIcon", CStr(True)) = True Then
                ' Out-of-range values are clamped to -1 before the increment, so each call
                ' advances one frame through 0, 1, 2, 3. The reset below then returns it to -1.
                If IcSelection < -1 Or IcSelection >= 4 Then IcSelection = -1
                IcSelection = IcSelection + 1
                ' Default frames run in reverse resource order: frame 0 shows s3/sc3, 1 shows s2,
                ' 2 shows s1 and 3 shows s0.
                If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = True Then
                    If IcSelection = 1 Then
                        NotifyIcon1.Icon = My.Resources.s2
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit1.Image = My.Resources.sc2.ToBitmap
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit11.Image = My.Resources.sc2.ToBitmap
                    ElseIf IcSelection = 2 Then
                        NotifyIcon1.Icon = My.Resources.s1
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit1.Image = My.Resources.sc1.ToBitmap
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit11.Image = My.Resources.sc1.ToBitmap
                    ElseIf IcSelection = 3 Then
                        NotifyIcon1.Icon = My.Resources.s0
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit1.Image = My.Resources.sc0.ToBitmap
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit11.Image = My.Resources.sc0.ToBitmap
                    ElseIf IcSelection = 0 Then
                        NotifyIcon1.Icon = My.Resources.s3
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit1.Image = My.Resources.sc3.ToBitmap
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit11.Image = My.Resources.sc3.ToBitmap
                    End If

                Else
                    If GetSetting("Shutdown_Manager", "Options", "DefaultIcon", CStr(True)) = False Then
                        ' Custom frames come from ImageCollection3 at IcSelection + set * 4. For
                        ' example, set 1 at frame 2 uses image 6.
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit1.Image = ImageCollection3.Images(IcSelection + ComboBoxEdit17.SelectedIndex * 4)
                        If Not WindowState = FormWindowState.Minimized Then PictureEdit11.Image = ImageCollection3.Images(IcSelection + ComboBoxEdit17.SelectedIndex * 4)
                        ' If lbmpTemporaireIcon has no entry at that index, for example because
                        ' IniIcons has not run, the tray falls back to the default s0 icon.
                        Try
                            NotifyIcon1.Icon = lbmpTemporaireIcon(IcSelection + ComboBoxEdit17.SelectedIndex * 4)
                        Catch ex As Exception
                            NotifyIcon1.Icon = My.Resources.s0
                        End Try
                    End If
                End If
                If IcSelection >= 3 Then IcSelection = -1
            End If
        Catch ex As Exception
            ' Any failure restarts the animation at its first frame and releases the re-entrancy
            ' flag.
            IcSelection = -1
            DisplayingIconNow = False
        End Try
        DisplayingIconNow = False
    End Sub

    Private Sub CheckEdit60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit60.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "AnimateIcon", CStr(CheckEdit60.Checked))
    End Sub

    Private Sub ComboBoxEdit17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ' The last combo entry cannot stay selected and is replaced by the one before it. Setting
        ' SelectedIndex here raises this event again, but that second pass does not hit this
        ' branch. This runs before the loading guard, so it also applies to values restored at
        ' load.
        If ComboBoxEdit17.SelectedIndex = ComboBoxEdit17.Properties.Items.Count - 1 Then
            ComboBoxEdit17.SelectedIndex = ComboBoxEdit17.Properties.Items.Count - 2
        End If
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "UserDefaultIcon", CStr(ComboBoxEdit17.SelectedIndex))
    End Sub

    Private Sub SimpleButton59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton59.Click
        ' Both of these buttons hide GroupBox2 and reset SimpleButton65's caption. They differ
        ' only in whether GroupBox1 ends up hidden or shown.
        GroupBox2.Visible = False
        SimpleButton65.Text = "Show Turn Off Monitor Options"
        GroupBox1.Visible = False
    End Sub

    Private Sub SimpleButton60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton60.Click
        GroupBox2.Visible = False
        SimpleButton65.Text = "Show Turn Off Monitor Options"
        GroupBox1.Visible = True
    End Sub

    Private Sub CheckEdit61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit61.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DispHibern", CStr(CheckEdit61.Checked))
        ' The tray Hibernate item is enabled to match this option, but only when the user changes
        ' it after load.
        HibernateToolStripMenuItem.Enabled = CheckEdit61.Checked
    End Sub

    Private Sub CheckEdit62_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit62.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DispStandby", CStr(CheckEdit62.Checked))
        ' The tray Standby item follows this option in the same way.
        StandbyToolStripMenuItem.Enabled = CheckEdit62.Checked
    End Sub

    Private Sub CheckEdit63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit63.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        ' The field is updated before saving so that the summaries refreshed next use the new
        ' value.
        ForceShutdownHS = CheckEdit63.Checked
        SaveSetting("Shutdown_Manager", "Options", "ForceShutdownHS", CStr(ForceShutdownHS))
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    Private Sub CheckEdit64_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit64.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        ' This option is only persisted here. Nothing else changes immediately.
        SaveSetting("Shutdown_Manager", "Options", "Segsp_cancel", CStr(CheckEdit64.Checked))
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        ' As for the website link: with no mail program to open the address, the click does nothing.
        On Error Resume Next
        Process.Start("mailto:" & "support@vendor.example")
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        On Error Resume Next
        ' Launch errors are ignored, so a missing browser association makes the click do nothing.
        Process.Start("http://www.vendor.example/")
    End Sub

    Private Sub SimpleButton61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton61.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        ' Form6 is opened only when SS_Calendar_Visible is False. Each call creates a new
        ' instance. Two tray menu items below repeat this same check.
        If SS_Calendar_Visible = True Then Exit Sub
        Dim gest As New Form6
        gest.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        If SS_Calendar_Visible = True Then Exit Sub
        Dim gest As New Form6
        gest.Show()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        Try
            ' Starts the Windows volume mixer without waiting for it to exit. A launch failure is
            ' swallowed.
            Shell("sndvol32.exe", vbNormalFocus, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        If SS_Calendar_Visible = True Then Exit Sub
        Dim gest As New Form6
        gest.Show()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        On Error Resume Next
        ' This does the same as the Power Options button, using On Error Resume Next instead of
        ' Try/Catch.
        Process.Start("Powercfg.cpl")
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        On Error Resume Next
        ' "shutdown /i" opens the Windows remote shutdown dialog.
        Process.Start("Shutdown", "/i")
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        On Error Resume Next
        ' Opens a command prompt window with focus and does not wait for it.
        Shell("cmd.exe", AppWinStyle.NormalFocus, False)
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        On Error Resume Next
        ' The relative path "Help.mht" is handed to the shell, which opens it with its associated
        ' program. Any failure is ignored.
        Process.Start("Help.mht")
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' TurnOff is reached from this menu item, ToolStripMenuItem12 and SimpleButton62. None of
        ' them checks ShutdownStarted.
        TurnOff()
    End Sub

    Private Sub SimpleButton62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton62.Click
        TurnOff()
    End Sub

    Private Sub CheckEdit65_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit65.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor", CStr(CheckEdit65.Checked))
        ' The duration spinner and CheckEdit67 can only be edited while the delayed turn-off
        ' option is on.
        SpinEdit9.Enabled = CheckEdit65.Checked
        CheckEdit67.Enabled = CheckEdit65.Checked
    End Sub

    Private Sub SpinEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit9.EditValueChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        ' The value is stored with CStr, so the saved string follows the current culture's number
        ' format.
        SaveSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Duration", CStr(SpinEdit9.Value))
    End Sub

    Private Sub CheckEdit66_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit66.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DispTurnOffMonitor", CStr(CheckEdit66.Checked))
        ' Both tray menu entries that call TurnOff follow this one option.
        ToolStripMenuItem11.Enabled = CheckEdit66.Checked
        ToolStripMenuItem12.Enabled = CheckEdit66.Checked
    End Sub

    Private Sub CheckEdit67_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit67.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Visible", CStr(CheckEdit67.Checked))
    End Sub

    Private Sub CheckEdit68_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit68.CheckedChanged
        AuToHideToTrayLastTime = Now ' ReGeneration
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "SystrayIconVisible", CStr(CheckEdit68.Checked))
        ' The field, the stored setting and the tray icon's visibility are all kept in step.
        SystrayIconVisible = CheckEdit68.Checked
        NotifyIcon1.Visible = SystrayIconVisible

    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        TurnOff()
    End Sub

    Private Sub SimpleButton63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton63.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        ' Jumps straight to the third tab page and selects entry 8 of its list.
        XtraTabControl1.SelectedTabPage = XtraTabPage3
        ListBoxControl1.SelectedIndex = 8
    End Sub

    Private Sub SimpleButton64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton64.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        ' Jumps to the second tab page and selects the first entry of its list.
        XtraTabControl1.SelectedTabPage = XtraTabPage2
        ListBoxControl2.SelectedIndex = 0
    End Sub

    Private Sub ProgressBarControl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl9.Click
        AuToHideToTrayLastTime = Now ' ReGeneration
        ' Checking_CPU_Temp stays True while the unit is switched and the reading is refreshed,
        ' and is cleared afterwards.
        Checking_CPU_Temp = True
        ProgressBarControl9.Position = 0
        ' The stored unit flag is flipped between "True" and "False". Any other stored string
        ' matches neither case and is left as it is.
        Select Case GetSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
            Case CStr(True)
                SaveSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(False))
            Case CStr(False)
                SaveSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
        End Select
        ' The unit is re-read from the setting just written, then the temperature is sampled again
        ' so that the bar, reset to 0 above, shows the new unit.
        IniCPUTemp_Unit()
        CheckCPU_Temp()
        Checking_CPU_Temp = False
    End Sub

End Class
