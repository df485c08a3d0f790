' Handlers on this part of the form store option changes in the registry with SaveSetting under
' "Shutdown_Manager", switch which settings panel is shown, maintain a list of programs to launch,
' and cap the process working set. Most handlers first set AuToHideToTrayLastTime to Now, and
' option handlers return while FormIsLoading is True, so loading saved values into controls does
' not save them again. The program list mirrors the "App_To_Launch" registry section, where each
' key is a program path and its value is a CheckState number. Load_Scheduled_Apps reads that
' section, Execute_Scheduled_Apps launches the checked entries, and the add, edit, delete and
' check handlers keep the list and the registry in step. ManageMemory, LockMemControls and Timer12
' together show a busy look around each working-set change.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub HScrollBar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar2.ValueChanged


        ' The activity timestamp is updated before the loading check, so value changes during load
        ' still count as activity.
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        Try

            ' Any exception from SetVOL is swallowed, so the volume display below is still
            ' refreshed.
            SetVOL(HScrollBar2.Value)

        Catch ex As Exception

        End Try

        DispVol()

        ' HScrollBar1 is capped at ProgressBarControl1.Position, and ProgressBarControl2 is set to
        ' match. For example, with a position of 60 and a scroll value of 80, both become 60. When
        ' the value is already at or below the position, nothing changes.
        If HScrollBar1.Value > ProgressBarControl1.Position Then
            HScrollBar1.Value = ProgressBarControl1.Position
            ProgressBarControl2.Position = HScrollBar1.Value
        End If

    End Sub

    Private Sub SpinEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit6.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' The spin value is kept in AutoReduceStart and saved under Options, so both the running
        ' setting and the stored setting change together.
        AutoReduceStart = SpinEdit6.Value
        SaveSetting("Shutdown_Manager", "Options", "AutoReduceStart", AutoReduceStart)
    End Sub

    Private Sub ListBoxControl2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl2.GotFocus
        AuToHideToTrayLastTime = Now
        ' Focus is always passed on to TextEdit5, so this list box never keeps keyboard focus.
        TextEdit5.Focus()
    End Sub
    ''' <summary>
    ''' CheckEdit64 is enabled only when SettingsProtected is True. The label colour and text
    ''' explain either how to use the option or what must be set first.
    ''' </summary>
    Sub PassMessage()

        CheckEdit64.Enabled = SettingsProtected

        If SettingsProtected = True Then

            Label120.ForeColor = Color.SteelBlue
            Label120.Text = "Protect cancel shutdown by password is allowed." & vbNewLine & _
                                "Do not forget to specify a grace period long enough to give users enough time to enter the password..."

            Exit Sub
        Else

            Label120.ForeColor = Color.Crimson
            Label120.Text = "A password must be specified and" & vbNewLine & _
                                """Protect Settings from Changes"" option must be enabled in order to use this option..."
            Exit Sub
        End If

    End Sub
    Private Sub ListBoxControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl2.SelectedIndexChanged

        AuToHideToTrayLastTime = Now

        ' Switching panels drops any pending program edit: the apply button is disabled, the
        ' program selection is cleared and LastEditedIndex returns to -1, meaning no item is being
        ' edited.
        SimpleButton35.Enabled = False

        CheckedListBoxControl2.SelectedIndex = -1

        LastEditedIndex = -1
        TextEdit6.Text = ""

        ' Each case hides the other panels and shows one: index 0 shows PanelControl22, 1 shows
        ' 20, 2 shows 21, 3 shows 44, 4 shows 56 and 5 shows 64. PanelControl61 is only ever
        ' hidden here. Any other index, such as -1, changes no panel. Cases 0, 1 and 3 refresh
        ' their panel's content before making it visible.
        Select Case ListBoxControl2.SelectedIndex
            Case 0
                PanelControl20.Visible = False
                PanelControl21.Visible = False
                PanelControl44.Visible = False
                PanelControl56.Visible = False
                PanelControl61.Visible = False
                PanelControl64.Visible = False
                PassMessage()
                PanelControl22.Visible = True
            Case 1
                PanelControl21.Visible = False
                PanelControl22.Visible = False
                PanelControl44.Visible = False
                PanelControl56.Visible = False
                PanelControl61.Visible = False
                PanelControl64.Visible = False
                DispVol()
                PanelControl20.Visible = True

            Case 2
                PanelControl20.Visible = False
                PanelControl22.Visible = False
                PanelControl44.Visible = False
                PanelControl56.Visible = False
                PanelControl61.Visible = False
                PanelControl64.Visible = False
                PanelControl21.Visible = True
            Case 3
                PanelControl20.Visible = False
                PanelControl22.Visible = False
                PanelControl21.Visible = False
                PanelControl56.Visible = False
                PanelControl64.Visible = False
                PanelControl61.Visible = False
                SysUsageDisplay()
                PanelControl44.Visible = True
            Case 4
                PanelControl20.Visible = False
                PanelControl22.Visible = False
                PanelControl44.Visible = False
                PanelControl21.Visible = False
                PanelControl61.Visible = False
                PanelControl64.Visible = False
                PanelControl56.Visible = True
            Case 5
                PanelControl20.Visible = False
                PanelControl22.Visible = False
                PanelControl44.Visible = False
                PanelControl21.Visible = False
                PanelControl61.Visible = False
                PanelControl56.Visible = False
                PanelControl64.Visible = True
        End Select
    End Sub

    Sub TestMem()

        Try
            Dim CurrentProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The working-set cap negVal is in bytes. On a first run it is 1 MiB (1048576). Otherwise it
    ''' is (NewVal + 1) MiB, so NewVal 9 gives 10 × 1048576 = 10485760. The cap is applied by
    ''' setting MaxWorkingSet on the current process.
    ''' </summary>
    Sub ManageMemory(ByVal ForceRAM As Boolean, ByVal FirstRun As Boolean, ByVal NewVal As Integer)

        If BETA_VERSION_Debug = True Then MessageBox.Show("Debug #F1", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        ' This check returns before LockMemControls(True), so no busy look is shown while the app
        ' is loading.
        If AppIsLoading_for_mem = True Then Exit Sub

        Try

            ' Every exit path after this point calls LockMemControls(False), which starts Timer12
            ' to restore the panel.
            LockMemControls(True)

            Dim negVal As Integer = 0

            ' On a first run NewVal is ignored and the fixed 1 MiB cap is used.
            If FirstRun = True Then

                negVal = 1048576

            End If

            If FirstRun = False Then

                negVal = (NewVal + 1) * 1048576
            End If

            ' ManagingMemory blocks a second run from starting while one is in progress. It is
            ' cleared on each path that set it.
            If ManagingMemory = True Then

                LockMemControls(False)
                Exit Sub

            End If

            ' The call is skipped only when all four hold: the DecreaseRAM setting is off, the
            ' window is not minimized, this is not a first run and the change is not forced. Any
            ' one of them being different lets the cap be applied. GetSetting defaults to False
            ' when DecreaseRAM was never saved.
            If GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", False) = False _
            And Me.WindowState <> FormWindowState.Minimized _
            And FirstRun = False _
            And ForceRAM = False Then

                LockMemControls(False)
                Exit Sub
            End If

            ManagingMemory = True

            ' When the working set is already at or below the cap, nothing is changed.
            If System.Diagnostics.Process.GetCurrentProcess.WorkingSet64 <= negVal Then

                ManagingMemory = False

                LockMemControls(False)

                Exit Sub
            End If

            Try
                Dim CurrentProc As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess
                Dim newval2 = New System.IntPtr(negVal)

                ' If setting MaxWorkingSet throws, the catch clears the flag and unlocks.
                ' Execution then continues to the lines below, which repeat the same reset.
                CurrentProc.MaxWorkingSet = newval2

            Catch ex As Exception
                ManagingMemory = False

                LockMemControls(False)

            End Try

            ManagingMemory = False

            LockMemControls(False)

        Catch ex As Exception

            LockMemControls(False)

        End Try
    End Sub

    ''' <summary>
    ''' True turns the panel cyan and shows "Processing...". False does not restore the look
    ''' directly; it enables Timer12, so the busy look lasts until the next tick.
    ''' </summary>
    Sub LockMemControls(ByVal Start As Boolean)

        Select Case Start

            Case True

                PanelControl48.BackColor = Color.Cyan

                Label134.ForeColor = Color.Black
                Label134.Text = "Processing..."
                Exit Sub

            Case False

                Timer12.Enabled = True
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' The timer acts once: it disables itself, restores the silver background and refreshes the
    ''' RAM status through RAM_Usage_Status.
    ''' </summary>
    Private Sub Timer12_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        'Delayed Black Out for Memory settings box...

        Timer12.Enabled = False
        PanelControl48.BackColor = Color.Silver
        RAM_Usage_Status()

    End Sub
    
    Private Sub SimpleButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton30.Click
        AuToHideToTrayLastTime = Now

        ' The selected panel index is saved as DefaultSetting. If no panel is selected, -1 is
        ' saved.
        SaveSetting("Shutdown_Manager", "Options", "DefaultSetting", Me.ListBoxControl2.SelectedIndex)
    End Sub

    Private Sub SimpleButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton31.Click
        AuToHideToTrayLastTime = Now

        Try

            ' Shell failures, such as the executable not being found, are swallowed.
            Shell("sndvol32.exe", AppWinStyle.NormalFocus)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckEdit28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit28.CheckedChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        S.SetMuted(CheckEdit28.Checked)
    End Sub

    Private Sub CheckEdit26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit26.CheckedChanged

        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        ' After the option is saved, a log line records the new state. LoadLogs and DisplaySummary
        ' then run so the new entry and state appear at once.
        LaunchProgram = CheckEdit26.Checked
        SaveSetting("Shutdown_Manager", "Options", "LaunchProgram", LaunchProgram)


        If LaunchProgram = True Then SaveLogs("Launch External Program - Option turned On")
        If LaunchProgram = False Then SaveLogs("Launch External Program - Option turned Off")
        LoadLogs()
        DisplaySummary()

    End Sub

    Private Sub SpinEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit7.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' The spin value is kept in LaunchProgramStart and saved under Options.
        LaunchProgramStart = SpinEdit7.Value
        SaveSetting("Shutdown_Manager", "Options", "LaunchProgramStart", LaunchProgramStart)


    End Sub

    Private Sub SimpleButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton28.Click

        AuToHideToTrayLastTime = Now

        SimpleButton35.Enabled = False
        LastEditedIndex = -1

        Dim Res As String = ""

        ' FileName is cleared first, so a cancelled dialog leaves it empty and the check below
        ' exits.
        OpenFileDialog2.FileName = ""

        Res = OpenFileDialog2.ShowDialog

        If OpenFileDialog2.FileName = "" Then Exit Sub

        If CheckedListBoxControl2.Items.Count > 0 Then

            ' The duplicate check compares the full path text with each listed item, and nothing
            ' is added on a match.
            For i As Integer = 0 To CheckedListBoxControl2.Items.Count - 1
                If CheckedListBoxControl2.Items(i).ToString = OpenFileDialog2.FileName.ToString Then

                    MessageBox.Show("This program is already in the list.", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub

                End If
            Next

        End If

        CheckedListBoxControl2.Items.Add(OpenFileDialog2.FileName.ToString, CheckState.Checked, True)

        ' The value 1 matches the Checked state the item was just added with.
        ' Execute_Scheduled_Apps launches only entries whose stored value is 1.
        SaveSetting("Shutdown_Manager", "App_To_Launch", OpenFileDialog2.FileName.ToString, 1)

    End Sub

    Sub Load_Scheduled_Apps()

        CheckedListBoxControl2.Items.Clear()

        CheckedListBoxControl2.Items.BeginUpdate()

        Try

            ' GetAllSettings gives one row per registry key: column 0 holds the program path and
            ' column 1 holds the stored check state.
            Dim AllValues(,) As String = GetAllSettings("Shutdown_Manager", "App_To_Launch")

            For i As Integer = LBound(AllValues) To UBound(AllValues)

                ' The stored number is turned back into a CheckState with CInt, so 1 restores
                ' Checked and 0 restores Unchecked. Any error ends the loop silently, leaving the
                ' rows added so far.
                CheckedListBoxControl2.Items.Add(AllValues(i, 0), CInt(AllValues(i, 1)), True)

            Next

        Catch ex As Exception

        End Try
        ' EndUpdate sits outside the Try, so it pairs with BeginUpdate even after a swallowed
        ' error.
        CheckedListBoxControl2.Items.EndUpdate()

    End Sub

    Sub Execute_Scheduled_Apps()

        Try

            Dim AllValues(,) As String = GetAllSettings("Shutdown_Manager", "App_To_Launch")

            For i As Integer = LBound(AllValues) To UBound(AllValues)

                ' Only entries stored as 1 (Checked) are launched, with False as the second
                ' argument; the manual launch button passes True. DoEvents lets the form process
                ' messages between launches.
                If AllValues(i, 1) = 1 Then LaunchApp(AllValues(i, 0), False)
                Application.DoEvents()
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SimpleButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton32.Click
        AuToHideToTrayLastTime = Now

        ' SimpleButton32 is enabled only while TextEdit6 holds text, so NewApp is not empty here.
        ' The same duplicate check as the file dialog applies.
        Dim NewApp As String = TextEdit6.Text
        If CheckedListBoxControl2.Items.Count > 0 Then

            For i As Integer = 0 To CheckedListBoxControl2.Items.Count - 1
                If CheckedListBoxControl2.Items(i).ToString = NewApp Then

                    MessageBox.Show("This program is already in the list.", "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub

                End If
            Next

        End If

        CheckedListBoxControl2.Items.Add(NewApp, CheckState.Checked, True)
        SaveSetting("Shutdown_Manager", "App_To_Launch", NewApp, 1)

        TextEdit6.Text = ""

    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged

        AuToHideToTrayLastTime = Now


        ' The add button follows whether the text box is empty. Clearing the text also ends any
        ' pending edit by disabling the apply button and resetting LastEditedIndex.
        If TextEdit6.Text <> "" Then SimpleButton32.Enabled = True
        If TextEdit6.Text = "" Then SimpleButton32.Enabled = False

        If TextEdit6.Text = "" Then SimpleButton35.Enabled = False
        If TextEdit6.Text = "" Then LastEditedIndex = -1

    End Sub

    Private Sub SimpleButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton33.Click

        AuToHideToTrayLastTime = Now


        ' Edit state is reset before the text is loaded. Setting TextEdit6.Text raises
        ' EditValueChanged, and an empty item would reset it there again.
        SimpleButton35.Enabled = False
        LastEditedIndex = -1

        Try

            TextEdit6.Text = CheckedListBoxControl2.SelectedItem.ToString
        Catch ex As Exception

        End Try

        ' The index is recorded after the text is assigned, so the EditValueChanged raised by that
        ' assignment cannot reset it. SimpleButton35_Click later uses this index to find the item
        ' being replaced.
        LastEditedIndex = CheckedListBoxControl2.SelectedIndex
        SimpleButton35.Enabled = True

        TextEdit6.Focus()
        TextEdit6.SelectionStart = Len(TextEdit6.Text)

    End Sub

    Private Sub SimpleButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton29.Click

        AuToHideToTrayLastTime = Now

        SimpleButton35.Enabled = False
        LastEditedIndex = -1

        Try
            ' The registry key is removed before the list item, both inside one Try. With nothing
            ' selected, SelectedItem.ToString throws and neither is changed.
            DeleteSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.SelectedItem.ToString)

            CheckedListBoxControl2.Items.Remove(CheckedListBoxControl2.SelectedItem)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CheckedListBoxControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.Click
        AuToHideToTrayLastTime = Now

        If CheckedListBoxControl2.Items.Count = 0 Then
            TextEdit5.Focus()
        End If

    End Sub

    Private Sub CheckedListBoxControl2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.GotFocus

        ' Focus moves on to TextEdit5 when there is nothing to act on, meaning the list is empty
        ' or has no selection.
        If CheckedListBoxControl2.Items.Count = 0 Or CheckedListBoxControl2.SelectedIndex = -1 Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub CheckedListBoxControl2_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl2.ItemCheck

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' The new check state is written under the item's path, so the next load and each
        ' scheduled run see the change.
        SaveSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.Items(e.Index).ToString, e.State)

    End Sub


    Private Sub CheckedListBoxControl2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.LostFocus

        ' Focus is redirected unless it moved to TextEdit6, so the edit box can still be used
        ' after an item has been picked.
        If TextEdit6.Focused = False Then
            TextEdit5.Focus()
        End If

    End Sub

    Private Sub CheckedListBoxControl2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckedListBoxControl2.MouseMove

        If CheckedListBoxControl2.Items.Count = 0 Then
            CheckedListBoxControl2.ToolTip = ""

        ElseIf CheckedListBoxControl2.SelectedIndex <> -1 Then

            ' The tooltip shows the selected item's full text only while DispTip_Programs is on.
            ' In every other case it is blank.
            If DispTip_Programs = True Then CheckedListBoxControl2.ToolTip = CheckedListBoxControl2.SelectedItem.ToString
            If DispTip_Programs = False Then CheckedListBoxControl2.ToolTip = ""

        Else

            CheckedListBoxControl2.ToolTip = ""

        End If

    End Sub

    Private Sub CheckedListBoxControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl2.SelectedIndexChanged

        AuToHideToTrayLastTime = Now

        ' The launch (34), delete (29) and edit (33) buttons are enabled only while an item is
        ' selected, which their handlers rely on.
        If CheckedListBoxControl2.Items.Count = 0 Then
            TextEdit5.Focus()
            SimpleButton34.Enabled = False
            SimpleButton29.Enabled = False
            SimpleButton33.Enabled = False

            CheckedListBoxControl2.ToolTip = ""

        ElseIf CheckedListBoxControl2.SelectedIndex <> -1 Then

            SimpleButton34.Enabled = True
            SimpleButton29.Enabled = True
            SimpleButton33.Enabled = True

            Try


                If DispTip_Programs = True Then CheckedListBoxControl2.ToolTip = CheckedListBoxControl2.SelectedItem.ToString

            Catch ex As Exception

            End Try

            If DispTip_Programs = False Then CheckedListBoxControl2.ToolTip = ""

        Else

            SimpleButton34.Enabled = False
            SimpleButton29.Enabled = False
            SimpleButton33.Enabled = False

            CheckedListBoxControl2.ToolTip = ""
        End If

    End Sub

    Private Sub SimpleButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton34.Click

        AuToHideToTrayLastTime = Now

        SimpleButton35.Enabled = False
        LastEditedIndex = -1

        ' The selected path is launched at once, with True as the second argument.
        LaunchApp(CheckedListBoxControl2.SelectedItem.ToString, True)
    End Sub

    Private Sub CheckEdit29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit29.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        DispTip_Programs = CheckEdit29.Checked

        SaveSetting("Shutdown_Manager", "Options", "DispTip_Programs", DispTip_Programs)
    End Sub

    Private Sub PanelControl21_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelControl21.LostFocus

        ' When the programs panel loses focus, any edit in progress is dropped.
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        TextEdit6.Text = ""
    End Sub

    Private Sub SimpleButton35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton35.Click
        AuToHideToTrayLastTime = Now

        Try
            ' The old registry key, named by the item's previous text, is deleted first. The new
            ' text is then saved with the item's current check state. For example, renaming a
            ' checked "C:\old.exe" to "C:\new.exe" removes the "C:\old.exe" key and writes
            ' "C:\new.exe" = 1.
            DeleteSetting("Shutdown_Manager", "App_To_Launch", CheckedListBoxControl2.Items(LastEditedIndex).ToString)
        Catch ex As Exception

        End Try


        CheckedListBoxControl2.Items(LastEditedIndex).Value = TextEdit6.Text
        SaveSetting("Shutdown_Manager", "App_To_Launch", TextEdit6.Text, CheckedListBoxControl2.Items(LastEditedIndex).CheckState)
        SimpleButton35.Enabled = False
        LastEditedIndex = -1
        TextEdit6.Text = ""

    End Sub

    Private Sub CheckEdit30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit30.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' The checkbox state is kept in RestoreInitialVolume and saved under Options.
        RestoreInitialVolume = CheckEdit30.Checked
        SaveSetting("Shutdown_Manager", "Options", "RestoreInitialVolume", RestoreInitialVolume)


    End Sub

    Private Sub SimpleButton37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton37.Click

        AuToHideToTrayLastTime = Now

        ' AllowMovesSavings is cleared before the window is minimized and hidden.
        AllowMovesSavings = False

        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False

        ' The first tab page is selected while the form is hidden, so the form reopens on that
        ' page.
        XtraTabControl1.SelectedTabPage = XtraTabPage1

    End Sub

    Private Sub SimpleButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton38.Click

        AuToHideToTrayLastTime = Now

        ' Admin_Protection_Selection is set before Form3 is shown modally, so the value is in
        ' place when the dialog opens.
        Admin_Protection_Selection = 0
        Form3.ShowDialog()

    End Sub

End Class
