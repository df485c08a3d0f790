' Event handlers on the main form save option and schedule edits to the per-user VB settings
' store, confirm and start immediate shutdown, restart or log off, and manage a list of remote
' computers. Each handler first refreshes the shared AuToHideToTrayLastTime timestamp, and most
' skip persisting while FormIsLoading is set. Remote computer names live as value names in the
' "Remote" settings section: adding one by hand or discovering them through the WinNT directory
' provider writes there, and LoadRemoteComps rebuilds the checked list from it. ReadyForRemote
' re-evaluates whether the remote action button may be enabled whenever the list, its checks or
' the reason change. Switching tabs resets transient editing state before preparing the newly
' selected page.
Imports System.Security
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Threading
Imports Microsoft.Win32
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Wednesday's time is persisted as a 24-hour "HH:mm" string under its own day section, so a
    ''' pick of 9:05 PM is stored as "21:05"; LoadDays(False) then refreshes the schedule from the
    ''' saved values.
    ''' </summary>
    Private Sub TimeEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEdit3.EditValueChanged
        ' Every handler updates this shared timestamp before any early exit, so even a change
        ' ignored during loading still counts as recent activity.
        AuToHideToTrayLastTime = Now

        ' Controls fire change events while the form fills them from saved settings; without this
        ' guard those values would be written straight back to the store.
        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "wed", "scheduledtime", Format(TimeEdit3.Time, "HH:mm"))
        LoadDays(False)

    End Sub

    ''' <summary>
    ''' Same save-then-reload pattern as Wednesday, writing the "thu" section.
    ''' </summary>
    Private Sub TimeEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "thu", "scheduledtime", Format(TimeEdit4.Time, "HH:mm"))
        LoadDays(False)

    End Sub

    ''' <summary>
    ''' Same pattern for the "fri" section.
    ''' </summary>
    Private Sub TimeEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEdit5.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "fri", "scheduledtime", Format(TimeEdit5.Time, "HH:mm"))
        LoadDays(False)

    End Sub

    ''' <summary>
    ''' Same pattern for the "sat" section.
    ''' </summary>
    Private Sub TimeEdit6_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEdit6.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "sat", "scheduledtime", Format(TimeEdit6.Time, "HH:mm"))
        LoadDays(False)

    End Sub

    ''' <summary>
    ''' Same pattern for the "sun" section.
    ''' </summary>
    Private Sub TimeEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeEdit7.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "sun", "scheduledtime", Format(TimeEdit7.Time, "HH:mm"))
        LoadDays(False)

    End Sub

    Private Sub MemoExEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoExEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now

        ' The clear button state is set before the loading guard so it matches the memo text even
        ' when the memo is filled at startup.
        If MemoExEdit1.Text = "" Then SimpleButton9.Enabled = False
        If MemoExEdit1.Text <> "" Then SimpleButton9.Enabled = True

        If FormIsLoading = True Then Exit Sub

        ' Saving on every edit means clearing the memo through SimpleButton9 also stores the empty
        ' text, since that assignment raises this event.
        SaveSetting("Shutdown_Manager", "Options", "Memo", MemoExEdit1.Text)

    End Sub

    Private Sub CheckEdit16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit16.CheckedChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' SaveSetting takes a string, so the Boolean is stored as "True" or "False"; the tray menu
        ' entry is enabled to match right away.
        SaveSetting("Shutdown_Manager", "Options", "DispShutdown", CheckEdit16.Checked)
        ToolStripMenuItem2.Enabled = CheckEdit16.Checked

    End Sub

    Private Sub CheckEdit14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit14.CheckedChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' Same pattern as the shutdown option, controlling the restart entry of the tray menu.
        SaveSetting("Shutdown_Manager", "Options", "DispRestart", CheckEdit14.Checked)
        RestartToolStripMenuItem1.Enabled = CheckEdit14.Checked

    End Sub

    Private Sub CheckEdit13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit13.CheckedChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' Same pattern, controlling the log off entry of the tray menu.
        SaveSetting("Shutdown_Manager", "Options", "DispLogoff", CheckEdit13.Checked)
        LogOffToolStripMenuItem1.Enabled = CheckEdit13.Checked

    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        ' The spin value is a Decimal; Convert.ToInt32 rounds it to the nearest whole number, with
        ' halves going to the even neighbour, before the log list is reloaded under the new
        ' retention.
        SaveSetting("Shutdown_Manager", "Options", "RetentionDays", SpinEdit4.Value)
        RetentionDays = Convert.ToInt32(SpinEdit4.Value)
        LoadLogs()
    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        AuToHideToTrayLastTime = Now

        Dim DResult As DialogResult = Windows.Forms.MessageBox.Show("Do you confirm you want to delete all saved logs ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        ' The Yes case is empty on purpose so execution falls through to the deletion; No or a
        ' dismissed dialog leave the logs untouched.
        Select Case DResult
            Case System.Windows.Forms.DialogResult.Yes
            Case System.Windows.Forms.DialogResult.No
                Exit Sub
            Case System.Windows.Forms.DialogResult.None
                Exit Sub
        End Select

        Try
            ' DeleteSetting raises an exception when the Logs section does not exist, for example
            ' after an earlier clear, which is why the failure is ignored.
            DeleteSetting("Shutdown_Manager", "Logs")
        Catch ex As Exception
            'nothing to worry about
        End Try
        ' The log view is reloaded whether or not anything was deleted, so it always reflects the
        ' store.
        LoadLogs()

    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        AuToHideToTrayLastTime = Now

        ' The button is normally disabled for an empty memo, but this check still avoids asking
        ' for confirmation when there is nothing to delete.
        If MemoExEdit1.Text = "" Then
            Exit Sub
        Else
            Dim DResult As DialogResult = Windows.Forms.MessageBox.Show("Do you confirm you want to delete the memo content ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case DResult
                Case System.Windows.Forms.DialogResult.Yes

                Case System.Windows.Forms.DialogResult.No
                    Exit Sub
                Case System.Windows.Forms.DialogResult.None
                    Exit Sub
            End Select
            ' Assigning empty text raises MemoExEdit1_EditValueChanged, which disables this button
            ' and saves the empty memo.
            MemoExEdit1.Text = ""
        End If

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick


    End Sub

    Private Sub RemoteShutdownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoteShutdownToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now

        ' No window is shown once a shutdown sequence has begun.
        If ShutdownStarted = True Then
            Exit Sub
        End If

        ' The remote page is selected and the form restored before the protection check, so the
        ' dialog opens over the remote tab.
        XtraTabControl1.SelectedTabPage = XtraTabPage5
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

    Private Sub CheckedListBoxControl1_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles CheckedListBoxControl1.ItemCheck
        AuToHideToTrayLastTime = Now

        ' The two complementary checks keep SimpleButton17 enabled only while at least one
        ' computer is checked.
        If CheckedListBoxControl1.CheckedItems.Count > 0 Then SimpleButton17.Enabled = True
        If CheckedListBoxControl1.CheckedItems.Count = 0 Then SimpleButton17.Enabled = False

        ReadyForRemote()

    End Sub

    Private Sub CheckedListBoxControl1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxControl1.LostFocus
        AuToHideToTrayLastTime = Now

        ' Clearing the selection and moving focus away leaves no highlighted row once the user
        ' leaves the list.
        CheckedListBoxControl1.SelectedIndex = -1
        TextEdit7.Focus()
    End Sub

    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        AuToHideToTrayLastTime = Now

        ' Each immediate action is refused while a shutdown sequence is already running, so two
        ' actions cannot be started.
        If ShutdownStarted = True Then Exit Sub

        Dim DResult As DialogResult = Windows.Forms.MessageBox.Show("Do you confirm you want to shutdown now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Select Case DResult
            Case System.Windows.Forms.DialogResult.Yes

            Case System.Windows.Forms.DialogResult.No
                Exit Sub
            Case System.Windows.Forms.DialogResult.None
                Exit Sub
        End Select

        ' AllowedToExit is raised before the action starts so the form is permitted to close while
        ' Windows ends the session.
        AllowedToExit = True

        ' The single letter tells DirectActions_logs which action to log and perform: "S" here for
        ' shutdown, "R" for restart, "L" for log off.
        DirectActions_logs("S")

    End Sub

    Private Sub SimpleButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton12.Click
        AuToHideToTrayLastTime = Now

        If ShutdownStarted = True Then Exit Sub

        Dim DResult As DialogResult = Windows.Forms.MessageBox.Show("Do you confirm you want to restart now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Select Case DResult
            Case System.Windows.Forms.DialogResult.Yes
            Case System.Windows.Forms.DialogResult.No
                Exit Sub
            Case System.Windows.Forms.DialogResult.None
                Exit Sub
        End Select

        ' Same confirmation flow as shutdown, passing "R".
        AllowedToExit = True

        DirectActions_logs("R")
    End Sub

    Private Sub SimpleButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton14.Click
        AuToHideToTrayLastTime = Now

        If ShutdownStarted = True Then Exit Sub

        Dim DResult As DialogResult = Windows.Forms.MessageBox.Show("Do you confirm you want to log off now ?", "Shutdown Scheduler", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Select Case DResult
            Case System.Windows.Forms.DialogResult.Yes
            Case System.Windows.Forms.DialogResult.No
                Exit Sub
            Case System.Windows.Forms.DialogResult.None
                Exit Sub
        End Select

        ' Same confirmation flow as shutdown, passing "L".
        AllowedToExit = True

        DirectActions_logs("L")
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now

        ' The add button stays disabled until a computer name has been typed, so an empty name is
        ' not saved through SimpleButton11.
        If TextEdit1.Text = "" Then SimpleButton11.Enabled = False
        If TextEdit1.Text <> "" Then SimpleButton11.Enabled = True

    End Sub

    Sub LoadRemoteComps()
        ' The list is cleared before BeginUpdate and repopulated in one batch, so it is rebuilt
        ' from the store on every call rather than merged.
        CheckedListBoxControl1.Items.Clear()
        CheckedListBoxControl1.Items.BeginUpdate()
        Try
            Dim a1 As String(,)
            Dim i As Integer
            ' GetAllSettings returns a two-column array of name and value pairs; only the name in
            ' column 0 is shown, because the stored values are empty.
            a1 = GetAllSettings("Shutdown_Manager", "Remote")
            ' Rows are walked over the first dimension, so two saved computers give indices 0 and
            ' 1, each added unchecked.
            For i = LBound(a1) To UBound(a1)
                CheckedListBoxControl1.Items.Add(a1(i, 0), CheckState.Unchecked, True)
            Next i


        Catch ex As Exception
            'nothing to worry about
        End Try
        ' EndUpdate runs after the Try block, so the list repaints even when reading the section
        ' failed and nothing was added.
        CheckedListBoxControl1.Items.EndUpdate()

    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        AuToHideToTrayLastTime = Now

        ' The computer name becomes the value name, so adding a name that is already stored
        ' rewrites the same entry instead of creating a second row.
        SaveSetting("Shutdown_Manager", "Remote", TextEdit1.Text, "")
        TextEdit1.Text = ""
        LoadRemoteComps()


    End Sub

    Private Sub SimpleButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton15.Click
        AuToHideToTrayLastTime = Now

        Dim ItemCount As Integer = CheckedListBoxControl1.Items.Count
        Dim cc As Integer
        cc = 0
        If ItemCount > 0 Then
            ' The one-based counter is shifted to zero-based indices, so three items are checked
            ' at 0, 1 and 2.
            For cc = 1 To ItemCount
                CheckedListBoxControl1.Items(cc - 1).CheckState = CheckState.Checked
            Next
        End If

    End Sub

    Private Sub SimpleButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton16.Click
        AuToHideToTrayLastTime = Now

        Dim ItemCount As Integer = CheckedListBoxControl1.Items.Count
        Dim cc As Integer
        cc = 0
        If ItemCount > 0 Then
            ' Same one-based loop as SimpleButton15, unchecking every item.
            For cc = 1 To ItemCount
                CheckedListBoxControl1.Items(cc - 1).CheckState = CheckState.Unchecked
            Next
        End If
    End Sub

    Sub ReadyForRemote()
        ' The remote button needs a non-empty list, at least one checked computer, and either a
        ' reason other than "Other" or, for "Other", some text in MemoEdit1.
        If CheckedListBoxControl1.Items.Count > 0 And CheckedListBoxControl1.CheckedItems.Count > 0 And (ComboBoxEdit2.SelectedItem <> "Other" Or (ComboBoxEdit2.SelectedItem = "Other" And MemoEdit1.Text <> "")) Then
            If PanelControl42.Visible = False Then SimpleButton10.Enabled = True
            ' While PanelControl42 is shown, the button is also tied to SimpleButton72 reading
            ' "Stop Messenger Service"; any other caption keeps it disabled.
            If PanelControl42.Visible = True Then
                If SimpleButton72.Text = "Stop Messenger Service" Then SimpleButton10.Enabled = True
                If SimpleButton72.Text <> "Stop Messenger Service" Then SimpleButton10.Enabled = False
            End If
        Else
            ' Any failed condition disables the button, so it never stays enabled from an earlier
            ' state.
            SimpleButton10.Enabled = False
        End If
    End Sub


    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        AuToHideToTrayLastTime = Now

        ' Switching tabs first resets transient state shared across pages: group boxes,
        ' selections, the note editor in read-only mode and its buttons enabled.
        GroupBox1.Visible = False
        GroupBox2.Visible = False

        SimpleButton65.Text = "Show Turn Off Monitor Options"
        CheckedListBoxControl1.SelectedIndex = -1
        CheckedListBoxControl2.SelectedIndex = -1
        TextEdit6.Text = ""
        SimpleButton47.Text = "Edit"
        MemoEdit3.Properties.ReadOnly = True

        ListBoxControl3.Enabled = True
        ListBoxControl4.Enabled = True
        SimpleButton43.Enabled = True
        SimpleButton45.Enabled = True

        ' AutoClear defaults to True when never saved, so Autoclear runs on each tab change unless
        ' the option was switched off.
        If GetSetting("Shutdown_Manager", "Options", "AutoClear", True) = True Then
            Autoclear()
        End If

        ' Clearing these selections sits in its own Try so a failure here does not stop the
        ' page-specific setup below.
        Try
            CheckedListBoxControl3.SelectedIndex = -1
            uxDrive.SelectedIndex = -1
        Catch ex As Exception
            'nothing to worry about
        End Try


        If XtraTabControl1.SelectedTabPage Is XtraTabPage5 Then
            ' The reason list is rebuilt each time the remote page opens; "Other" is added first
            ' so selecting index 0 picks it, which makes ReadyForRemote require memo text until
            ' another reason is chosen.
            ComboBoxEdit2.Properties.Items.Clear()
            ComboBoxEdit2.Properties.Items.BeginUpdate()
            ComboBoxEdit2.Properties.Items.Add("Other")
            'add the standard groupings here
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

            Dim NetType As Boolean = False
            Dim theInfo As NetworkInformation

            theInfo = NetworkInformation.LocalComputer

            ' Workgroup and domain membership both fill the name box, enable the search button
            ' with a matching caption and store the name for SimpleButton18; any other status
            ' disables the search and clears the stored name.
            If theInfo.Status = NetworkInformation.JoinStatus.Workgroup Then
                NetType = True
                TextEdit2.Text = theInfo.DomainName
                SimpleButton18.Text = "Find Computers on Workgroup"
                SimpleButton18.Enabled = True
                FoundinfoDomainName = theInfo.DomainName

            ElseIf theInfo.Status = NetworkInformation.JoinStatus.Domain Then
                NetType = True
                TextEdit2.Text = theInfo.DomainName
                SimpleButton18.Text = "Find Computers on Domain"
                SimpleButton18.Enabled = True
                FoundinfoDomainName = theInfo.DomainName

            Else
                TextEdit2.Text = ""
                SimpleButton18.Text = "Find Computers"
                SimpleButton18.Enabled = False
                FoundinfoDomainName = ""


            End If

        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage2 Then
            PanelControl56.Visible = False
            PanelControl61.Visible = False
            ' The saved default selection is restored, and index 4 additionally reveals
            ' PanelControl56.
            ListBoxControl2.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultSetting", 0)

            If ListBoxControl2.SelectedIndex = 4 Then
                PanelControl61.Visible = False
                PanelControl56.Visible = True
            End If
            PassMessage()
        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage3 Then
            ' The saved default option is restored and the three input boxes are emptied on each
            ' visit.
            ListBoxControl1.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultOption", 0)

            TextEdit8.Text = ""
            TextEdit9.Text = ""
            TextEdit10.Text = ""

        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage6 Then

            Try
                ' The help page is loaded from Help.mht in the application folder; a failure
                ' leaves the browser as it was.
                Dim url1 As New Uri(System.Windows.Forms.Application.StartupPath + "\Help.mht")
                WebBrowser1.Url = url1
            Catch ex As Exception
            End Try

        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage7 Then
            LoadRegNotes()
            ' Notes are reloaded from the store before restoring the saved default note option,
            ' and DoEvents lets the page repaint before the first-use check.
            ListBoxControl3.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultNoteOption", 0)
            ListBoxControl4.SelectedIndex = -1
            PanelControl37.Dock = DockStyle.Fill
            LaunchNoteSettings()
            Application.DoEvents()

            Try
                ' The first-use flag is written as "False" before the warning appears, so the
                ' notice is shown at most once even if displaying it fails.
                If GetSetting("Shutdown_Manager", "Options", "SharedNotesFirstUse", True) = True Then
                    SaveSetting("Shutdown_Manager", "Options", "SharedNotesFirstUse", "False")
                    System.Windows.Forms.MessageBox.Show("Before start using Shared Notes we advise you to read the help included" & ControlChars.NewLine & "in order to avoid a wrong usage of this function." & vbNewLine & vbNewLine & _
                                "This message will not appear anymore...", "TalriNo.be Shutdown Scheduler - First Shared Notes Use", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                 MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification)
                End If
            Catch ex As Exception
                Application.DoEvents()
            End Try

        ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPage9 Then

            ' The saved default tray option is restored before LaunchTraySettings applies it.
            ListBoxControl5.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "DefaultTrayOption", 0)
            LaunchTraySettings()
            uxDrive.SelectedIndex = -1

        End If

        ' Leaving the help page unloads the browser so the help document is not kept open on other
        ' tabs.
        If XtraTabControl1.SelectedTabPage IsNot XtraTabPage6 Then
            'clear browser
            Try
                WebBrowser1.Url = Nothing
            Catch ex As Exception
            End Try

        End If

        ' A note being created on the notes page is cancelled when another tab is selected,
        ' restoring the buttons and lists and reselecting the first option if none was chosen.
        If XtraTabControl1.SelectedTabPage IsNot XtraTabPage7 Then
            'edit cancel for safety
            If SimpleButton45.Text = "Cancel" Then
                SimpleButton45.Text = "New note"
                SimpleButton48.Visible = False
                ListBoxControl3.Enabled = True
                ListBoxControl4.Enabled = True
                SimpleButton43.Enabled = True
                If ListBoxControl3.SelectedIndex = -1 Then ListBoxControl3.SelectedIndex = 0
                LaunchNoteSettings()
                ListBoxControl3.Focus()
            End If

        End If

    End Sub


    Private Sub SimpleButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton18.Click
        AuToHideToTrayLastTime = Now

        ' The list is emptied and ReadyForRemote run first, so the remote button is disabled while
        ' the search is in progress.
        CheckedListBoxControl1.Items.Clear()
        ReadyForRemote()
        Label36.Visible = True
        ' DoEvents lets the busy label paint before the directory query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim ItemArray As String()
            ItemArray = GetDomList(FoundinfoDomainName)

            Dim strItem As String

            For Each strItem In ItemArray

                ' Found names are stored lowercased in the Remote section alongside any names
                ' already saved, so discovery adds to the list rather than replacing it.
                SaveSetting("Shutdown_Manager", "Remote", LCase(strItem), "")
            Next strItem
        Catch ex As Exception
            ' A failed directory query is reported to the user, but the list is still reloaded
            ' from whatever was saved.
            MessageBox.Show(ex.Message, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        LoadRemoteComps()
        Label36.Visible = False
        ReadyForRemote()
    End Sub

    ' Helper function to pass the name of a domain and returns a list of Computer Names
    Function GetDomList(ByVal domain As String) As String()
        ' Starting with an empty array means a domain with no computers returns zero elements
        ' rather than Nothing, so callers can loop over the result directly.
        Dim List() As String = New String() {} ' Defualt to ZERO elements 
        Dim DomComps As New System.Collections.Specialized.StringCollection()
        ' Bind to the given domain or workgroup
        Using objDomain As New System.DirectoryServices.DirectoryEntry("WinNT://" & domain)
            Dim child As System.DirectoryServices.DirectoryEntry
            For Each child In objDomain.Children
                Try
                    ' Only children whose schema class is "Computer" are kept; users, groups and
                    ' other members are skipped.
                    If child.SchemaClassName = "Computer" Then
                        DomComps.Add(child.Name)
                    End If
                Finally
                    ' Each child entry is disposed in Finally, so it is released even if reading
                    ' its class or name throws.
                    child.Dispose()
                End Try
            Next
        End Using

        If DomComps.Count > 0 Then
            ' The collection is copied into an array of exact size, so three names give New
            ' String(2) holding indices 0 through 2.
            List = New String(DomComps.Count - 1) {}
            DomComps.CopyTo(List, 0)
        End If

        Return List
    End Function


End Class
