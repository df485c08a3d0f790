' Manages shared notes stored through the VB registry settings API. Titles are kept by note key in
' the Notes_List section, each note's attributes sit in a section named after its key, and bodies
' sit under Shutdown_Manager_Data/Notes. LoadRegNotes fills ListBoxControl4 with titles and the
' 1-based NotesList array with keys, so list row X maps to NotesList(X + 1) throughout;
' CheckReadNotes then marks unread public notes and NotesPanelDisplay summarises them.
' EnterExitEditMode loads a note into the editor and sets EditingNote/EditedNote,
' CheckIfOKtoSubmitNew gates the sharing checkboxes on network availability and ownership, and
' SendAfterSubmit saves locally and to the network before rebuilding the list. Each handler stamps
' AuToHideToTrayLastTime, and most return early while FormIsLoading is set.
Imports System.ServiceProcess


Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.Interaction


Imports System.Media
Imports System.Management
Imports System.Management.Instrumentation
Imports System.DirectoryServices

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging

Imports System.Object

Imports System.Windows.Forms
Imports System.Windows.Forms.ToolTip
Imports System.Windows.Forms.Screen

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.EventArgs
Imports Microsoft.Win32.UserPreferenceChangingEventArgs
Imports Microsoft.Win32.UserPreferenceChangedEventArgs


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Functions/Subs"


    ''' <summary>
    ''' Commits the editor contents. A new note is saved with an empty key argument, while an edited
    ''' note is saved under EditedNote. Public notes also go to the network, and an edited note that
    ''' was made private loses its network copy. Afterwards the editor returns to browse mode and
    ''' the list is rebuilt from the registry.
    ''' </summary>
    Public Sub SendAfterSubmit()
        AuToHideToTrayLastTime = Now
        ' Disabling the form and pumping messages blocks clicks during the save and lets the
        ' disabled state paint first.
        Me.Enabled = False
        Application.DoEvents()

        Dim Valueq As String = "Shutdown_Manager_Notes_Data"
        ' One timestamp is captured so the registry and network copies receive the same time.
        Dim NOW_TIME As Date = Now

        If EditingNote = False Then '-------------------------------------------- If button says "NEW" and click GIES
            SaveNoteToReg(NOW_TIME, SharedNotestUserName, ComboBoxEdit16.SelectedIndex, CheckEdit45.Checked, CheckEdit44.Checked, CheckEdit48.Checked, CheckEdit47.Checked, DateEdit1.DateTime, TimeEdit9.Time, TextEdit17.Text, MemoEdit2.Text, "", False, Now.Date.ToString, "", True)
            If CheckEdit45.Checked = True Then SaveNoteToNetwork(NOW_TIME, ComboBoxEdit16.SelectedIndex, CheckEdit45.Checked, CheckEdit44.Checked, CheckEdit48.Checked, CheckEdit47.Checked, DateEdit1.DateTime, TimeEdit9.Time, TextEdit17.Text, MemoEdit2.Text, "")
        ElseIf EditingNote = True Then '--------------------------------------------------------- If button says "CANCEL EDIT" and click GIES
            ' The original Creator is read back from the stored note, so an edit by another user
            ' keeps the note under its first creator.
            SaveNoteToReg(NOW_TIME, GetSetting(Valueq, EditedNote, "Creator"), ComboBoxEdit16.SelectedIndex, CheckEdit45.Checked, CheckEdit44.Checked, CheckEdit48.Checked, CheckEdit47.Checked, DateEdit1.DateTime, TimeEdit9.Time, TextEdit17.Text, MemoEdit2.Text, EditedNote, False, Now.Date.ToString, "", True)
            If CheckEdit45.Checked = True Then
                SaveNoteToNetwork(NOW_TIME, ComboBoxEdit16.SelectedIndex, CheckEdit45.Checked, CheckEdit44.Checked, CheckEdit48.Checked, CheckEdit47.Checked, DateEdit1.DateTime, TimeEdit9.Time, TextEdit17.Text, MemoEdit2.Text, EditedNote)
            Else
                ' Unchecking Public on an existing note removes its network copy while the local
                ' one is kept.
                DeleteFromNetwork(EditedNote)
            End If
        End If

        ' Restores browse mode: the submit button is hidden and both list boxes and SimpleButton43
        ' become usable again.
        SimpleButton45.Text = "New note"
        SimpleButton48.Visible = False
        ListBoxControl3.Enabled = True
        ListBoxControl4.Enabled = True
        SimpleButton43.Enabled = True
        If ListBoxControl3.SelectedIndex = -1 Then ListBoxControl3.SelectedIndex = 0

        LaunchNoteSettings()
        ' LoadRegNotes rebuilds ListBoxControl4 and NotesList, so row indexes now reflect the
        ' saved data.
        LoadRegNotes()
        LaunchNoteVisual()
        ListBoxControl3.Focus()

        ' SimpleButton53 is enabled only when at least one note is listed.
        If ListBoxControl4.ItemCount > 0 Then SimpleButton53.Enabled = True
        If ListBoxControl4.ItemCount = 0 Then SimpleButton53.Enabled = False

        ' The edit flag is cleared only after the rebuild, so code run during the refresh still
        ' sees the edit state.
        EditingNote = False

        Me.Enabled = True
        Application.DoEvents()
    End Sub

