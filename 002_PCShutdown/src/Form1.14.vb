' Code-behind for the form's Remote PC, options, help and update-check handlers, with settings
' kept through Visual Basic's GetSetting/SaveSetting under the "Shutdown_Manager" application key.
' Almost every handler first stamps AuToHideToTrayLastTime with the current time, and Timer5
' counts seconds from that stamp, so any user activity pushes back the automatic update check.
' Remote actions read the checked entries of CheckedListBoxControl1 and pass them, one by one, to
' the remote shutdown or message routines, or send one domain-wide broadcast. Update checks run
' either from the manual button, which defers the work to Timer3's tick, or from Timer5's
' countdown. Both share the UpdateIsChecking, ChckUpdtIsAutomatic, ChckUpdateResult and
' UpdateMessageReached flags.
Imports Microsoft.Win32
Imports ComCtl = DevExpress.XtraEditors
Imports EditCont = DevExpress.XtraEditors.Controls
Imports CompMngmnt = System.Management
Imports Microsoft.VisualBasic.DateAndTime
Imports System.DirectoryServices
Imports System.ServiceProcess
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



#Region "Remote PC"

    ''' <summary>
    ''' Deletes the saved "Remote" registry value for each checked computer, whose name is the
    ''' item's text, then rebuilds the list from the registry through LoadRemoteComps.
    ''' </summary>
    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        AuToHideToTrayLastTime = Now


        Dim PCsCount As Integer = Me.CheckedListBoxControl1.Items.Count
        Dim I As Integer = 0
        Dim E1 As Exception
        For I = 0 To PCsCount - 1
            ' Each item has its own Try, so a value that can't be deleted doesn't stop the rest of
            ' the list from being processed.
            Try
                If Me.CheckedListBoxControl1.Items.Item(I).CheckState = CheckState.Checked Then
                    DeleteSetting("Shutdown_Manager", "Remote", Me.CheckedListBoxControl1.Items.Item(I).ToString)
                End If
            Catch ex As Exception
                E1 = ex
            End Try
        Next
        ' The list is reloaded after all deletions, so the loop above walks the old item indexes
        ' without them shifting underneath it.
        LoadRemoteComps()

        ' The remove button is enabled only while the reloaded list has at least one checked item.
        If Me.CheckedListBoxControl1.CheckedItems.Count > 0 Then Me.SimpleButton17.Enabled = True
        If Me.CheckedListBoxControl1.CheckedItems.Count = 0 Then Me.SimpleButton17.Enabled = False
        Me.CheckedListBoxControl1.SelectedIndex = -1
        Me.TextEdit1.Focus()

    End Sub
    ''' <summary>
    ''' Changing the reason combo or the message text re-runs ReadyForRemote, so whatever it checks
    ''' sees the new values.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        ReadyForRemote()
    End Sub
    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        ReadyForRemote()
    End Sub
    ''' <summary>
    ''' Sends the action chosen in ComboBoxEdit1 ("Restart", "Shutdown" or "Message") to every
    ''' checked computer. The options come from the form's check boxes and the warning delay in
    ''' SpinEdit5.
    ''' </summary>
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        AuToHideToTrayLastTime = Now

        Me.TextEdit1.Focus()
        Me.Label37.Text = "Sending commands" & Chr(13) & Chr(10) & "Please wait..."
        Me.Label37.Visible = True
        Me.SimpleButton24.Enabled = False

        ' DoEvents lets the "Sending commands" label paint before the blocking per-computer loop
        ' starts.
        System.Windows.Forms.Application.DoEvents()

        Dim selected_pcs As Integer = Me.CheckedListBoxControl1.CheckedItems.Count
        Dim all_pcs As Integer = Me.CheckedListBoxControl1.Items.Count
        Dim PCsCount As Integer = 0

        ' And binds tighter than Or here. The loop runs for restart and shutdown, and for a
        ' message sent to only some of the computers. A message with every list entry checked goes
        ' to the Else branch as one domain broadcast.
        If (Me.ComboBoxEdit1.SelectedItem <> "Message" Or Me.ComboBoxEdit1.SelectedItem = "Message" And selected_pcs <> all_pcs) Then
            For PCsCount = 0 To all_pcs - 1
                ' Each computer is tried separately, and its errors are discarded, so one
                ' unreachable machine doesn't stop the remaining ones.
                Try
                    If Me.CheckedListBoxControl1.Items.Item(PCsCount).CheckState = CheckState.Checked Then
                        If Me.ComboBoxEdit1.SelectedItem = "Restart" Then
                            ' "r" selects restart and "s" selects shutdown. The spin value is
                            ' converted to Int32 before the call.
                            Remote_PC__Shutdown_Restart("r", Me.CheckedListBoxControl1.Items.Item(PCsCount).ToString, Me.CheckEdit20.Checked, Me.ComboBoxEdit2.SelectedItem, Me.MemoEdit1.Text, Me.CheckEdit18.Checked, Convert.ToInt32(Me.SpinEdit5.Value), Me.CheckEdit19.Checked)
                        End If
                        If Me.ComboBoxEdit1.SelectedItem = "Shutdown" Then
                            Remote_PC__Shutdown_Restart("s", Me.CheckedListBoxControl1.Items.Item(PCsCount).ToString, Me.CheckEdit20.Checked, Me.ComboBoxEdit2.SelectedItem, Me.MemoEdit1.Text, Me.CheckEdit18.Checked, Convert.ToInt32(Me.SpinEdit5.Value), Me.CheckEdit19.Checked)
                        End If
                        If Me.ComboBoxEdit1.SelectedItem = "Message" Then
                            NetSendMessage(Me.CheckedListBoxControl1.Items.Item(PCsCount).ToString, Me.MemoEdit1.Text)
                        End If

                    End If
                Catch ex As Exception
                End Try
            Next
        Else
            If Me.ComboBoxEdit1.SelectedItem = "Message" And selected_pcs = all_pcs Then
                Try
                    ' Double quotes in the message become single quotes, so the text stays one
                    ' quoted argument: He said "hi" is sent as He said 'hi'. Wait is False, so
                    ' Shell returns without waiting for net send to finish.
                    Shell("net send /domain " & Chr(34) & Replace(Me.MemoEdit1.Text, Chr(34), "'") & Chr(34), , False)
                Catch ex As Exception
                End Try
            End If
        End If

        Me.Label37.Visible = False
        Me.SimpleButton24.Enabled = True
        ' The AutoClear setting defaults to True when it has never been saved, so Autoclear runs
        ' after sending unless the user turned it off.
        If GetSetting("Shutdown_Manager", "Options", "AutoClear", True) Then Autoclear()
    End Sub
    ''' <summary>
    ''' Runs "net send" to one target with the message quoted the same way as the broadcast. The
    ''' target name is inserted unquoted, and any error from Shell is ignored.
    ''' </summary>
    Sub NetSendMessage(ByVal UserName As String, ByVal SentMessage As String)
        Try
            Shell("net send " & UserName & " " & Chr(34) & Replace(SentMessage, Chr(34), "'") & Chr(34), , False)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub CheckEdit18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit18.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' FormIsLoading skips saving while the form fills its controls from the settings at
        ' startup, so loading values doesn't write them straight back.
        If FormIsLoading Then Exit Sub

        ' The warning delay can be edited only while warning users is on. The same checkbox and
        ' spin value are passed to Remote_PC__Shutdown_Restart.
        Me.SpinEdit5.Enabled = Me.CheckEdit18.Checked
        SaveSetting("Shutdown_Manager", "Options", "Remote_WarnUsers", Me.CheckEdit18.Checked)
    End Sub
    Private Sub MemoExEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoExEdit2.EditValueChanged
        AuToHideToTrayLastTime = Now
        ' SimpleButton8 is enabled only while MemoExEdit2 holds text.
        If Me.MemoExEdit2.Text = "" Then Me.SimpleButton8.Enabled = False
        If Me.MemoExEdit2.Text <> "" Then Me.SimpleButton8.Enabled = True

    End Sub

    ''' <summary>
    ''' The list never keeps keyboard focus, because it hands focus straight to TextEdit3.
    ''' </summary>
    Private Sub ListBoxControl1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl1.GotFocus
        AuToHideToTrayLastTime = Now
        Me.TextEdit3.Focus()
    End Sub

    ''' <summary>
    ''' Switches the visible options page to match the list index. It resets the monitor option
    ''' group boxes and the SimpleButton65 caption, shows one panel and hides the others.
    ''' </summary>
    Private Sub ListBoxControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        Me.GroupBox1.Visible = False
        Me.GroupBox2.Visible = False
        Me.SimpleButton65.Text = "Show Turn Off Monitor Options"
        ' Index to panel mapping: 0→11, 1→6, 2→9, 3→7, 4→16, 5→12, 6→13, 7→17, 8→23, 9→25, 10→32.
        ' Each case hides every other panel itself, so adding a page means hiding its panel in all
        ' other cases too.
        Select Case Me.ListBoxControl1.SelectedIndex
            Case 0
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl11.Visible = True
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 1
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl6.Visible = True
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 2
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl9.Visible = True
                Me.PanelControl11.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 3
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl7.Visible = True
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 4
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl16.Visible = True
                Me.PanelControl12.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 5
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl12.Visible = True
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 6
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl13.Visible = True
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 7
                Me.Label83.Visible = False
                Me.PanelControl17.Visible = True
                Me.PanelControl13.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                ' Page 7 is the only page that shows SimpleButton27.
                Me.SimpleButton27.Visible = True
                Me.PanelControl32.Visible = False
            Case 8
                ' Page 8 clears its three text boxes each time it is opened.
                Me.TextEdit8.Text = ""
                Me.TextEdit9.Text = ""
                Me.TextEdit10.Text = ""

                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl23.Visible = True
                Me.PanelControl13.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
            Case 9
                ' Page 9 refreshes the usage display first. It also shows Label83 and shows
                ' PanelControl41 only when Win_Is_Vista is True.
                SysUsageDisplay()

                Me.SimpleButton27.Visible = False
                If Win_Is_Vista = False Then
                    Me.PanelControl41.Visible = False
                ElseIf Win_Is_Vista = True Then
                    Me.PanelControl41.Visible = True
                End If

                Me.PanelControl25.Visible = True
                Me.PanelControl23.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl32.Visible = False
                Me.Label83.Visible = True

            Case 10
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl32.Visible = True
                Me.PanelControl23.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl11.Visible = False
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl25.Visible = False

            ' No selection (index -1) or any other index falls back to the same layout as page 0.
            Case Else
                Me.Label83.Visible = False
                Me.SimpleButton27.Visible = False
                Me.PanelControl11.Visible = True
                Me.PanelControl9.Visible = False
                Me.PanelControl6.Visible = False
                Me.PanelControl7.Visible = False
                Me.PanelControl12.Visible = False
                Me.PanelControl13.Visible = False
                Me.PanelControl16.Visible = False
                Me.PanelControl17.Visible = False
                Me.PanelControl23.Visible = False
                Me.PanelControl25.Visible = False
                Me.PanelControl32.Visible = False
        End Select
        Me.TextEdit3.Focus()
    End Sub
    Private Sub SimpleButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton19.Click
        AuToHideToTrayLastTime = Now
        ' Saves the current list index as the page to open by default, which is -1 if nothing is
        ' selected.
        SaveSetting("Shutdown_Manager", "Options", "DefaultOption", Me.ListBoxControl1.SelectedIndex)
    End Sub
    Private Sub CheckEdit21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit21.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading Then Exit Sub

        ' The sound choice is saved first, then both summaries are redrawn so they show the new
        ' setting.
        SaveSetting("Shutdown_Manager", "Options", "PlaySoundAlert", CheckEdit21.Checked)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub
    Private Sub SimpleButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton20.Click
        AuToHideToTrayLastTime = Now
        Dim returnval As String = ""
        Dim Dir As String = Application.StartupPath
        ' FileName is cleared first, so a cancelled dialog leaves it empty and no setting is
        ' saved.
        Me.OpenFileDialog1.FileName = ""
        returnval = CType(OpenFileDialog1.ShowDialog(), String)
        If Me.OpenFileDialog1.FileName <> "" Then
            SaveSetting("Shutdown_Manager", "Options", "UserSound", Me.OpenFileDialog1.FileName)
            ' The label is read back from the registry, so it shows what was actually stored.
            Me.Label40.Text = GetSetting("Shutdown_Manager", "Options", "UserSound", "")
        End If
    End Sub
    ''' <summary>
    ''' Plays the alert sound as a test: the embedded shutdown resource when no custom file is set,
    ''' otherwise the saved file.
    ''' </summary>
    Private Sub SimpleButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton21.Click
        AuToHideToTrayLastTime = Now

        If GetSetting("Shutdown_Manager", "Options", "UserSound", "") = "" Then My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)

        If GetSetting("Shutdown_Manager", "Options", "UserSound", "") <> "" Then
            Try
                Dim StoDiLu As String = GetSetting("Shutdown_Manager", "Options", "UserSound", "")
                Sound.PlaySound(StoDiLu, 1, 1)
            Catch ex As Exception
                ' If playing the custom file throws, the default sound plays instead, and the
                ' setting is cleared so later alerts use the default.
                My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)
                SaveSetting("Shutdown_Manager", "Options", "UserSound", "")
                Me.Label40.Text = "Default Sound"
            End Try
        End If
    End Sub
    Private Sub SimpleButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton22.Click
        AuToHideToTrayLastTime = Now
        ' An empty UserSound value means "use the built-in sound" everywhere else in this file.
        SaveSetting("Shutdown_Manager", "Options", "UserSound", "")
        Me.Label40.Text = "Default Sound"
    End Sub
#End Region
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        ' Help is ignored once a shutdown has started.
        If ShutdownStarted Then Exit Sub
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage6
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal


        AllowMovesSavings = True
        ' With admin protection present, Form3 is shown modally with the selection preset to
        ' Canceled. This happens when the form is hidden, or when it is visible with
        ' PanelControl24 showing.
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = Type_Of_Shutdown.Canceled

            Form3.ShowDialog()
        ElseIf Me.Visible = True And Me.PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = Type_Of_Shutdown.Canceled
            Form3.ShowDialog()
        End If
    End Sub


#Region "Updates"
    ''' <summary>
    ''' Manual update check. It turns automatic checking off, so Timer5 stops at its next tick, then
    ''' marks a check as running, logs it and opens frmUpdates.
    ''' </summary>
    Private Sub SimpleButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton23.Click
        AuToHideToTrayLastTime = Now

        AuToCheckUpdates = False
        ' UpdateIsChecking guards against starting a second check while one is running. The
        ' automatic path in Timer5 honours the same flag.
        If UpdateIsChecking = True Then Exit Sub
        Me.Label43.Text = ""
        UpdateIsChecking = True
        ChckUpdtIsAutomatic = False
        ChckUpdateResult = ""
        UpdateMessageReached = False
        If ChckUpdtIsAutomatic = False Then
            UpdateIsChecking = True
            Call SaveLogs("Manual Update Check")
            Call LoadLogs()
            frmUpdates.Show()
            System.Windows.Forms.Application.DoEvents()
        End If
        ' The check itself runs on Timer3's first tick, after frmUpdates has had a chance to
        ' paint.
        Me.Timer3.Enabled = True
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The timer disables itself before checking, so the check runs once per enable.
        Me.Timer3.Enabled = False
        Call ChckUpdate()
        ' Label118 follows AuToCheckUpdates, so after a manual check, which cleared it, the label
        ' is hidden.
        Me.Label118.Visible = AuToCheckUpdates
    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' The countdown stops for good when automatic checks are off, when the UpdtDelay setting
        ' is non-zero, or when an update check has already succeeded.
        If AuToCheckUpdates = False Or GetSetting("Shutdown_Manager", "Options", "UpdtDelay", 0) <> 0 Or UpdateIsChecked = True Then
            Timer5.Enabled = False
            Exit Sub
        End If
        If UpdateIsChecking Then Exit Sub
        ' During a shutdown the countdown text and busy picture are cleared, and the timer keeps
        ' ticking every second without checking.
        If ShutdownStarted Then Me.Label43.Text = "" : Me.Timer5.Interval = 1000 : Me.PictureEdit7.Visible = False : Exit Sub

        ' Idle seconds are measured from the last user activity stamp that the handlers above
        ' refresh.
        Dim CounterDelay As Integer = DateDiff(DateInterval.Second, AuToHideToTrayLastTime, Now)
        ' One-line If: once idle time reaches CheckUpDelay, the timer stops and execution falls
        ' through to the check. Otherwise the label shows the remaining seconds and the sub exits.
        ' For example, with CheckUpDelay at 30 and 12 idle seconds, it shows "Update check in 18
        ' sec".
        If CounterDelay >= CheckUpDelay Then Me.Label43.Text = "" : Me.Timer5.Enabled = False : Else _
         Me.Label43.Text = "Update check in " & CheckUpDelay - CounterDelay & " sec" : Me.Timer5.Interval = 1000 : Me.PictureEdit7.Visible = False : Exit Sub

        Call SaveLogs("Automatic Update Check")
        Call LoadLogs()
        Me.PictureEdit7.Visible = True
        System.Windows.Forms.Application.DoEvents()

        ' The same shared flags as the manual path are set, but ChckUpdtIsAutomatic is True so
        ' ChckUpdate can tell the two apart.
        UpdateIsChecking = True
        ChckUpdtIsAutomatic = True
        ChckUpdateResult = ""
        UpdateMessageReached = False
        System.Windows.Forms.Application.DoEvents()

        Call ChckUpdate()
        ' A result of "na" clears UpdateIsChecked and restarts the timer at 60000 ms, so a failed
        ' automatic check is retried about a minute later.
        If ChckUpdateResult = "na" Then UpdateIsChecked = False : Me.Timer5.Interval = 60000 : Me.Timer5.Enabled = True
        Me.PictureEdit7.Visible = False
        Me.Label118.Visible = AuToCheckUpdates
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub CheckEdit22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit22.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' Skipped during form load. Otherwise the flag, the Label118 indicator and the stored
        ' setting all follow the checkbox.
        If FormIsLoading Then Exit Sub
        AuToCheckUpdates = CheckEdit22.Checked
        Me.Label118.Visible = AuToCheckUpdates
        SaveSetting("Shutdown_Manager", "Options", "AuToCheckUpdates", AuToCheckUpdates)
    End Sub

#End Region

End Class
