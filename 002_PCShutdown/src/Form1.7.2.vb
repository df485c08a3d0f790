' Handles part of the main window's remote-control and options pages. It confirms local restart
' and log-off, and keeps a list of remote computer names stored as keys under the
' "Shutdown_Manager\Remote" settings section. That list can be filled by hand or by listing the
' machines of the local domain or workgroup, and a restart or shutdown can be sent to each checked
' entry. Most handlers first stamp AuToHideToTrayLastTime with the current time. ReadyForRemote is
' called again after each change to the list, reason or comment, and it gates the send button.
' LoadRemoteComps rebuilds the list from settings after every add, discovery or delete.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        AuToHideToTrayLastTime = Now
        ' A request that is already running makes every later click do nothing, so a second
        ' restart or log-off cannot be queued.
        If ShutdownStarted = True Then
            Exit Sub
        End If
        Dim Result As Windows.Forms.DialogResult = MessageBox.Show("Do you confirm you want to restart now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        ' Only Yes lets the code fall through; No, or a box closed without an answer, leaves
        ' before anything changes.
        Select Case Result
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Exit Sub
            Case Windows.Forms.DialogResult.None
                Exit Sub
        End Select
        ' AllowedToExit is set before the restart call, so it is already true while that request
        ' runs.
        AllowedToExit = True
        ' "r" picks a restart, the 0 is passed as the delay argument, and the user's ForceShutdown
        ' choice is handed on unchanged.
        PC__Shutdown_Restart("r", 0, ForceShutdown)
    End Sub

    ''' <summary>
    ''' Same confirm-then-act flow as the restart button, but passes "l" so the session logs off
    ''' instead.
    ''' </summary>
    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        End If
        Dim Result As Windows.Forms.DialogResult = MessageBox.Show("Do you confirm you want to log off now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case Result
            Case Windows.Forms.DialogResult.Yes
            Case Windows.Forms.DialogResult.No
                Exit Sub
            Case Windows.Forms.DialogResult.None
                Exit Sub
        End Select
        AllowedToExit = True
        PC__Shutdown_Restart("l", 0, ForceShutdown)
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        ' Enables the add button only while the box holds text; any non-empty text, even spaces,
        ' is accepted as a computer name.
        If TextEdit1.Text = "" Then
            SimpleButton11.Enabled = False
        End If
        If TextEdit1.Text <> "" Then
            SimpleButton11.Enabled = True
        End If
    End Sub

    'load remote computers on settings
    Public Sub LoadRemoteComps()
        'clear listbox
        CheckedListBoxControl1.Items.Clear()
        ' Clear runs before BeginUpdate, and EndUpdate sits outside the Try, so the list redraws
        ' even when reading settings fails.
        CheckedListBoxControl1.Items.BeginUpdate()
        Dim i As Integer
        Try
            Dim PCNames(,) As String
            ' GetAllSettings returns a two-column array of name/value pairs; column 0 holds the
            ' computer name and the values are always saved as empty strings.
            PCNames = GetAllSettings("Shutdown_Manager", "Remote")
            ' When the section has no entries the result is Nothing, the bound calls throw, and
            ' the empty Catch leaves the list empty.
            Dim myiMin As Integer = LBound(PCNames, 1)
            Dim myiMax As Integer = UBound(PCNames, 1)
            For i = myiMin To myiMax
                ' Every reloaded entry starts unchecked, so a reload always drops the user's
                ' earlier check marks.
                CheckedListBoxControl1.Items.Add(PCNames(i, 0), CheckState.Unchecked, True)
            Next
        Catch ex As Exception

        End Try
        CheckedListBoxControl1.Items.EndUpdate()
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        AuToHideToTrayLastTime = Now
        ' The name is stored as a settings key with an empty value. Adding a name that already
        ' exists overwrites that key, so the list never shows the same name twice.
        SaveSetting("Shutdown_Manager", "Remote", TextEdit1.Text, "")
        TextEdit1.Text = ""
        ' Reloading from settings instead of adding to the control directly keeps the list in step
        ' with what is stored.
        LoadRemoteComps()
    End Sub

    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        AuToHideToTrayLastTime = Now
        Dim colcount As Integer = CheckedListBoxControl1.Items.Count
        Dim i As Integer = 0
        If colcount > 0 Then
            ' Items are addressed zero-based, so i - 1 walks indexes 0 to colcount - 1; for 3
            ' items that is 0, 1, 2.
            For i = 1 To colcount
                CheckedListBoxControl1.Items.Item(i - 1).CheckState = CheckState.Checked
            Next
        End If
    End Sub

    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        AuToHideToTrayLastTime = Now
        Dim colcount As Integer = CheckedListBoxControl1.Items.Count
        Dim i As Integer = 0
        If colcount > 0 Then
            For i = 1 To colcount
                ' Mirror of the check-all loop, clearing every item instead.
                CheckedListBoxControl1.Items.Item(i - 1).CheckState = CheckState.Unchecked
            Next
        End If
    End Sub

    Sub ReadyForRemote()
        ' Send is allowed only when the list is not empty and at least one item is checked. The
        ' reason must also be something other than "Other", or "Other" with comment text. And, not
        ' AndAlso, so every part is evaluated. Example: reason "Other" with an empty memo keeps
        ' the button disabled.
        If CheckedListBoxControl1.Items.Count > 0 And CheckedListBoxControl1.CheckedItems.Count > 0 And (ComboBoxEdit2.SelectedItem <> "Other" Or (ComboBoxEdit2.SelectedItem = "Other" And MemoEdit1.Text <> "")) Then
            SimpleButton10.Enabled = True
        Else
            SimpleButton10.Enabled = False
        End If
    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        AuToHideToTrayLastTime = Now
        ' Leaving a page clears both list selections and the name box, so no half-finished
        ' selection carries over.
        CheckedListBoxControl1.SelectedIndex = -1
        CheckedListBoxControl2.SelectedIndex = -1
        TextEdit6.Text = ""
        ' A missing AutoClear setting defaults to True, so Autoclear runs until the user turns it
        ' off.
        If GetSetting("Shutdown_Manager", "Options", "AutoClear", True) = True Then
            Autoclear()
        End If
        If XtraTabControl1.SelectedTabPage Is XtraTabPage5 Then
            ' The reason list is rebuilt every time this page opens, and index 0 ("Other") is
            ' selected. Sending therefore needs a comment until a specific reason is picked.
            ComboBoxEdit2.Properties.Items.Clear()
            ComboBoxEdit2.Properties.Items.BeginUpdate()
            ComboBoxEdit2.Properties.Items.Add("Other")
            ComboBoxEdit2.Properties.Items.Add("Application: Maintenance")
            ComboBoxEdit2.Properties.Items.Add("Hardware: Installation")
            ComboBoxEdit2.Properties.Items.Add("Hardware: Maintenance")
            ComboBoxEdit2.Properties.Items.Add("Operating System: Hot fix")
            ComboBoxEdit2.Properties.Items.Add("Operating System: Reconfiguration")
            ComboBoxEdit2.Properties.Items.Add("Operating System: Security fix")
            ComboBoxEdit2.Properties.Items.Add("Operating System: Service pack")
            ComboBoxEdit2.Properties.Items.Add("Operating System: Upgrade")
            ComboBoxEdit2.Properties.Items.EndUpdate()
            ComboBoxEdit2.SelectedIndex = 0

            Dim FoundDomain As Boolean = False
            Dim NI As NetworkInformation = NetworkInformation.LocalComputer
            ' Workgroup and domain membership both record the group name in FoundinfoDomainName,
            ' which the discovery button later lists. Any other status blanks it and disables
            ' discovery.
            If NI.Status = NetworkInformation.JoinStatus.Workgroup Then
                FoundDomain = True
                TextEdit2.Text = NI.DomainName
                SimpleButton18.Text = "Find Computers on Workgroup"
                SimpleButton18.Enabled = True
                FoundinfoDomainName = NI.DomainName
            ElseIf NI.Status = NetworkInformation.JoinStatus.Domain Then
                FoundDomain = True
                TextEdit2.Text = NI.DomainName
                SimpleButton18.Text = "Find Computers on Domain"
                SimpleButton18.Enabled = True
                FoundinfoDomainName = NI.DomainName
            Else
                TextEdit2.Text = ""
                SimpleButton18.Text = "Find Computers"
                SimpleButton18.Enabled = False
                FoundinfoDomainName = ""
            End If
        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage2 Then
            ' Re-selects the stored default entry, 0 when nothing has been saved.
            ListBoxControl2.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultSetting", 0)
        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage3 Then
            ' DefaultOption is written by SimpleButton19, so the page reopens on the entry the
            ' user last saved as default.
            ListBoxControl1.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultOption", 0)
        End If
    End Sub

    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        AuToHideToTrayLastTime = Now
        ' Emptying the list first and calling ReadyForRemote disables sending while discovery
        ' runs.
        CheckedListBoxControl1.Items.Clear()
        ReadyForRemote()
        Label36.Visible = True
        ' DoEvents lets the busy label paint before the blocking directory query starts.
        Application.DoEvents()
        Try
            Dim PCNames() As String = GetDomList(FoundinfoDomainName)
            For Each strPCName As String In PCNames
                ' Discovered names are lowercased before saving. Settings key names ignore case,
                ' so a name typed earlier in another case lands on the same key.
                SaveSetting("Shutdown_Manager", "Remote", LCase(strPCName), "")
            Next
        Catch ex As Exception
            ' A failed lookup is reported, but the list is still reloaded below, so entries saved
            ' earlier reappear.
            MessageBox.Show(ex.Message, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        LoadRemoteComps()
        Label36.Visible = False
        ' The reloaded items are all unchecked, so this call leaves send disabled until the user
        ' checks something.
        ReadyForRemote()
    End Sub

    Function GetDomList(ByVal domain As String) As String()
        Dim PCList() As String = {}
        Dim colPCList As New System.Collections.Specialized.StringCollection
        Dim dePC As DirectoryServices.DirectoryEntry
        ' The WinNT provider lists every child object of the named domain or workgroup. Only
        ' children whose schema class is "Computer" are kept, which filters out users, groups and
        ' services.
        Using deComputers As New DirectoryServices.DirectoryEntry("WinNT://" & domain)
            For Each dePC In deComputers.Children
                If dePC.SchemaClassName = "Computer" Then
                    colPCList.Add(dePC.Name)
                End If
                ' Each child entry is disposed after its name is read, so directory handles are
                ' not held for the whole loop.
                dePC.Dispose()
            Next
        End Using

        ' With no computers found the empty array from the declaration is returned, not Nothing,
        ' so the caller's For Each simply does nothing. With 3 names, ReDim makes indexes 0 to 2
        ' and CopyTo fills them in order.
        If colPCList.Count > 0 Then
            ReDim PCList(colPCList.Count - 1)
            colPCList.CopyTo(PCList, 0)
        End If
        Return PCList

    End Function
    Private Sub SimpleButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton17.Click
        AuToHideToTrayLastTime = Now
        Dim colcount As Integer = CheckedListBoxControl1.Items.Count
        Dim i As Integer = 0
        For i = 0 To colcount - 1
            ' Each deletion has its own Try, so a key that is already gone does not stop the rest
            ' of the checked names from being removed.
            Try
                If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                    DeleteSetting("Shutdown_Manager", "Remote", CheckedListBoxControl1.Items.Item(i).ToString)
                End If
            Catch ex As Exception
            End Try
        Next
        ' After the reload every item is unchecked, so CheckedItems.Count is 0 and the delete
        ' button ends disabled.
        LoadRemoteComps()
        If CheckedListBoxControl1.CheckedItems.Count > 0 Then
            SimpleButton17.Enabled = True
        End If
        If CheckedListBoxControl1.CheckedItems.Count = 0 Then
            SimpleButton17.Enabled = False
        End If
        CheckedListBoxControl1.SelectedIndex = -1
        TextEdit1.Focus()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        ReadyForRemote()
    End Sub

    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        ReadyForRemote()
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        AuToHideToTrayLastTime = Now
        TextEdit1.Focus()
        Label37.Text = "Sending commands" & vbNewLine & "Please wait..."
        Label37.Visible = True
        ' SimpleButton24 stays disabled while commands are sent. DoEvents makes the "Please wait"
        ' label show before the loop blocks the UI.
        SimpleButton24.Enabled = False
        Application.DoEvents()
        Dim colcount As Integer = CheckedListBoxControl1.Items.Count
        Dim i As Integer = 0
        For i = 0 To colcount - 1
            Try
                If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                    ' Only "Restart" and "Shutdown" send anything. Any other action text leaves
                    ' the checked computers untouched.
                    If ComboBoxEdit1.SelectedItem = "Restart" Then
                        ' The force, reason, comment, warn-users, warning-time and extra-option
                        ' choices are read from the controls again for each computer, but stay the
                        ' same throughout the loop.
                        Remote_PC__Shutdown_Restart("r", CheckedListBoxControl1.Items.Item(i).ToString, CheckEdit20.Checked, ComboBoxEdit2.SelectedItem, MemoEdit1.Text, CheckEdit18.Checked, SpinEdit5.Value, CheckEdit19.Checked)
                    End If
                    If ComboBoxEdit1.SelectedItem = "Shutdown" Then
                        Remote_PC__Shutdown_Restart("s", CheckedListBoxControl1.Items.Item(i).ToString, CheckEdit20.Checked, ComboBoxEdit2.SelectedItem, MemoEdit1.Text, CheckEdit18.Checked, SpinEdit5.Value, CheckEdit19.Checked)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        Label37.Visible = False
        SimpleButton24.Enabled = True
        ' Same AutoClear rule as on tab change: a missing setting counts as True.
        If GetSetting("Shutdown_Manager", "Options", "AutoClear", True) = True Then
            Autoclear()
        End If
    End Sub

    Private Sub CheckEdit18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit18.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' Skips while the form is loading, so that restoring the stored value into the box is not
        ' saved straight back.
        If FormIsLoading = True Then
            Exit Sub
        End If
        ' The warning-time spinner is usable only while warning users is on.
        SpinEdit5.Enabled = CheckEdit18.Checked
        SaveSetting("Shutdown_Manager", "Options", "Remote_WarnUsers", CheckEdit18.Checked)
    End Sub

    Private Sub MemoExEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoExEdit2.EditValueChanged
        AuToHideToTrayLastTime = Now
        ' Enables SimpleButton8 only when the memo has text.
        If MemoExEdit2.Text = "" Then
            SimpleButton8.Enabled = False
        End If
        If MemoExEdit2.Text <> "" Then
            SimpleButton8.Enabled = True
        End If
    End Sub

    Private Sub ListBoxControl1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl1.GotFocus
        AuToHideToTrayLastTime = Now
        ' Focus moves straight to TextEdit3, so the list never keeps keyboard focus; entries are
        ' still chosen with the mouse.
        TextEdit3.Focus()
    End Sub

    Private Sub ListBoxControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        ' Each index shows exactly one panel and hides the rest: 0→11, 1→6, 2→9, 3→7, 4→16, 5→12,
        ' 6→13, 7→17, 8→23, 9→25. A new panel must be hidden in every case, or two panels will
        ' show at once.
        Select Case ListBoxControl1.SelectedIndex
            Case 0
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl11.Visible = True
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl7.Visible = False
                PanelControl12.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 1
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl6.Visible = True
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl7.Visible = False
                PanelControl12.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 2
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl9.Visible = True
                PanelControl11.Visible = False
                PanelControl6.Visible = False
                PanelControl7.Visible = False
                PanelControl12.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 3
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl7.Visible = True
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl12.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 4
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl16.Visible = True
                PanelControl12.Visible = False
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl13.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 5
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl12.Visible = True
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 6
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl13.Visible = True
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl12.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
            Case 7
                Label83.Visible = False
                ' Index 7 is the only case that shows SimpleButton27.
                PanelControl17.Visible = True
                PanelControl13.Visible = False
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl12.Visible = False
                PanelControl16.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
                SimpleButton27.Visible = True
            Case 8
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl23.Visible = True
                PanelControl13.Visible = False
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl12.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl25.Visible = False
            Case 9
                ' Index 9 refreshes the usage display before showing its panel, and it is the only
                ' case that shows Label83.
                Call SysUsageDisplay()
                SimpleButton27.Visible = False
                PanelControl25.Visible = True
                PanelControl23.Visible = False
                PanelControl13.Visible = False
                PanelControl7.Visible = False
                PanelControl11.Visible = False
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl12.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                Label83.Visible = True
            ' Any other index, such as -1 after the selection is cleared, falls back to the same
            ' layout as index 0.
            Case Else
                Label83.Visible = False
                SimpleButton27.Visible = False
                PanelControl11.Visible = True
                PanelControl9.Visible = False
                PanelControl6.Visible = False
                PanelControl7.Visible = False
                PanelControl12.Visible = False
                PanelControl13.Visible = False
                PanelControl16.Visible = False
                PanelControl17.Visible = False
                PanelControl23.Visible = False
                PanelControl25.Visible = False
        End Select

        TextEdit3.Focus()
    End Sub

    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click

    End Sub

    Private Sub SimpleButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton19.Click
        AuToHideToTrayLastTime = Now
        ' Saves the current entry as the default that the options page re-selects when opened.
        SaveSetting("Shutdown_Manager", "Options", "DefaultOption", ListBoxControl1.SelectedIndex)
    End Sub

    Private Sub CheckEdit21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit21.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' Skipped during form load so stored values are not written back while the controls are
        ' being filled.
        If FormIsLoading = True Then
            Exit Sub
        End If
        SaveSetting("Shutdown_Manager", "Options", "PlaySoundAlert", CheckEdit21.Checked)
        ' The sound choice affects what the time summary and the general summary show, so both are
        ' redrawn at once.
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

End Class