#End Region


    ''' <summary>
    ''' Submit button handler; ignored while the form is loading.
    ''' </summary>
    Private Sub SimpleButton48_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton48.Click
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SendAfterSubmit()
    End Sub




    ''' <summary>
    ''' Reads every title from the Notes_List section, where GetAllSettings yields a two-column
    ''' array of key (column 0) and title (column 1). Titles go to ListBoxControl4 in order and keys
    ''' to NotesList starting at index 1. For example, with two notes NotesList(1) and NotesList(2)
    ''' are filled and index 0 stays unused.
    ''' </summary>
    Public Sub LoadRegNotes()
        Dim I As Integer
        Dim NotesCount As Integer

        Dim Valueu As String = "Shutdown_Manager_Users_Data"
        Dim Valueq As String = "Shutdown_Manager_Notes_Data"
        Dim Valueqx As String = "Shutdown_Manager_Notes_List"
        Dim Value As String = "Shutdown_Manager_Data"
        NotesCount = 0
        ListBoxControl4.Items.Clear()
        ListBoxControl4.Items.BeginUpdate()

        ' When the section has no entries, GetAllSettings returns no array, so the bounds calls
        ' throw and the empty catch leaves the list empty.
        Try
            Dim NameList(,) As String = GetAllSettings(Valueqx, "Notes_List")
            Dim Min As Integer = LBound(NameList, 1)
            Dim Max As Integer = UBound(NameList, 1)
            For I = Min To Max

                ListBoxControl4.Items.Add(NameList(I, 1))

                NotesCount = NotesCount + 1
                ' ReDim Preserve grows the array by one slot per note and keeps the keys already
                ' stored.
                ReDim Preserve NotesList(NotesCount)
                NotesList(NotesCount) = NameList(I, 0)

            Next
        Catch ex As Exception
        End Try

        ListBoxControl4.Items.EndUpdate()

        ' The note total is copied into DisplayExtClockNotesTotal before unread markers are
        ' applied.
        DisplayExtClockNotesTotal = ListBoxControl4.ItemCount

        CheckReadNotes()
        ' After CheckReadNotes, so the panel counts the unread notes of this load.
        NotesPanelDisplay()
    End Sub

    ''' <summary>
    ''' Writes the summary label using the flags and totals CheckReadNotes left: a count of all
    ''' notes, new unread notes (never read) and modified unread notes (edited since last read).
    ''' Example: 3 notes with 1 new and 2 modified gives the lines "3 notes available", "1 new
    ''' unread note" and "2 modified unread notes", with new listed before modified.
    ''' </summary>
    Public Sub NotesPanelDisplay()
        Dim One As String = ""
        Dim Two As String = ""
        Dim Thr As String = ""
        If ListBoxControl4.ItemCount = 0 Then
            Label105.Text = "No items to display"
        ElseIf UnreadNotes = True And UnreadNewNotes = False Then
            If ListBoxControl4.ItemCount = 1 Then One = "1 note available"
            If ListBoxControl4.ItemCount > 1 Then One = ListBoxControl4.ItemCount & " notes available"
            If UnreadNotesTotal = 1 Then Two = "1 modified unread note"
            If UnreadNotesTotal > 1 Then Two = UnreadNotesTotal & " modified unread notes"

            Label105.Text = "No selected note" & vbCrLf & vbCrLf & One & vbCrLf & Two
        ElseIf UnreadNotes = False And UnreadNewNotes = True Then
            If ListBoxControl4.ItemCount = 1 Then One = "1 note available"
            If ListBoxControl4.ItemCount > 1 Then One = ListBoxControl4.ItemCount & " notes available"
            If UnreadNewNotesTotal = 1 Then Two = "1 new unread note"
            If UnreadNewNotesTotal > 1 Then Two = UnreadNewNotesTotal & " new unread notes"

            Label105.Text = "No selected note" & vbCrLf & vbCrLf & One & vbCrLf & Two
        ElseIf UnreadNotes = True And UnreadNewNotes = True Then
            If ListBoxControl4.ItemCount = 1 Then One = "1 note available"
            If ListBoxControl4.ItemCount > 1 Then One = ListBoxControl4.ItemCount & " notes available"
            If UnreadNotesTotal = 1 Then Two = "1 modified unread note"
            If UnreadNotesTotal > 1 Then Two = UnreadNotesTotal & " modified unread notes"

            If UnreadNewNotesTotal = 1 Then Thr = "1 new unread note"
            If UnreadNewNotesTotal > 1 Then Thr = UnreadNewNotesTotal & " new unread notes"

            Label105.Text = "No selected note" & vbCrLf & vbCrLf & One & vbCrLf & Thr & vbCrLf & Two
        Else
            ' With nothing unread, the label is replaced only when no row is selected; with a
            ' selection it is left as it was.
            If ListBoxControl4.ItemCount = 1 And ListBoxControl4.SelectedIndex = -1 Then Label105.Text = "No selected note" & vbCrLf & vbCrLf & "1 note available"
            If ListBoxControl4.ItemCount > 1 And ListBoxControl4.SelectedIndex = -1 Then Label105.Text = "No selected note" & vbCrLf & vbCrLf & ListBoxControl4.ItemCount & " notes available"
        End If

        ' Image 0 of ImageCollection2 marks an empty list and image 1 a non-empty one.
        If ListBoxControl4.ItemCount = 0 Then PictureEdit10.Image = ImageCollection2.Images.Item(0)
        If ListBoxControl4.ItemCount > 0 Then PictureEdit10.Image = ImageCollection2.Images.Item(1)
    End Sub

    ''' <summary>
    ''' Walks every listed note and, for public ones only, compares N_Reminder_LastEdit with
    ''' N_Reminder_LastRead. A mismatch means unread: an empty LastRead counts as new, anything else
    ''' as modified. When DefaultSharedNotesMarkNewNotes is on, the row title gets a "+ " prefix.
    ''' Matching stamps restore the plain title, removing an earlier prefix. Private notes are left
    ''' untouched and never counted.
    ''' </summary>
    Public Sub CheckReadNotes()
        Dim Valueq As String = "Shutdown_Manager_Notes_Data"
        Dim Valueqx As String = "Shutdown_Manager_Notes_List"
        Dim NewWay As Boolean = GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesMarkNewNotes", True)
        Dim IsUnread As Boolean = False
        Dim UnreadCount As Integer = 0
        Dim IsNewUnread As Boolean = False
        Dim UnreadNewCount As Integer = 0
        If ListBoxControl4.ItemCount > 0 Then
            For X As Integer = 0 To (ListBoxControl4.ItemCount - 1)
                ' NotesList is 1-based, hence X + 1 for list row X.
                If GetSetting(Valueq, NotesList(X + 1), "N_Public", False) = True Then
                    If GetSetting(Valueq, NotesList(X + 1), "N_Reminder_LastEdit", "") <> GetSetting(Valueq, NotesList(X + 1), "N_Reminder_LastRead", "") Then
                        ' The title is re-read from Notes_List rather than taken from the row, so
                        ' the prefix is never stacked on an already prefixed row.
                        If NewWay = True Then ListBoxControl4.SetItemValue(("+ " & GetSetting(Valueqx, "Notes_List", NotesList(X + 1), "")), X)
                        If NewWay = False Then ListBoxControl4.SetItemValue((GetSetting(Valueqx, "Notes_List", NotesList(X + 1), "")), X)
                        If GetSetting(Valueq, NotesList(X + 1), "N_Reminder_LastRead", "") <> "" Then
                            UnreadCount = UnreadCount + 1
                            IsUnread = True
                        ElseIf GetSetting(Valueq, NotesList(X + 1), "N_Reminder_LastRead", "") = "" Then
                            UnreadNewCount = UnreadNewCount + 1
                            IsNewUnread = True
                        End If
                    Else
                        ListBoxControl4.SetItemValue((GetSetting(Valueqx, "Notes_List", NotesList(X + 1), "")), X)
                    End If
                End If
            Next
        End If
        ' Results are published only after the loop; NotesPanelDisplay reads these four fields.
        UnreadNotesTotal = UnreadCount
        UnreadNotes = IsUnread
        UnreadNewNotesTotal = UnreadNewCount
        UnreadNewNotes = IsNewUnread
    End Sub

    ''' <summary>
    ''' Delete button. The creator may always delete. Other users may delete only when the note is
    ''' public and its N_AllowDelete flag is set; otherwise a warning is shown.
    ''' </summary>
    Private Sub SimpleButton49_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton49.Click
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        Dim valueU As String = "Shutdown_Manager_Users_Data"
        Dim valueq As String = "Shutdown_Manager_Notes_Data"
        Dim valueqX As String = "Shutdown_Manager_Notes_List"
        Dim value As String = "Shutdown_Manager_Data"
        If GetSetting(valueq, NotesList(ListBoxControl4.SelectedIndex + 1), "Creator") = SharedNotestUserName Then
            DeleteSelected()
            Exit Sub
        End If
        If (GetSetting(valueq, NotesList(ListBoxControl4.SelectedIndex + 1), "N_Public", False) = True) And (GetSetting(valueq, NotesList(ListBoxControl4.SelectedIndex + 1), "N_AllowDelete", False) = True) Then
            DeleteSelected()
            Exit Sub
        Else
            MessageBox.Show("This note was created by another user that disabled the ""Public Delete"" option.", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes the selected note from the network and from all three
    ''' registry locations: its title in Notes_List, its attribute section, and its body under
    ''' Shutdown_Manager_Data/Notes.
    ''' </summary>
    Public Sub DeleteSelected()
        Dim delch As DialogResult = MessageBox.Show("This action will permanently delete the selected note." & vbCrLf & "Are you sure you want to continue ?", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Dim valueu As String = "Shutdown_Manager_Users_Data"
        Dim valueq As String = "Shutdown_Manager_Notes_Data"
        Dim valueqx As String = "Shutdown_Manager_Notes_List"
        Dim value As String = "Shutdown_Manager_Data"
        Select Case delch
            Case Windows.Forms.DialogResult.Yes
                ' Every step uses the same NotesList key, which stays valid until LoadRegNotes
                ' rebuilds the array below.
                DeleteFromNetwork(NotesList(ListBoxControl4.SelectedIndex + 1))
                DeleteSetting(valueqx, "Notes_List", NotesList(ListBoxControl4.SelectedIndex + 1))
                ' DeleteSetting with no key name removes the note's whole attribute section.
                DeleteSetting(valueq, NotesList(ListBoxControl4.SelectedIndex + 1))
                DeleteSetting(value, "Notes", NotesList(ListBoxControl4.SelectedIndex + 1))
            Case Windows.Forms.DialogResult.No
                Exit Sub
            Case Windows.Forms.DialogResult.None
                Exit Sub
        End Select

        ' Refreshes the list so row indexes and NotesList match the remaining notes.
        LaunchNoteSettings()
        LoadRegNotes()
        LaunchNoteVisual()
        ListBoxControl3.Focus()
        If ListBoxControl4.ItemCount > 0 Then SimpleButton53.Enabled = True
        If ListBoxControl4.ItemCount = 0 Then SimpleButton53.Enabled = False
    End Sub

    Private Sub SimpleButton47_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton47.Click
        EnterExitEditMode()
    End Sub

    ''' <summary>
    ''' Switches the editor to edit the selected note. Its key and title are captured, the browse
    ''' controls are locked, and stored values fill the fields, falling back to the Options defaults
    ''' where a value was never saved.
    ''' </summary>
    Public Sub EnterExitEditMode()
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        Dim valueu As String = "Shutdown_Manager_Users_Data"
        Dim valueq As String = "Shutdown_Manager_Notes_Data"
        Dim valueqX As String = "Shutdown_Manager_Notes_List"
        Dim value As String = "Shutdown_Manager_Data"

        EditingNote = True
        EditedNote = NotesList(ListBoxControl4.SelectedIndex + 1)
        Dim NoteTitleFull As String = ListBoxControl4.SelectedItem

        ' The selection is cleared only after EditedNote and NoteTitleFull were read, because both
        ' depend on SelectedIndex.
        ListBoxControl4.SelectedIndex = -1
        SimpleButton45.Text = "Cancel"
        TextEdit17.Text = ""
        MemoEdit2.Text = ""
        ComboBoxEdit16.SelectedIndex = 1
        ListBoxControl3.Enabled = False
        ListBoxControl4.Enabled = False
        SimpleButton43.Enabled = False
        SimpleButton53.Enabled = False

        PanelControl34.Visible = False
        PanelControl36.Visible = False

        DateEdit1.DateTime = Now
        ' The title is shown read-only, leaving body, importance, sharing and reminder as the
        ' editable parts.
        TextEdit17.Properties.ReadOnly = True
        TextEdit17.Text = NoteTitleFull
        MemoEdit2.Text = GetSetting(value, "Notes", EditedNote)
        ComboBoxEdit16.SelectedIndex = GetSetting(valueq, EditedNote, "N_Importance", 1)
        CheckEdit45.Checked = GetSetting(valueq, EditedNote, "N_Public", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesPublic", True))
        CheckEdit44.Checked = GetSetting(valueq, EditedNote, "N_AllowEdit", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowEdit", True))
        CheckEdit48.Checked = GetSetting(valueq, EditedNote, "N_AllowDelete", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowDelete", False))
        ' Only the creator can change Public, and AllowEdit/AllowDelete are usable only while
        ' Public is checked; other users see all three locked.
        If GetSetting(valueq, EditedNote, "Creator") = SharedNotestUserName Then
            CheckEdit45.Enabled = True
            CheckEdit44.Enabled = CheckEdit45.Checked
            CheckEdit48.Enabled = CheckEdit45.Checked
        Else
            CheckEdit45.Enabled = False
            CheckEdit44.Enabled = False
            CheckEdit48.Enabled = False
        End If
        ' A reminder that was already displayed is shown unchecked; otherwise the stored flag or
        ' the Options default applies.
        If GetSetting(valueq, EditedNote, "N_Reminder_Displayed", False) = False Then CheckEdit47.Checked = GetSetting(valueq, EditedNote, "N_Reminder", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesEnableReminder", False))
        If GetSetting(valueq, EditedNote, "N_Reminder_Displayed", False) = True Then CheckEdit47.Checked = False
        Dim Date1 As Date
        ' An empty stored date falls back to today; a non-empty one is converted from the stored
        ' string.
        If GetSetting(valueq, EditedNote, "N_Reminder_Date", "") <> "" Then
            Date1 = GetSetting(valueq, EditedNote, "N_Reminder_Date", Now.Date)
        Else
            Date1 = Now.Date
        End If
        DateEdit1.DateTime = Date1
        Dim Time1 As Date
        If GetSetting(valueq, EditedNote, "N_Reminder_Time", "") <> "" Then
            Time1 = GetSetting(valueq, EditedNote, "N_Reminder_Time", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesReminderTime", "09:00"))
        Else
            ' Without a stored time, the reminder time is 09:00.
            Time1 = "09:00"
        End If
        TimeEdit9.Time = Time1

        PanelControl35.Visible = True
        ' The submit button is shown but disabled. CheckIfOKtoSubmitNew then sets the sharing
        ' controls, and for a public note while offline it leaves submit disabled.
        SimpleButton48.Enabled = False
        SimpleButton48.Visible = True

        CheckIfOKtoSubmitNew()

        MemoEdit2.Focus()
        ' The caret is moved to the end of the body so typing continues after the existing text.
        MemoEdit2.SelectionStart = Len(MemoEdit2.Text)
        MemoEdit2.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Tray menu entry that opens the form on the shared-notes tab unless a shutdown is under way.
    ''' When PanelControl24 is visible and admin protection exists, Form3 is shown modally with
    ''' Admin_Protection_Selection set to 0.
    ''' </summary>
    Private Sub SharedNotesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SharedNotesToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage7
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

    ''' <summary>
    ''' Persists the default-reminder option; skipped during load so changes made while the form
    ''' loads are not written back.
    ''' </summary>
    Private Sub CheckEdit51_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit51.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesEnableReminder", CheckEdit51.Checked)
    End Sub

    ''' <summary>
    ''' Sets which sharing checkboxes are usable, then runs CheckIfOKtoSubmitNewBis in every case
    ''' except one. Offline, Public is forced off, so a new note becomes local-only. When editing
    ''' online, only the creator can change Public.
    ''' </summary>
    Public Sub CheckIfOKtoSubmitNew()
        Dim valueu As String = "Shutdown_Manager_Users_Data"
        Dim valueq As String = "Shutdown_Manager_Notes_Data"
        Dim valueqx As String = "Shutdown_Manager_Notes_List"
        Dim value As String = "Shutdown_Manager_Data"

        If EditingNote = False Then '-------------------------------------------- If button says "NEW" 
            If NetworkAvailable = True Then
                CheckEdit45.Enabled = True
                CheckIfOKtoSubmitNewBis()
            ElseIf NetworkAvailable = False Then
                CheckEdit45.Checked = False
                CheckEdit45.Enabled = False
                CheckEdit44.Enabled = False
                CheckEdit48.Enabled = False
                CheckIfOKtoSubmitNewBis()
            End If
        ElseIf EditingNote = True Then '----------------------------------------------- If button says "CANCEL EDIT" 
            If NetworkAvailable = True Then
                If GetSetting(valueq, EditedNote, "Creator") = SharedNotestUserName Then
                    CheckEdit45.Enabled = True
                Else
                    CheckEdit45.Enabled = False
                    CheckEdit44.Enabled = False
                    CheckEdit48.Enabled = False
                End If
                CheckIfOKtoSubmitNewBis()
            ElseIf NetworkAvailable = False Then
                ' A public note cannot be saved while offline: submit stays disabled and
                ' CheckIfOKtoSubmitNewBis is skipped.
                If GetSetting(valueq, EditedNote, "N_Public", False) = True Then
                    CheckEdit45.Checked = False
                    CheckEdit45.Enabled = False
                    CheckEdit44.Enabled = False
                    CheckEdit48.Enabled = False
                    SimpleButton48.Enabled = False
                Else
                    CheckEdit45.Checked = False
                    CheckEdit45.Enabled = False
                    CheckEdit44.Enabled = False
                    CheckEdit48.Enabled = False
                    CheckIfOKtoSubmitNewBis()
                End If
            End If
        End If
    End Sub
End Class
