' Form1's settings-page handlers live here, and most of them follow one pattern: stamp
' modMain.AuToHideToTrayLastTime with the current time, return early while FormIsLoading is set,
' then write the control's value with SaveSetting under "Shutdown_Manager"/"Options" and often
' mirror it into a modMain field. The password section is driven by three text boxes: they feed
' CheckForNewPassword, which enables SimpleButton36, and the button's click verifies through
' modMain, calls CreateProtection, logs and resets the boxes. The password boxes rely on call
' order, because each KeyPress sets the shared modMain.WrongVal flag and the following
' EditValueChanging consumes it to cancel the edit. The clock options reach Form4 through
' IniOptions, IniPicture or IniOpacity only while DisplayExtClock is true. Resize and ManageTime
' switch Timer2 between 500 ms and MainInterval.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form1 Load/Close/ShowTooltips/SystrayIcon"


    ''' <summary>
    ''' The timestamp is refreshed before the loading check, so even a change made during load
    ''' counts as activity. After load the protection flag is saved under the key "Segsp" and
    ''' logged. SimpleButton36_Click also sets CheckEdit31.Checked, which runs this handler when the
    ''' value actually changes.
    ''' </summary>
    Private Sub CheckEdit31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit31.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.SettingsProtected = CheckEdit31.Checked
        SaveSetting("Shutdown_Manager", "Options", "Segsp", SettingsProtected)
        ' Only one of the two log lines runs for a given value. LoadLogs then refreshes the
        ' displayed log after the write.
        If modMain.SettingsProtected = False Then SaveLogs("Password protection turned Off")
        If modMain.SettingsProtected = True Then SaveLogs("Password protection turned On")
        LoadLogs()
    End Sub

#End Region

