' Handles the volume, program-launch and password sections of the options form, and saves each
' change with SaveSetting under the Shutdown_Manager key. Most handlers first set
' AuToHideToTrayLastTime to the current time. The option handlers return early while FormIsLoading
' is True, so filling the controls at load does not write settings back. The program list is held
' both in CheckedListBoxControl2 and in the App_To_Launch section, where each key is a program
' path and each value a CheckState number. Editing an entry takes two steps: SimpleButton33 copies
' the selection into TextEdit6 and records LastEditedIndex, then SimpleButton35 commits it, while
' the add, delete and launch actions reset LastEditedIndex to -1 and disable SimpleButton35.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SetVOL(ByVal VOL As Integer)
        ' When called from a thread other than the UI thread, this re-invokes itself through a
        ' SetVolCallback delegate on the form's thread, so the volume is always set from the
        ' thread that owns the form.
        If Me.InvokeRequired Then
            Dim d As New SetVolCallback(AddressOf SetVOL)
            Me.Invoke(d, New Object() {VOL})
        Else
            S.SetVolume(CInt(VOL))
        End If
    End Sub


    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        ' The FormIsLoading guard below matters here: without it, restoring the saved value at
        ' load would save it again and update the bars before the current volume is known.
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        ' The target and its bar are written before the cap below is applied. When the cap lowers
        ' HScrollBar1.Value, this handler runs again and overwrites them with the capped value.
        ProgressBarControl2.Position = HScrollBar1.Value
        TargetVolume = HScrollBar1.Value
        SaveSetting("Shutdown_Manager", "Options", "TargetVolume", TargetVolume)

        ' The target may not exceed ProgressBarControl1.Position. For example, with the position
        ' at 40 and the bar dragged to 60, 60 is saved first, then Value is set to 40, and the
        ' re-entered handler saves 40.
        If HScrollBar1.Value > ProgressBarControl1.Position Then
            HScrollBar1.Value = ProgressBarControl1.Position
        End If


    End Sub

    Private Sub HScrollBar2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar2.ValueChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        Try
            ' Any failure while setting the volume is swallowed, so the display and the cap below
            ' still run.
            SetVOL(HScrollBar2.Value)
        Catch ex As Exception

        End Try

        ' DispVol runs before the cap check, so the comparison below uses whatever position
        ' ProgressBarControl1 holds after the new volume is shown.
        DispVol()

        ' Lowering the volume below the target pulls the target down with it. ProgressBarControl2
        ' is set here as well, although the re-entered HScrollBar1 handler would set it too.
        If HScrollBar1.Value > ProgressBarControl1.Position Then
            HScrollBar1.Value = ProgressBarControl1.Position
            ProgressBarControl2.Position = HScrollBar1.Value
        End If
    End Sub

    Private Sub SpinEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit6.EditValueChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        ' The spin value is converted to an Integer before saving; the setting is written only
        ' when the user changes it, because of the loading guard.
        AutoReduceStart = Convert.ToInt32(SpinEdit6.Value)
        SaveSetting("Shutdown_Manager", "Options", "AutoReduceStart", AutoReduceStart)

    End Sub

    Private Sub ListBoxControl2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl2.GotFocus
        AuToHideToTrayLastTime = Now()
        ' The list is never meant to hold the keyboard focus; it is passed to TextEdit5 instead.
        TextEdit5.Focus()
    End Sub

    Private Sub ListBoxControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl2.SelectedIndexChanged
        AuToHideToTrayLastTime = Now()
        'First Close your edit
        SimpleButton35.Enabled = False
        CheckedListBoxControl2.SelectedIndex = -1
        LastEditedIndex = -1
        TextEdit6.Text = ""
        ' Index 0 shows PanelControl22, 1 shows PanelControl20 after refreshing the volume
        ' display, and 2 shows PanelControl21. Any other index, including -1, leaves the panels as
        ' they are.
        Select Case ListBoxControl2.SelectedIndex
            Case 0
                PanelControl20.Visible = False
                PanelControl21.Visible = False
                PanelControl22.Visible = True
            Case 1
                PanelControl21.Visible = False
                PanelControl22.Visible = False
                DispVol()
                PanelControl20.Visible = True
            Case 2
                PanelControl20.Visible = False
                PanelControl22.Visible = False
                PanelControl21.Visible = True

        End Select
        Dim I As Integer

    End Sub

    Private Sub SimpleButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton30.Click
        AuToHideToTrayLastTime = Now()
        ' The selected page index is saved as text, so -1 is stored as "-1" when nothing is
        ' selected.
        SaveSetting("Shutdown_Manager", "Options", "DefaultSetting", CStr(ListBoxControl2.SelectedIndex))
    End Sub

    Private Sub SimpleButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton31.Click
        AuToHideToTrayLastTime = Now()
        Try
            ' Shell starts the program without waiting for it; if it cannot be started, the
            ' exception is swallowed.
            Shell("sndvol32.exe", AppWinStyle.NormalFocus, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckEdit28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit28.CheckedChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        ' The mute state is passed straight to S.SetMuted and, unlike the other options here, is
        ' not saved with SaveSetting.
        S.SetMuted(CheckEdit28.Checked)

    End Sub

    Private Sub CheckEdit26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit26.CheckedChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        LaunchProgram = CheckEdit26.Checked
        SaveSetting("Shutdown_Manager", "Options", "LaunchProgram", LaunchProgram)
        ' The change is logged, then LoadLogs and DisplaySummary refresh the log view and the
        ' summary so they show the new state.
        If LaunchProgram = True Then
            SaveLogs("Launch External Program - Option turned On")
        End If
        If LaunchProgram = False Then
            SaveLogs("Launch External Program - Option turned Off")
        End If
        LoadLogs()
        DisplaySummary()
    End Sub

    Private Sub SpinEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit7.EditValueChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        LaunchProgramStart = Convert.ToInt32(SpinEdit7.Value)
        SaveSetting("Shutdown_Manager", "Options", "LaunchProgramStart", LaunchProgramStart)

    End Sub

    Private Sub SimpleButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton28.Click
        AuToHideToTrayLastTime = Now()
        SimpleButton35.Enabled = False
        LastEditedIndex = -1

        Dim Answer As String = ""

        ' FileName is cleared before the dialog opens, so a cancelled dialog leaves it empty and
        ' the test below skips the add. The result stored in Answer is not used for that decision.
        OpenFileDialog2.FileName = ""

        Answer = OpenFileDialog2.ShowDialog()

        If OpenFileDialog2.FileName <> "" Then


            'Check if file is already present in listbox
            If CheckedListBoxControl2.Items.Count > 0 Then
                Dim J As Integer = 0
                ' Duplicates are found by exact string comparison, so the same path typed with
                ' different letter case counts as a new entry.
                For J = 0 To CheckedListBoxControl2.Items.Count - 1
                    If CheckedListBoxControl2.Items(J).ToString = OpenFileDialog2.FileName.ToString Then
                        'Already here
                        MessageBox.Show("This program is already in the list.", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                Next
            End If

            CheckedListBoxControl2.Items.Add(OpenFileDialog2.FileName.ToString, CheckState.Checked, True)
            ' A new program is stored as checked; "1" is the number that Load_Scheduled_Apps
            ' converts back to CheckState.Checked.
            SaveSetting("Shutdown_Manager", "App_To_Launch", OpenFileDialog2.FileName.ToString, CStr(1))
        End If
    End Sub

    Public Sub Load_Scheduled_Apps()
        CheckedListBoxControl2.Items.Clear()
        ' BeginUpdate and EndUpdate bracket the adds so the list redraws once. EndUpdate sits
        ' outside the Try, so it still runs when loading fails.
        CheckedListBoxControl2.Items.BeginUpdate()
        Try
            ' GetAllSettings returns rows of key and value: column 0 is the program path and
            ' column 1 is the stored CheckState number. When the section holds nothing, the bound
            ' lookups fail and the empty Catch leaves the list empty.
            Dim apps(,) As String = GetAllSettings("Shutdown_Manager", "App_To_Launch")
            Dim i As Integer = LBound(apps, 1)
            Dim n As Integer = UBound(apps, 1)
            Do While (i <= n)
                CheckedListBoxControl2.Items.Add(apps(i, 0), CType(CInt(apps(i, 1)), CheckState), True)
                i += 1
            Loop
        Catch ex As Exception

        End Try
        CheckedListBoxControl2.Items.EndUpdate()
    End Sub

    Public Sub Execute_Scheduled_Apps()
        Try
            Dim apps(,) As String = GetAllSettings("Shutdown_Manager", "App_To_Launch")
            Dim i As Integer = LBound(apps, 1)
            Dim n As Integer = UBound(apps, 1)
            Do While (i <= n)
                ' Only entries whose stored value equals 1 (CheckState.Checked) are launched;
                ' unchecked (0) and indeterminate (2) entries are skipped.
                If apps(i, 1) = 1 Then
                    LaunchApp(apps(i, 0), False)
                End If
                ' DoEvents lets the form process pending messages between launches, so it keeps
                ' responding during a long list.
                Application.DoEvents()
                i += 1
            Loop
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton32.Click
        AuToHideToTrayLastTime = Now()
        Dim copy As String = TextEdit6.Text
        ' This applies the same exact-text duplicate check as the browse button. Empty text never
        ' reaches here, because TextEdit6_EditValueChanged keeps this button disabled while the
        ' box is empty.
        If CheckedListBoxControl2.Items.Count > 0 Then
            Dim J As Integer = 0
            For J = 0 To CheckedListBoxControl2.Items.Count - 1
                If CheckedListBoxControl2.Items(J).ToString = copy Then
                    'Already here
                    MessageBox.Show("This program is already in the list.", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Next
        End If


        CheckedListBoxControl2.Items.Add(copy, CheckState.Checked, True)
        SaveSetting("Shutdown_Manager", "App_To_Launch", copy, CStr(1))
        ' Clearing the box makes TextEdit6_EditValueChanged disable the add and commit buttons and
        ' reset LastEditedIndex.
        TextEdit6.Text = ""
    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged
        AuToHideToTrayLastTime = Now()
        ' An empty box disables both add and commit and drops the pending edit index; non-empty
        ' text enables only add, and commit is enabled only by SimpleButton33.
        If TextEdit6.Text <> "" Then
            SimpleButton32.Enabled = True
        End If
        If TextEdit6.Text = "" Then
            SimpleButton32.Enabled = False
        End If
        If TextEdit6.Text = "" Then
            SimpleButton35.Enabled = False
        End If
        If TextEdit6.Text = "" Then
            LastEditedIndex = -1
        End If

    End Sub

    Private Sub SimpleButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton33.Click
        AuToHideToTrayLastTime = Now()
        'First Close your edit
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        Try
            ' Putting the selected path in the box also enables the add button through
            ' TextEdit6_EditValueChanged. With no selection, the exception is swallowed and the
            ' box keeps its previous text.
            TextEdit6.Text = CheckedListBoxControl2.SelectedItem.ToString
        Catch ex As Exception

        End Try

        ' The recorded index is what SimpleButton35 later uses to find the entry to rename, so it
        ' must be taken before the list selection can change.
        LastEditedIndex = CheckedListBoxControl2.SelectedIndex
        SimpleButton35.Enabled = True

        'A PROOF ANOTHER EVENT IS AFFECTING THE GOT FOCUS EVENT OR SIMPLY THE GOT FOCUS EVENT IS NOT FIRED WHEN YOU HAVE KEYPREVIEW = TRUE
        TextEdit6.Focus()
        ' The caret is placed at the end of the path so typing continues after it.
        TextEdit6.SelectionStart = Len(TextEdit6.Text)
    End Sub
    Private Sub SimpleButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton29.Click
        AuToHideToTrayLastTime = Now()
        'First Close your edit
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        Try
            ' Both calls share one Try, so a failed DeleteSetting also skips removing the item
            ' from the list, which keeps the list and the stored section matching.
            DeleteSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.SelectedItem.ToString)
            CheckedListBoxControl2.Items.Remove(CheckedListBoxControl2.SelectedItem)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CheckedListBoxControl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.Click
        AuToHideToTrayLastTime = Now()
        If CheckedListBoxControl2.Items.Count = 0 Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub CheckedListBoxControl2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.GotFocus
        ' Focus is kept only when there is a selection to act on; otherwise it moves to TextEdit5.
        If CheckedListBoxControl2.Items.Count = 0 _
       Or CheckedListBoxControl2.SelectedIndex = -1 Then
            TextEdit5.Focus()
        End If

    End Sub
    Private Sub CheckedListBoxControl2_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl2.ItemCheck
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        ' The entry's current CheckState is saved as its value under its path, which keeps the
        ' value that Execute_Scheduled_Apps tests in step with the tick box.
        SaveSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.Items(e.Index).ToString, CheckedListBoxControl2.Items(e.Index).CheckState)

    End Sub

    Private Sub CheckedListBoxControl2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.LostFocus
        ' Focus is sent back to TextEdit5 except when it moved into TextEdit6, so clicking into
        ' the edit box after choosing an entry still works.
        If TextEdit6.Focused = False Then
            TextEdit5.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The tooltip shows the selected path only when the list is non-empty, an item is selected and
    ''' DispTip_Programs is on; every other case clears it.
    ''' </summary>
    Private Sub CheckedListBoxControl2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBoxControl2.MouseMove
        If CheckedListBoxControl2.Items.Count = 0 Then
            CheckedListBoxControl2.ToolTip = ""
        Else
            If CheckedListBoxControl2.SelectedIndex <> -1 Then
                If DispTip_Programs = True Then
                    CheckedListBoxControl2.ToolTip = CheckedListBoxControl2.SelectedItem.ToString
                End If
                If DispTip_Programs = False Then
                    CheckedListBoxControl2.ToolTip = ""
                End If
            Else
                CheckedListBoxControl2.ToolTip = ""
            End If
        End If
    End Sub

    Private Sub CheckedListBoxControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.SelectedIndexChanged
        AuToHideToTrayLastTime = Now()
        ' An empty list disables launch (34), delete (29) and edit (33) and exits early, before
        ' the selection test below.
        If CheckedListBoxControl2.Items.Count = 0 Then
            TextEdit5.Focus()
            SimpleButton34.Enabled = False
            SimpleButton29.Enabled = False
            SimpleButton33.Enabled = False
            CheckedListBoxControl2.ToolTip = ""
            Exit Sub
        End If
        If CheckedListBoxControl2.SelectedIndex <> -1 Then
            SimpleButton34.Enabled = True
            SimpleButton29.Enabled = True
            SimpleButton33.Enabled = True
            Try
                ' SelectedItem is read inside a Try because it can be unavailable during list
                ' changes; a failure only leaves the tooltip unchanged.
                If DispTip_Programs = True Then
                    CheckedListBoxControl2.ToolTip = CheckedListBoxControl2.SelectedItem.ToString
                End If
            Catch ex As Exception

            End Try

            If DispTip_Programs = False Then
                CheckedListBoxControl2.ToolTip = ""
            End If
        Else
            SimpleButton34.Enabled = False
            SimpleButton29.Enabled = False
            SimpleButton33.Enabled = False
            CheckedListBoxControl2.ToolTip = ""
        End If

    End Sub

    Private Sub SimpleButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton34.Click
        AuToHideToTrayLastTime = Now()
        'First Close your edit
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        ' Launches the selected entry at once, with True as the second argument, whereas
        ' Execute_Scheduled_Apps passes False. This button is enabled only while an item is
        ' selected.
        LaunchApp(CheckedListBoxControl2.SelectedItem.ToString, True)
    End Sub

    Private Sub CheckEdit29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit29.CheckedChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        DispTip_Programs = CheckEdit29.Checked
        SaveSetting("Shutdown_Manager", "Options", "DispTip_Programs", DispTip_Programs)
    End Sub

    Private Sub PanelControl21_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelControl21.LostFocus
        'First Close your edit
        SimpleButton35.Enabled = False
        ' Leaving the program panel cancels any pending edit, so a later commit cannot use an
        ' index from an earlier visit.
        LastEditedIndex = -1
        TextEdit6.Text = ""
    End Sub

    Private Sub SimpleButton35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton35.Click
        AuToHideToTrayLastTime = Now()

        Try
            ' Renaming an entry means removing the old path key first, since the key itself is the
            ' path. The deletion's failure is swallowed, so the new key is still written.
            DeleteSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.Items(LastEditedIndex).ToString)
        Catch ex As Exception

        End Try
        CheckedListBoxControl2.Items(LastEditedIndex).Value = TextEdit6.Text
        ' The new path is saved with the entry's existing check state; for example, editing an
        ' unchecked entry stores 0 under the new path.
        SaveSetting("Shutdown_Manager", "App_To_Launch", TextEdit6.Text, CheckedListBoxControl2.Items(LastEditedIndex).CheckState)
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        ' Clearing the box again triggers TextEdit6_EditValueChanged, which disables the add
        ' button.
        TextEdit6.Text = ""
    End Sub

    Private Sub CheckEdit30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit30.CheckedChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        RestoreInitialVolume = CheckEdit30.Checked
        SaveSetting("Shutdown_Manager", "Options", "RestoreInitialVolume", RestoreInitialVolume)
    End Sub

    Private Sub SimpleButton37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton37.Click
        AuToHideToTrayLastTime = Now()
        ' AllowMovesSavings is cleared before the window is minimized and hidden, and the first
        ' tab is selected so the form opens there when it is next shown.
        AllowMovesSavings = False
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        XtraTabControl1.SelectedTabPage = XtraTabPage1
    End Sub

    Private Sub SimpleButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton38.Click
        AuToHideToTrayLastTime = Now()
        ' Admin_Protection_Selection is set before Form3 opens modally, so Form3 can read it while
        ' it runs.
        Admin_Protection_Selection = 0
        My.Forms.Form3.ShowDialog()
    End Sub

    Private Sub CheckEdit31_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEdit31.CheckedChanged
        AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        SettingsProtected = CheckEdit31.Checked
        ' The flag is stored under the key "Segsp", which the loading code must read by that same
        ' name.
        SaveSetting("Shutdown_Manager", "Options", "Segsp", SettingsProtected)
        If SettingsProtected = False Then
            SaveLogs("Password protection turned Off")
        End If
        If SettingsProtected = True Then
            SaveLogs("Password protection turned On")
        End If
        LoadLogs()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        AuToHideToTrayLastTime = Now()
        CheckForNewPassword()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        AuToHideToTrayLastTime = Now()
        CheckForNewPassword()
    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        AuToHideToTrayLastTime = Now()
        CheckForNewPassword()
    End Sub

    Public Sub CheckForNewPassword()
        CheckProtection()
        ' With protection present, only the current password in TextEdit8 is needed to enable the
        ' button, so the new fields may be empty. Without protection, both the new password and
        ' its confirmation must be filled.
        If Admin_Protection_Exists = True Then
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

    Private Sub SimpleButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton36.Click
        AuToHideToTrayLastTime = Now()

        Dim attempt As Boolean = False
        ' CheckProtection refreshes Admin_Protection_Exists before the branch below, so the
        ' decision follows the stored state rather than the state when the form opened.
        CheckProtection()

        If Admin_Protection_Exists = True Then
            ' VerifyPassword sets Admin_Protection_Matches, which is read on the next line; a
            ' wrong current password is logged and stops the change.
            VerifyPassword(TextEdit8.Text)
            If Admin_Protection_Matches = False Then
                MessageBox.Show("Change password denied." & _
                vbCrLf & "Wrong user password.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                SaveLogs("Password change denied due to wrong password")
                LoadLogs()
                Exit Sub
            Else
                If TextEdit9.Text <> TextEdit10.Text Then
                    MessageBox.Show("The password confirmation does not match.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub
                Else
                    ' attempt marks a change to an existing password, so the result can be logged
                    ' as changed or removed once the new state is known.
                    attempt = True
                End If
            End If
        Else
            If TextEdit9.Text <> TextEdit10.Text Then
                MessageBox.Show("The password confirmation does not match.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            Else
                ' For a first password, success is logged here, before CreateProtection runs
                ' below.
                SaveLogs("New password successfully created")
                LoadLogs()
            End If
        End If

        CreateProtection(TextEdit9.Text)

        ' Protection is checked again after CreateProtection. If it no longer exists, for example
        ' after empty new fields, the change is logged as a removal.
        CheckProtection()

        If Admin_Protection_Exists = True Then
            ' Ticking CheckEdit31 runs its handler, which saves SettingsProtected and logs that
            ' protection is on.
            CheckEdit31.Checked = True
        End If

        If attempt = True Then
            If Admin_Protection_Exists = True Then
                SaveLogs("Password successfully changed")
                LoadLogs()
            Else
                SaveLogs("Password successfully removed")
                LoadLogs()
            End If
        End If

        NewProtection()
        ' Clearing the three boxes runs CheckForNewPassword through their change handlers, which
        ' disables SimpleButton36 again.
        TextEdit8.Text = ""
        TextEdit9.Text = ""
        TextEdit10.Text = ""
        TextEdit3.Focus()
    End Sub

    Public Sub ExternalProtection()
        PanelControl24.Visible = False
    End Sub

End Class
