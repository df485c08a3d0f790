' Runs the notes area of the form: saving the user's name and mail, starting or cancelling a new
' note, switching between the two list boxes, and showing the selected note's text, details and
' permissions. Notes are kept with VB's SaveSetting/GetSetting, keyed by ids in NotesList.
' NotesList is indexed by list position plus one. The handlers share SharedNotestUserName,
' NetworkAvailable, EditingNote and FormIsLoading, and several buttons use their caption ("Edit
' Info"/"Save Info", "New note"/"Cancel") as mode state. Selection changes go through
' LaunchNoteSettings and LaunchNoteVisual, and then MarkNoteRead.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Notes"

    ''' <summary>
    ''' The caption is the mode flag. "Edit Info" unlocks the identity fields, and any other caption
    ''' saves them. AuToHideToTrayLastTime is refreshed before the FormIsLoading guard, so even
    ''' clicks during loading update it.
    ''' </summary>
    Private Sub SimpleButton44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton44.Click
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        If SimpleButton44.Text = "Edit Info" Then
            SimpleButton44.Text = "Save Info"
            TextEdit12.Properties.ReadOnly = False
            TextEdit13.Properties.ReadOnly = False
            TextEdit14.Properties.ReadOnly = False
            TextEdit12.Enabled = True
            TextEdit13.Enabled = True
            TextEdit14.Enabled = True
            SimpleButton45.Enabled = False
            SimpleButton50.Enabled = True
            SimpleButton46.Enabled = True
        Else
            ' Only the name and mail are persisted here. TextEdit12's value is not read in this
            ' branch.
            SharedNotestUserName = TextEdit13.Text
            SharedNotestUserMail = TextEdit14.Text
            SaveSetting("Shutdown_Manager", "Options", "SharedNotestUserName", SharedNotestUserName)
            SaveSetting("Shutdown_Manager", "Options", "SharedNotestUserMail", SharedNotestUserMail)
            ' NotesUserData decides the next mode from the saved name. Saving a blank name leaves
            ' the caption at "Save Info" and the fields open, so the user cannot get back to the
            ' locked state without a name.
            NotesUserData()
            Try
                ' Any exception from CheckNetworkFiles is swallowed, so LoadRegNotes still reloads
                ' the notes list after a network failure.
                CheckNetworkFiles()
            Catch ex As Exception
                Application.DoEvents()
            End Try
            LoadRegNotes()
        End If
    End Sub

    ''' <summary>
    ''' Sets the identity controls to match SharedNotestUserName. A non-empty name locks the fields
    ''' and enables SimpleButton45. An empty name reopens the fields and disables it. In the locked
    ''' branch TextEdit12 is only disabled; its ReadOnly flag is left as it was.
    ''' </summary>
    Sub NotesUserData()
        If SharedNotestUserName <> "" Then
            SimpleButton44.Text = "Edit Info"
            TextEdit13.Properties.ReadOnly = True
            TextEdit14.Properties.ReadOnly = True
            TextEdit12.Enabled = False
            TextEdit13.Enabled = False
            TextEdit14.Enabled = False
            SimpleButton45.Enabled = True
            SimpleButton50.Enabled = False
            SimpleButton46.Enabled = False
        Else
            SimpleButton44.Text = "Save Info"
            TextEdit12.Properties.ReadOnly = False
            TextEdit13.Properties.ReadOnly = False
            TextEdit14.Properties.ReadOnly = False
            TextEdit12.Enabled = True
            TextEdit13.Enabled = True
            TextEdit14.Enabled = True
            SimpleButton45.Enabled = False
            SimpleButton50.Enabled = True
            SimpleButton46.Enabled = True
        End If
    End Sub


    Private Sub SimpleButton45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton45.Click
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        StartNewNote()
    End Sub

    ''' <summary>
    ''' Toggles on SimpleButton45's caption. "New note" opens the blank new-note panel, and "Cancel"
    ''' restores browsing. Any other caption does nothing.
    ''' </summary>
    Sub StartNewNote()
        If SimpleButton45.Text = "New note" Then
            EditingNote = False
            ' Clearing the selection raises ListBoxControl4's SelectedIndexChanged. With index -1,
            ' MarkNoteRead saves nothing, and LaunchNoteVisual shows the empty-state panel before
            ' the fields below are cleared.
            ListBoxControl4.SelectedIndex = -1
            SimpleButton45.Text = "Cancel"
            TextEdit17.Properties.ReadOnly = False
            TextEdit17.Text = ""
            MemoEdit2.Text = ""
            ' Lets pending UI events run before the combo default is applied.
            Application.DoEvents()
            ComboBoxEdit16.SelectedIndex = 1
            ListBoxControl3.Enabled = False
            ListBoxControl4.Enabled = False
            SimpleButton43.Enabled = False
            SimpleButton53.Enabled = False
            PanelControl34.Visible = False
            PanelControl36.Visible = False
            DateEdit1.DateTime = Now()
            ' Offline, a new note starts as not public, and its two dependent options are
            ' disabled. Their stored defaults are still loaded, so they are in place if the public
            ' box is later enabled.
            If NetworkAvailable = True Then
                CheckEdit45.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesPublic", True)
                CheckEdit44.Enabled = CheckEdit45.Checked
                CheckEdit48.Enabled = CheckEdit45.Checked
                CheckEdit44.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowEdit", True)
                CheckEdit48.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowDelete", False)
            Else
                CheckEdit45.Checked = False
                CheckEdit44.Enabled = False
                CheckEdit44.Enabled = False
                CheckEdit48.Enabled = False
                CheckEdit44.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowEdit", True)
                CheckEdit48.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowDelete", False)
            End If
            CheckEdit47.Checked = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesEnableReminder", False)
            ' The stored string, default "09:00", is converted implicitly to the control's time
            ' value.
            TimeEdit9.Time = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesReminderTime", "09:00")
            PanelControl35.Visible = True
            ' The submit button is shown but starts disabled.
            SimpleButton48.Enabled = False
            SimpleButton48.Visible = True
            TextEdit17.Focus()
        ElseIf SimpleButton45.Text = "Cancel" Then
            EditingNote = False
            TextEdit17.Properties.ReadOnly = False
            SimpleButton45.Text = "New note"
            SimpleButton48.Visible = False
            ListBoxControl3.Enabled = True
            ListBoxControl4.Enabled = True
            SimpleButton43.Enabled = True
            ' If ListBoxControl3 has no selection, LaunchNoteSettings would match neither case.
            ' Forcing index 0 raises SelectedIndexChanged, and the explicit call below also covers
            ' the case where the index was already set and no event fires.
            If ListBoxControl3.SelectedIndex = -1 Then ListBoxControl3.SelectedIndex = 0
            LaunchNoteSettings()
            ListBoxControl3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Focus is pushed straight to TextEdit15, so this list never keeps keyboard focus.
    ''' </summary>
    Private Sub ListBoxControl3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl3.GotFocus
        AuToHideToTrayLastTime = Now
        TextEdit15.Focus()
    End Sub

    Private Sub ListBoxControl3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl3.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        LaunchNoteSettings()
    End Sub

    ''' <summary>
    ''' Shows the pane for ListBoxControl3's selection. Index 0 clears the note selection, shows
    ''' PanelControl34 and hides the note buttons. Index 1 shows the note pane and refreshes it. For
    ''' -1 neither pane changes. In every case the edit button returns to "Edit" with a read-only
    ''' memo, and the new-note panel is hidden.
    ''' </summary>
    Sub LaunchNoteSettings()
        SimpleButton47.Text = "Edit"
        MemoEdit3.Properties.ReadOnly = True
        Select Case ListBoxControl3.SelectedIndex
            Case 0
                ListBoxControl4.SelectedIndex = -1
                PanelControl34.Visible = True
                PanelControl36.Visible = False
                SimpleButton53.Visible = False
                SimpleButton49.Visible = False
                SimpleButton54.Visible = False
                SimpleButton55.Visible = False
            Case 1
                PanelControl36.Visible = True
                PanelControl34.Visible = False
                SimpleButton53.Visible = True
                SimpleButton49.Visible = True
                SimpleButton54.Visible = True
                SimpleButton55.Visible = True
                ' SimpleButton53 is enabled only when at least one note is listed.
                If ListBoxControl4.ItemCount > 0 Then SimpleButton53.Enabled = True
                If ListBoxControl4.ItemCount = 0 Then SimpleButton53.Enabled = False
                LaunchNoteVisual()
        End Select
        PanelControl35.Visible = False
        Application.DoEvents()
    End Sub

    Private Sub ListBoxControl4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl4.Click
        AuToHideToTrayLastTime = Now
        ' Clicking a note switches the left list to the notes entry (index 1). Its
        ' SelectedIndexChanged then brings up the note pane.
        If ListBoxControl4.ItemCount > 0 Then ListBoxControl3.SelectedIndex = 1
        MarkNoteRead()
    End Sub

    Private Sub ListBoxControl4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl4.GotFocus
        AuToHideToTrayLastTime = Now
        TextEdit15.Focus()
        LaunchNoteVisual()
        MarkNoteRead()
    End Sub

    Private Sub ListBoxControl4_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxControl4.MouseDoubleClick
        AuToHideToTrayLastTime = Now
        ' Double-clicks are ignored while the new-note panel is open.
        If PanelControl35.Visible = True Then Exit Sub
        ' Edit mode is entered only when LaunchNoteVisual has left the edit button enabled for
        ' this note and a real item is selected.
        If SimpleButton47.Enabled = True And ListBoxControl4.SelectedIndex <> -1 And ListBoxControl4.ItemCount > 0 Then EnterExitEditMode()
        MarkNoteRead()
    End Sub

    ''' <summary>
    ''' Copies the selected note's N_Reminder_LastEdit into N_Reminder_LastRead. The note then
    ''' counts as read up to its last edit. Errors, such as an index past the end of NotesList, are
    ''' swallowed. CheckReadNotes runs even when nothing is selected.
    ''' </summary>
    Sub MarkNoteRead()
        If ListBoxControl4.SelectedIndex <> -1 Then
            Dim Area As String = "Shutdown_Manager_Notes_Data"
            ' List position 0 maps to NotesList(1).
            Dim I As Integer = ListBoxControl4.SelectedIndex + 1
            Try
                SaveSetting(Area, NotesList(I), "N_Reminder_LastRead", GetSetting(Area, NotesList(I), "N_Reminder_LastEdit", ""))
            Catch ex As Exception
            End Try
        End If
        CheckReadNotes()
    End Sub

    Private Sub ListBoxControl4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl4.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        ' A new selection always drops out of edit mode before the note is redrawn.
        SimpleButton47.Text = "Edit"
        MemoEdit3.Properties.ReadOnly = True
        LaunchNoteVisual()
        MarkNoteRead()
    End Sub

    ''' <summary>
    ''' Fills the note pane from storage. The body is read from section "Notes" of
    ''' "Shutdown_Manager_Data", keyed by the note id. The creator, dates, flags and importance are
    ''' read from the note's own section in "Shutdown_Manager_Notes_Data".
    ''' </summary>
    Sub LaunchNoteVisual()
        Dim AreaU As String = "Shutdown_Manager_Users_Data"
        Dim AreaN As String = "Shutdown_Manager_Notes_Data"
        Dim AreaL As String = "Shutdown_Manager_Notes_List"
        Dim Area As String = "Shutdown_Manager_Data"
        Dim Scope As String = ""

        ' With no note selected, or none listed, shows the empty-state panel and disables the
        ' selection-dependent buttons.
        If ListBoxControl4.SelectedIndex = -1 Or ListBoxControl4.ItemCount = 0 Then
            NotesPanelDisplay()
            Label115.Text = ""
            PanelControl37.Visible = True
            SimpleButton49.Enabled = False
            SimpleButton55.Enabled = False
            DisplayExtClockNotesTotal = ListBoxControl4.ItemCount
        Else
            PanelControl37.Visible = False
            Label115.Text = "Note " & ListBoxControl4.SelectedIndex + 1 & " on " & ListBoxControl4.ItemCount
            ' Permissions depend on whether the current user created the note. The creator can
            ' always edit and delete a private note, and a public note only while online. Anyone
            ' else needs all three: a public note, the matching allow flag and the network. For
            ' example, a public note with N_AllowEdit True but N_AllowDelete False, viewed online,
            ' enables Edit but not Delete.
            If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "Creator", "") = SharedNotestUserName Then
                CheckEdit45.Enabled = True
                CheckEdit44.Enabled = True
                CheckEdit48.Enabled = True
                ' GetSetting returns text such as "True". The comparison converts it, and an
                ' absent flag defaults to False.
                If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Public", False) = True Then
                    If NetworkAvailable = True Then
                        SimpleButton49.Enabled = True
                        SimpleButton47.Enabled = True
                    Else
                        SimpleButton49.Enabled = False
                        SimpleButton47.Enabled = False
                    End If
                Else
                    SimpleButton49.Enabled = True
                    SimpleButton47.Enabled = True
                End If
                CheckEdit45.Enabled = True
                CheckEdit44.Enabled = True
                CheckEdit48.Enabled = True
            Else
                CheckEdit45.Enabled = False
                CheckEdit44.Enabled = False
                CheckEdit48.Enabled = False
                If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Public", False) = True And GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_AllowDelete", False) = True Then
                    If NetworkAvailable = True Then
                        SimpleButton49.Enabled = True
                    Else
                        SimpleButton49.Enabled = False
                    End If
                Else
                    SimpleButton49.Enabled = False
                End If
                If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Public", False) = True And GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_AllowEdit", False) = True Then
                    If NetworkAvailable = True Then
                        SimpleButton47.Enabled = True
                    Else
                        SimpleButton47.Enabled = False
                    End If
                Else
                    SimpleButton47.Enabled = False
                End If
            End If
            ' Fields are cleared first, so a failure inside the Try leaves them blank instead of
            ' showing the previous note's values.
            TextEdit16.Text = ""
            MemoEdit3.Text = ""
            Label103.Text = ""
            Label104.Text = ""
            Label109.Text = ""
            Label110.Text = ""
            TextEdit16.Text = ListBoxControl4.SelectedItem
            Try
                MemoEdit3.Text = GetSetting(Area, "Notes", NotesList(ListBoxControl4.SelectedIndex + 1), "")
                Label103.Text = "Created by " & GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "Creator")
                Label104.Text = "Creation date " & GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "CreationDate")
                ' The reminder line is shown only when a reminder is set and has not yet been
                ' displayed. If the stored date or time is empty, the conversion throws. Control
                ' then jumps to the Catch, which skips the scope, importance and total updates.
                If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Reminder", False) = True And GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Reminder_Displayed", False) = False Then
                    Dim Date1 As Date = GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Reminder_Date", "")
                    Dim Time1 As Date = GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Reminder_Time", "")
                    Label109.Text = "Reminder set on " & Date1.Date & " at " & Format(Time1, "t")
                End If
                ' With no stored flag, this label falls back to False, as the permission checks
                ' above do, so the label and the buttons agree for such a note.
                If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Public", False) = False Then
                    Scope = "Private Note"
                Else
                    Scope = "Public Note"
                    If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_AllowEdit", False) = True Then Scope = Scope & " - Edit allowed"
                    If GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_AllowDelete", False) = True Then Scope = Scope & " - Delete allowed"
                End If
                ' The scope text takes the first free label. Without a reminder line it goes in
                ' Label109, and otherwise below it in Label110.
                If Label109.Text = "" Then
                    Label109.Text = Scope
                Else
                    Label110.Text = Scope
                End If
                Label108.Text = ""
                ' Importance defaults to 1. For example, "0" shows "High Importance" in crimson,
                ' while a value other than 0, 1 or 2 leaves the label empty.
                Dim Imp As String = GetSetting(AreaN, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Importance", 1)
                If Imp = "0" Then
                    Label108.ForeColor = Color.Crimson
                    Label108.Text = "High Importance"
                ElseIf Imp = "1" Then
                    Label108.ForeColor = Color.DeepSkyBlue
                    Label108.Text = "Normal Importance"
                ElseIf Imp = "2" Then
                    Label108.ForeColor = Color.DimGray
                    Label108.Text = "Low Importance"
                End If
                ' The external total is updated here only when every read above succeeded.
                DisplayExtClockNotesTotal = ListBoxControl4.ItemCount
            Catch ex As Exception
            End Try
            Application.DoEvents()
            ' SimpleButton55 is enabled even if the Try failed.
            SimpleButton55.Enabled = True
        End If
    End Sub

    Private Sub SimpleButton43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton43.Click
        AuToHideToTrayLastTime = Now
        ' Stores ListBoxControl3's current index as the default option, which can be -1 when
        ' nothing is selected.
        SaveSetting("Shutdown_Manager", "Options", "DefaultNoteOption", ListBoxControl3.SelectedIndex)
    End Sub

    Private Sub CheckEdit45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit45.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The allow-edit and allow-delete options apply only to public notes, so they follow this
        ' box.
        CheckEdit44.Enabled = CheckEdit45.Checked
        CheckEdit48.Enabled = CheckEdit45.Checked
    End Sub

    Private Sub CheckEdit47_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit47.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The reminder date and time are editable only while the reminder box is checked.
        ' CheckIfOKtoSubmitNew then re-evaluates the new note.
        DateEdit1.Enabled = CheckEdit47.Checked
        TimeEdit9.Enabled = CheckEdit47.Checked
        CheckIfOKtoSubmitNew()
    End Sub


#End Region


End Class