#Region "Password Protection Code"


    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now
        CheckForNewPassword()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now
        CheckForNewPassword()
    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now
        CheckForNewPassword()
    End Sub

    ''' <summary>
    ''' Decides only whether SimpleButton36 is enabled and never compares the two new-password
    ''' boxes; a mismatch is caught on click. With protection present, only the current-password box
    ''' TextEdit8 must be non-empty. Without protection, both the new and confirmation boxes must be
    ''' non-empty, so TextEdit9 "abc" with an empty TextEdit10 leaves the button disabled.
    ''' </summary>
    Public Sub CheckForNewPassword()
        ' CheckProtection runs first so that Admin_Protection_Exists reflects the current state
        ' before it is read.
        modMain.CheckProtection()
        If modMain.Admin_Protection_Exists Then
            If TextEdit8.Text <> "" Then
                SimpleButton36.Enabled = True
            Else
                SimpleButton36.Enabled = False
            End If
        Else
            If TextEdit9.Text <> "" And TextEdit10.Text <> "" Then
                SimpleButton36.Enabled = True
            Else
                SimpleButton36.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' The order of steps matters here. When protection exists, the current password must verify
    ''' before the new/confirm pair is compared. When none exists, only the pair is compared. Both
    ''' paths then reach CreateProtection with TextEdit9 as the new password.
    ''' </summary>
    Private Sub SimpleButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton36.Click
        modMain.AuToHideToTrayLastTime = Now
        Dim password_change As Boolean = False
        modMain.CheckProtection()
        If modMain.Admin_Protection_Exists Then
            ' VerifyPassword is called for its effect on Admin_Protection_Matches, which the next
            ' line reads.
            modMain.VerifyPassword(Me.TextEdit8.Text)
            If modMain.Admin_Protection_Matches = False Then
                MessageBox.Show("Change password denied." & vbNewLine & "Wrong user password.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                modMain.SaveLogs("Password change denied due to wrong password")
                LoadLogs()
                Exit Sub
            End If
            ' Setting password_change only on this path is what lets the logging after
            ' CreateProtection tell a change or removal apart from a first-time creation, which is
            ' logged before CreateProtection runs.
            If Me.TextEdit9.Text <> Me.TextEdit10.Text Then
                MessageBox.Show("The password confirmation does not match.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                password_change = True
            End If
        Else
            If Me.TextEdit9.Text <> Me.TextEdit10.Text Then
                MessageBox.Show("The password confirmation does not match.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            modMain.SaveLogs("New password successfully created")
            LoadLogs()
        End If
        ' Empty new and confirmation boxes pass the equality check, so the value passed can be
        ' empty.
        modMain.CreateProtection(Me.TextEdit9.Text)
        ' Protection is re-read after creation, so the "changed" versus "removed" log below
        ' depends on what CheckProtection reports now, not on what was typed.
        modMain.CheckProtection()
        ' Setting the check box raises CheckEdit31_CheckedChanged, which saves "Segsp" and logs
        ' "turned On" if the box was unchecked.
        If modMain.Admin_Protection_Exists Then CheckEdit31.Checked = True
        If password_change Then
            If modMain.Admin_Protection_Exists Then
                modMain.SaveLogs("Password successfully changed")
                LoadLogs()
            Else
                modMain.SaveLogs("Password successfully removed")
                LoadLogs()
            End If
        End If
        ' Clearing the three boxes raises their EditValueChanged handlers, and each calls
        ' CheckForNewPassword, which disables SimpleButton36 again.
        NewProtection()
        Me.TextEdit8.Text = ""
        Me.TextEdit9.Text = ""
        Me.TextEdit10.Text = ""
        Me.TextEdit3.Focus()
    End Sub

    Public Sub ExternalProtection()
        Me.PanelControl24.Visible = False
    End Sub


    ''' <summary>
    ''' Runs after TextEdit9_KeyPress for the same keystroke. The flag is cleared before anything
    ''' else, so one bad key rejects exactly one edit. WrongCharTyped(1) is called, and cancelling
    ''' keeps the character out of the text.
    ''' </summary>
    Private Sub TextEdit9_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles TextEdit9.EditValueChanging
        On Error Resume Next
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        If modMain.WrongVal = True Then
            modMain.WrongVal = False
            modMain.WrongCharTyped(1)
            e.Cancel = True
            ' Because the edit was cancelled, the caret goes to the end of the unchanged text.
            Me.TextEdit9.Select(Len(Me.TextEdit9.Text), 0)
        End If

    End Sub

    ''' <summary>
    ''' Any character that is neither a letter/digit nor a control character (such as backspace)
    ''' raises WrongVal. For example, "#" is flagged, while "a", "7" or backspace pass. The flag is
    ''' shared with TextEdit10.
    ''' </summary>
    Private Sub TextEdit9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        modMain.AuToHideToTrayLastTime = Now
        If Not Char.IsLetterOrDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            On Error Resume Next
            modMain.WrongVal = True
        End If
    End Sub

    ''' <summary>
    ''' Same consume-and-cancel step as TextEdit9_EditValueChanging, using the same shared WrongVal
    ''' flag, so a flag left set by either box is consumed by whichever box changes next.
    ''' </summary>
    Private Sub TextEdit10_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles TextEdit10.EditValueChanging
        On Error Resume Next
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        If modMain.WrongVal = True Then
            modMain.WrongVal = False
            modMain.WrongCharTyped(1)
            e.Cancel = True
            Me.TextEdit10.Select(Len(Me.TextEdit10.Text), 0)
        End If

    End Sub

    ''' <summary>
    ''' Same filter as TextEdit9_KeyPress, feeding TextEdit10_EditValueChanging.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        modMain.AuToHideToTrayLastTime = Now
        If Not Char.IsLetterOrDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            On Error Resume Next
            modMain.WrongVal = True
        End If
    End Sub

#End Region

#Region "CheckEdit33_CheckedChanged "

    ''' <summary>
    ''' The stored value is twice the spin value, rounded by CInt, which rounds halves to even. So
    ''' 2.5 gives 5, and 1.25 gives 2.5, which becomes 2.
    ''' </summary>
    Private Sub SpinEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit8.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        RAMAverageToLog = CInt(SpinEdit8.Value * 2)
        SaveSetting("Shutdown_Manager", "Options", "RAMAverageToLog", RAMAverageToLog)
    End Sub

    Private Sub ProgressBarControl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl6.Click
        modMain.AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub

    ''' <summary>
    ''' Toggles RAMAverageAsInteger and persists it. The progress bar, Label76 and PanelControl29
    ''' clicks all call it, so a click on any of them flips the flag once.
    ''' </summary>
    Public Sub AffAverageDecimals()
        modMain.AuToHideToTrayLastTime = Now
        If RAMAverageAsInteger Then
            RAMAverageAsInteger = False
        ElseIf RAMAverageAsInteger = False Then
            RAMAverageAsInteger = True
        End If
        SaveSetting("Shutdown_Manager", "Options", "RAMAverageAsInteger", RAMAverageAsInteger)
    End Sub

    Private Sub Label76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label76.Click
        modMain.AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub

    Private Sub PanelControl29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl29.Click
        modMain.AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "WMagnets", ComboBoxEdit12.SelectedIndex)
        ' The index is read back from settings rather than taken from the control, then multiplied
        ' by 5. Index 2 gives 10, and a missing value defaults to 3, giving 15.
        modMain.DockScale = (GetSetting("Shutdown_Manager", "Options", "WMagnets", 3)) * 5
    End Sub

    ''' <summary>
    ''' Maximized as well as minimized count as not Normal here, so both hide the group boxes and
    ''' PanelControl38 and start TimerIniRam. Returning to Normal calls ManageTime(0), which puts
    ''' Timer2 back at 500 ms. The list selections are cleared on every resize after load.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If FormIsLoading Then Exit Sub
        If BETA_VERSION_Debug Then MessageBox.Show("Debug #B1", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        On Error Resume Next
        Me.CheckedListBoxControl3.SelectedIndex = -1
        Me.uxDrive.SelectedIndex = -1
        If Me.WindowState <> FormWindowState.Normal Then
            Me.GroupBox1.Visible = False
            Me.GroupBox2.Visible = False
            Me.SimpleButton65.Text = "Show Turn Off Monitor Options"
            Me.PanelControl38.Visible = False
            Me.TimerIniRam.Enabled = True
        Else
            ManageTime(0)
        End If
        ' The balloon tip is shown at most once. The flag is saved only after the tip is actually
        ' shown, so a minimize while the tray icon is hidden leaves the flag false and the tip can
        ' still appear later.
        If Me.WindowState = FormWindowState.Minimized And CBool(GetSetting("Shutdown_Manager", "Options", "BalloonDisplayed", False)) = False Then
            If SystrayIconVisible Then
                Me.NotifyIcon1.ShowBalloonTip(25000)
                SaveSetting("Shutdown_Manager", "Options", "BalloonDisplayed", True)
            End If
        End If
        ' FlushMemory runs on every resize once loading has finished, whatever the window state.
        modMain.FlushMemory()
        If BETA_VERSION_Debug Then MessageBox.Show("Debug #B1end", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub


    ''' <summary>
    ''' Moves Timer2 to the reduced interval only when all of these hold: the smart option is on
    ''' (default True), TimerIniRam is not running, and the form is either not Normal or hidden. The
    ''' interval check skips the call when Timer2 is already at MainInterval.
    ''' </summary>
    Public Sub CheckManageTime()
        If FormIsLoading Then Exit Sub
        If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) Then
            If Not Me.TimerIniRam.Enabled Then
                If Me.WindowState <> FormWindowState.Normal Or Me.Visible = False Then
                    If Me.Timer2.Interval <> MainInterval Then
                        ManageTime(1)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' An argument of 0 always gives 500 ms. Any other value gives MainInterval only when the smart
    ''' option is on and WaitingForAverage is False; otherwise it stays at 500 ms. For example,
    ''' ManageTime(1) with the option on and WaitingForAverage True keeps 500.
    ''' </summary>
    Public Sub ManageTime(ByVal Status_Is_Reduced As Integer)
        If Status_Is_Reduced = 0 Then
            Me.Timer2.Interval = 500
        Else
            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", True)) Then
                If WaitingForAverage Then
                    Me.Timer2.Interval = 500
                End If
                If WaitingForAverage = False Then
                    Me.Timer2.Interval = MainInterval
                End If
            Else
                Me.Timer2.Interval = 500
            End If
        End If
    End Sub
#End Region

#Region "CheckEdit32_CheckedChanged"
    ''' <summary>
    ''' Saves the flag, shows or closes Form4 to match it, and keeps the tray menu item's check mark
    ''' in step with the check box.
    ''' </summary>
    Private Sub CheckEdit32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit32.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClock = CheckEdit32.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClock", modMain.DisplayExtClock)
        If modMain.DisplayExtClock Then Form4.Show()
        If modMain.DisplayExtClock = False Then Form4.Close()
        ShutdownSchedulerClockToolStripMenuItem.Checked = modMain.DisplayExtClock
    End Sub


    Private Sub ComboBoxEdit15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit15.SelectedIndexChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "CMagnets", ComboBoxEdit15.SelectedIndex)
        ' Same read-back-and-multiply scheme as the window setting above: the saved index times 5,
        ' with 3 as the default.
        modMain.ClockDockScale = (GetSetting("Shutdown_Manager", "Options", "CMagnets", 3)) * 5
    End Sub

    ''' <summary>
    ''' Bold1 through Bold4 are only written to settings, with no modMain field. Form4.IniOptions is
    ''' then called so an open clock picks up the change.
    ''' </summary>
    Private Sub CheckEdit40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit40.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Bold1", CheckEdit40.Checked)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    Private Sub CheckEdit41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit41.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Bold2", CheckEdit41.Checked)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    Private Sub CheckEdit37_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit37.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Bold3", CheckEdit37.Checked)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    Private Sub CheckEdit38_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit38.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Bold4", CheckEdit38.Checked)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    ''' <summary>
    ''' DateFormat is saved on every edit, and Form4 is not refreshed here.
    ''' </summary>
    Private Sub TextEdit11_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DateFormat", TextEdit11.Text)
    End Sub

    Private Sub CheckEdit33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit33.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClockDay = CheckEdit33.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockDay", modMain.DisplayExtClockDay)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    Private Sub CheckEdit34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit34.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClockDate = CheckEdit34.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockDate", modMain.DisplayExtClockDate)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    Private Sub CheckEdit35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit35.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClockPicture = CheckEdit35.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockPicture", modMain.DisplayExtClockPicture)
        If modMain.DisplayExtClock Then Form4.IniOptions()
        ' The picture option also re-applies the current picture selection, not just the options.
        If modMain.DisplayExtClock Then Form4.IniPicture(ComboBoxEdit14.SelectedIndex)
    End Sub


    ''' <summary>
    ''' Resets the clock options by assigning to the controls. Each assignment that actually changes
    ''' a value raises that control's handler, which saves the setting and refreshes Form4, so the
    ''' defaults persist through the normal paths.
    ''' </summary>
    Private Sub SimpleButton42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton42.Click
        Me.CheckEdit42.Checked = True
        Me.CheckEdit43.Checked = False
        Me.CheckEdit40.Checked = True
        Me.CheckEdit41.Checked = True
        Me.CheckEdit37.Checked = True
        Me.CheckEdit38.Checked = True
        Me.TextEdit11.Text = "d MMM yyyy"
        Me.CheckEdit33.Checked = True
        Me.CheckEdit34.Checked = True
        Me.CheckEdit35.Checked = True
        Me.CheckEdit39.Checked = True
        Me.ComboBoxEdit14.SelectedIndex = 2
        Me.ComboBoxEdit13.SelectedIndex = 0
        Me.ComboBoxEdit15.SelectedIndex = 3
        Me.HScrollBar3.Value = 100
        Me.CheckEdit36.Checked = True
    End Sub

    Private Sub HScrollBar3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar3.ValueChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        ' A value above 100 is set back to 100. That assignment raises this handler again, and the
        ' nested call saves 100, so the outer call just returns; for example, 110 is stored as
        ' 100.
        If Me.HScrollBar3.Value > 100 Then
            Me.HScrollBar3.Value = 100
            Exit Sub
        End If
        Me.ProgressBarControl8.Position = Me.HScrollBar3.Value
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockOpacity", Me.HScrollBar3.Value)
        If DisplayExtClock Then
            ' Errors from Form4.IniOpacity are swallowed after the setting has already been saved.
            Try
                Form4.IniOpacity(Me.HScrollBar3.Value)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit14.SelectedIndexChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockSelectedPic", ComboBoxEdit14.SelectedIndex)
        If modMain.DisplayExtClock Then Form4.IniPicture(ComboBoxEdit14.SelectedIndex)
        ' Only picture index 0 enables the change-frequency combo. Index 1 is the one paired with
        ' the custom picture path chosen below.
        If ComboBoxEdit14.SelectedIndex = 0 Then Me.ComboBoxEdit13.Enabled = True
        If ComboBoxEdit14.SelectedIndex <> 0 Then Me.ComboBoxEdit13.Enabled = False
    End Sub

    Private Sub ComboBoxEdit13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit13.SelectedIndexChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockChangePicFrequency", ComboBoxEdit13.SelectedIndex)
    End Sub

    ''' <summary>
    ''' On OK the path is saved and index 1 is selected, which raises ComboBoxEdit14's handler to
    ''' save the index and, if the clock is shown, load the picture. If that step fails, the saved
    ''' path is cleared and the exception is rethrown to the outer handler, which shows its message.
    ''' </summary>
    Private Sub SimpleButton41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton41.Click

        Dim filename As String = ""
        Try
            With OpenFileDialog3
                .FileName = ""
                .AddExtension = True
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "png"
                .DereferenceLinks = True
                ' The filter has four entries, and FilterIndex 1 selects the png entry.
                .Filter = "Image files (*.png)|*.png|(*.bmp)|*.bmp|(*.gif)|*.gif|(*.jpg)|*.jpg"
                .FilterIndex = 1
                .Multiselect = False
                .ReadOnlyChecked = False
                .RestoreDirectory = True
                .ShowHelp = False
                .ShowReadOnly = False
                .SupportMultiDottedExtensions = False
                .Title = "Select a picture to display..."
                .ValidateNames = False

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Try
                        filename = .FileName
                        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockCustomPic", filename)
                        Me.ComboBoxEdit14.SelectedIndex = 1
                    Catch ex As Exception
                        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockCustomPic", "")
                        Throw ex
                    End Try
                Else
                    ' A cancelled dialog clears the saved custom picture path unless the custom
                    ' picture is in use.
                    If Me.ComboBoxEdit14.SelectedIndex <> 1 Then SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockCustomPic", "")
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
        ' Runs after both OK and cancel. Whenever index 1 ends up selected, the picture is
        ' re-applied even if the index change above already did so.
        If DisplayExtClock And ComboBoxEdit14.SelectedIndex = 1 Then Form4.IniPicture(ComboBoxEdit14.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The on-top choice is written only to settings, and Form4 re-applies its options when shown.
    ''' </summary>
    Private Sub CheckEdit36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit36.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockOnTop", CheckEdit36.Checked)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    ''' <summary>
    ''' The border flag is mirrored into modMain, and both the options and the current picture are
    ''' re-applied.
    ''' </summary>
    Private Sub CheckEdit39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit39.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClockPicBorder = CheckEdit39.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockPicBorder", modMain.DisplayExtClockPicBorder)
        If modMain.DisplayExtClock Then Form4.IniOptions()
        If modMain.DisplayExtClock Then Form4.IniPicture(ComboBoxEdit14.SelectedIndex)
    End Sub

#End Region

#Region "ShutdownSchedulerClockToolStripMenuItem_Click"

    ''' <summary>
    ''' Flips the flag, then sets CheckEdit32. If loading has finished, that raises
    ''' CheckEdit32_CheckedChanged, which saves and shows or closes Form4 before the same steps
    ''' repeat here.
    ''' </summary>
    Private Sub ShutdownSchedulerClockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownSchedulerClockToolStripMenuItem.Click
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        If modMain.DisplayExtClock Then
            modMain.DisplayExtClock = False
        ElseIf modMain.DisplayExtClock = False Then
            modMain.DisplayExtClock = True
        End If
        CheckEdit32.Checked = modMain.DisplayExtClock
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClock", modMain.DisplayExtClock)
        If modMain.DisplayExtClock Then Form4.Show()
        If modMain.DisplayExtClock = False Then Form4.Close()
        ShutdownSchedulerClockToolStripMenuItem.Checked = modMain.DisplayExtClock

    End Sub

#End Region

    ''' <summary>
    ''' The long-format flag is mirrored into modMain, saved, and pushed to an open clock.
    ''' </summary>
    Private Sub CheckEdit43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit43.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClockLong = CheckEdit43.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockLong", modMain.DisplayExtClockLong)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    ''' <summary>
    ''' The 12-hour flag follows the same mirror, save and push path as the long-format flag.
    ''' </summary>
    Private Sub CheckEdit42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit42.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub
        modMain.DisplayExtClock12 = CheckEdit42.Checked
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClock12", modMain.DisplayExtClock12)
        If modMain.DisplayExtClock Then Form4.IniOptions()
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes this a one-shot tick. It shows the clock if that option is
    ''' on and clears AppIsLoading_for_mem.
    ''' </summary>
    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        Me.Timer9.Enabled = False
        If DisplayExtClock Then Form4.Show()
        AppIsLoading_for_mem = False
    End Sub

End Class
