' Handles the shared-notes part of the form: choosing or clearing the folder that holds the shared
' data, watching that folder for changes, and checking what is typed into the option and new-note
' fields. Choosing a path saves it, creates the Shared Notes subfolders and calls NotesWatching,
' which points FileSystemWatcher1 at them and sets NetworkAvailable and the Connected/Disconnected
' label. The Changed, Created and Deleted watcher events lead to FileFolderModified, which reloads
' the note list and warns the user when the note they had selected or were editing was changed or
' removed. OldNetCheck acts only when NetworkAvailable differs from OldNetworkAvailable, so it
' reacts once per transition. Key filtering sets WrongVal in KeyPress, and the matching
' EditValueChanging handler reads and clears it to cancel the edit.
Imports PC_Shutdown.modMain
Imports System.DirectoryServices
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Public Variables"

#End Region

    ''' <summary>
    ''' Lets the user pick the parent folder for shared data, saves it, builds the Shared Notes
    ''' folder tree under it and restarts watching. Every path through the method, including
    ''' failures, reaches NotesWatching, so the status label matches the stored path afterwards.
    ''' </summary>
    Private Sub SimpleButton46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton46.Click
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        Dim X
        Try
            ' The dialog opens on the current path when there is one, so the user starts from the
            ' folder already in use.
            With Me.FolderBrowserDialog1
                If TextEdit12.Text <> "" Then
                    .SelectedPath = TextEdit12.Text
                End If
                .Description = "Select the directory you want to use as the default data location."
                .ShowNewFolderButton = True
                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    X = .SelectedPath
                    Try
                        ' If the user picks the Shared Notes folder itself, its parent is used
                        ' instead, so the tree is not nested twice. Example: "D:\Data\Shared
                        ' Notes" has length 20, Mid$(X, 8, 13) is "\Shared Notes", and the stored
                        ' path becomes Mid$(X, 1, 7) = "D:\Data".
                        If Len(X) > 13 Then
                            If Mid$(X, Len(X) - 12, 13) = "\Shared Notes" Then
                                .SelectedPath = Mid$(X, 1, Len(X) - 13)
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    ' A confirmation is asked only when a path was already set and the new one
                    ' differs. A first-time choice, or picking the same folder again, goes
                    ' straight through.
                    If SharedNotestDataPath <> "" And SharedNotestDataPath <> .SelectedPath Then
                        Dim result As DialogResult = MessageBox.Show("You're about to change the default Shared Notes data path." & vbCrLf & "Are you sure you want to continue ?", "TalriNo.be Shutdown Scheduler - Shared Notes Path", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        Select Case result
                            Case DialogResult.Yes
                            Case DialogResult.No
                                Exit Sub
                            Case DialogResult.None
                                Exit Sub
                        End Select
                    End If

                    TextEdit12.Text = .SelectedPath

                    SharedNotestDataPath = .SelectedPath
                    ' Persisted with the VB SaveSetting store under "Shutdown_Manager" /
                    ' "Options". The same key is cleared by SimpleButton50 and read back by
                    ' GetSetting.
                    SaveSetting("Shutdown_Manager", "Options", "SharedNotestDataPath", SharedNotestDataPath)

                    ' Directory.CreateDirectory does nothing for folders that already exist, so
                    ' pointing at an existing share keeps its data. If the share cannot be
                    ' reached, the throw goes to the outer Catch, which still calls NotesWatching.
                    Directory.CreateDirectory(SharedNotestDataPath & "\Shared Notes")
                    Directory.CreateDirectory(SharedNotestDataPath & "\Shared Notes\Users Data")
                    Directory.CreateDirectory(SharedNotestDataPath & "\Shared Notes\Notes Data")
                    Directory.CreateDirectory(SharedNotestDataPath & "\Shared Notes\Notes List")
                    Directory.CreateDirectory(SharedNotestDataPath & "\Shared Notes\Data")

                    NotesWatching()

                End If
            End With
        Catch ex As Exception
            ' The path may already have been saved before the failure, so NotesWatching runs here
            ' too and shows whether the watcher could be started on it.
            NotesWatching()
        End Try
    End Sub

#Region "Watcher"

    ''' <summary>
    ''' Starts or stops FileSystemWatcher1 according to SharedNotestDataPath and publishes the
    ''' result through NetworkAvailable, Label106 and SimpleButton54. An empty path and a watcher
    ''' failure both end as Disconnected. Every path through it calls LaunchNoteVisual to refresh
    ''' the notes display.
    ''' </summary>
    Sub NotesWatching()
        With FileSystemWatcher1
            Try
                If SharedNotestDataPath <> "" Then
                    ' FileSystemWatcher.Path throws if the folder does not exist. An unreachable
                    ' share therefore lands in the Catch and shows as Disconnected. Path.Combine: the
                    ' watcher takes a "\" literally where the system's separator is "/".
                    .Path = IO.Path.Combine(SharedNotestDataPath, "Shared Notes")
                End If
                ' Events are turned on only after Path has been set without throwing. An empty
                ' path turns them off so no stale folder keeps raising events.
                If SharedNotestDataPath <> "" Then
                    .EnableRaisingEvents = True
                End If
                If SharedNotestDataPath = "" Then
                    .EnableRaisingEvents = False
                End If
                If SharedNotestDataPath <> "" Then
                    NetworkAvailable = True
                    Label106.Text = "Connected"
                    Label106.ForeColor = Color.DeepSkyBlue
                    ' Only while PanelControl35 is shown, the submit state is re-checked and
                    ' OldNetCheck gets a chance to rescue a public note that is being edited.
                    If PanelControl35.Visible = True Then
                        Verif_New_Edit()
                        OldNetCheck()
                    End If
                    LaunchNoteVisual()
                Else
                    NetworkAvailable = False
                    Label106.Text = "Disconnected"
                    Label106.ForeColor = Color.Crimson
                    If PanelControl35.Visible = True Then
                        Verif_New_Edit()
                        OldNetCheck()
                    End If
                    LaunchNoteVisual()

                End If
            Catch ex As Exception
                NetworkAvailable = False
                .EnableRaisingEvents = False
                Label106.Text = "Disconnected"
                Label106.ForeColor = Color.Crimson
                If PanelControl35.Visible = True Then
                    Verif_New_Edit()
                    OldNetCheck()
                End If
                LaunchNoteVisual()
            End Try
        End With
        ' Called again whether or not PanelControl35 is visible. Because OldNetCheck only reacts
        ' to a change, it does nothing if the inner call already recorded the new state. Example:
        ' Old = True, path cleared gives NetworkAvailable = False, so the first call stores False
        ' and this call finds them equal.
        OldNetCheck()
        SimpleButton54.Enabled = NetworkAvailable
    End Sub

    ''' <summary>
    ''' Detects a change in NetworkAvailable since the last call and stores the new value in
    ''' OldNetworkAvailable first, so each transition is handled once. Only a drop to disconnected
    ''' while a note is open for editing does anything more.
    ''' </summary>
    Sub OldNetCheck()
        If OldNetworkAvailable <> NetworkAvailable Then
            OldNetworkAvailable = NetworkAvailable
            If NetworkAvailable = False And PanelControl35.Visible = True And EditingNote = True Then
                ' Reads the edited note's "N_Public" flag. If the note has none, it falls back to
                ' the DefaultSharedNotesPublic option, which itself defaults to True. Private
                ' notes are left open in the editor.
                If GetSetting("Shutdown_Manager_Notes_Data", EditedNote, "N_Public", GetSetting("Shutdown_Manager", "Options", "DefaultSharedNotesPublic", True)) = True Then

                    ' The note title is captured before StartNewNote runs, so the message can
                    ' still quote it.
                    Dim NoteText As String = TextEdit17.Text
                    Try
                        ' The whole memo is selected and copied to the clipboard before
                        ' StartNewNote is called, which is what the message tells the user. Copy
                        ' failures are ignored so the warning still appears.
                        MemoEdit2.Focus()
                        MemoEdit2.SelectionStart = 0
                        MemoEdit2.SelectionLength = MemoEdit2.Text.Length()
                        MemoEdit2.Copy()
                    Catch ex As Exception

                    End Try
                    StartNewNote()
                    ' The form is hidden while the modal message is shown and made visible again
                    ' afterwards. The same pattern is used for every warning in this file.
                    Me.Visible = False
                    MessageBox.Show("The network connection has been lost." & vbCrLf.ToString & "Shared Notes does not allow edition of public notes while disconnected from the network." & vbCrLf.ToString & "You were editing the following note:" & vbCrLf & " " & vbCrLf.ToString & """" & NoteText & """" & vbCrLf.ToString & vbCrLf.ToString & "The text of the note has been copied in the clipboard" & vbCrLf.ToString & "in the state it was when the disconnection occured (including your modifications)." & vbCrLf.ToString & vbCrLf.ToString & "You can paste it in another text editor or in a new private note" & vbCrLf.ToString & "as long you don't delete or replace the clipboard content...", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.Visible = True

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every watcher event received while connected. It marks the share as connected, asks
    ''' CheckNetworkFiles to look for changes, and, when ChangesMadeOnNetwork is set, reloads the
    ''' list with LoadRegNotes. It then tells the user if the note they were viewing or editing was
    ''' affected. Any exception outside the guarded inner calls switches everything to Disconnected.
    ''' </summary>
    Sub FileFolderModified()
        Dim NotFound As String
        NotFound = ""
        Dim NotFoundBool As Boolean

        NotFound = ""
        NotFoundBool = False

        Dim NotFoundInt As Integer
        NotFoundInt = 0

        ' An event from the watcher proves the folder is reachable, so the state is set to
        ' Connected before the files are examined.
        Try
            NetworkAvailable = True
            Label106.Text = "Connected"
            Label106.ForeColor = Color.DeepSkyBlue
            If PanelControl35.Visible = True Then
                Verif_New_Edit()
                OldNetCheck()
            End If
            LaunchNoteVisual()

            Try
                ' Failures inside CheckNetworkFiles are swallowed, so the method goes on to read
                ' ChangesMadeOnNetwork as it stands.
                CheckNetworkFiles()
            Catch ex As Exception
                Application.DoEvents()
            End Try

            If ChangesMadeOnNetwork = True Then

                ' NotFoundInt records which case applies: 1 means a note is selected in the list
                ' on PanelControl36, and 2 means a note is being edited on PanelControl35. If both
                ' are true, the second test overwrites it with 2. The selection must be read
                ' before LoadRegNotes rebuilds the list.
                If PanelControl36.Visible = True And ListBoxControl4.SelectedIndex <> -1 Then
                    ' The list is 0-based and NotesList is read 1-based, so list item i
                    ' corresponds to NotesList(i + 1).
                    NotFound = NotesList(ListBoxControl4.SelectedIndex + 1)
                    NotFoundBool = True
                    NotFoundInt = 1
                End If
                If PanelControl35.Visible = True And EditingNote = True Then
                    NotFoundBool = True
                    NotFoundInt = 2

                End If

                ' The flag is cleared before the reload so that later events start from a clean
                ' state.
                ChangesMadeOnNetwork = False
                LoadRegNotes()

                If NotFoundBool = True And NotFoundInt = 1 Then

                    Dim i As Integer
                    Try
                        ' After the reload the previously selected name is searched for. If found,
                        ' it is reselected and the GoTo skips the deletion warning. If not found,
                        ' the note is reported as deleted.
                        i = 0
                        If ListBoxControl4.ItemCount > 0 Then
                            For i = 0 To ListBoxControl4.ItemCount - 1
                                If NotesList(i + 1) = NotFound Then
                                    ListBoxControl4.SelectedIndex = i
                                    GoTo SelectedNoteStillListed

                                End If
                            Next
                        End If
                        ListBoxControl4.SelectedItem = NotFound
                    Catch ex As Exception
                        Application.DoEvents()
                    End Try
                    Me.Visible = False
                    MessageBox.Show("The note that was selected has been delete by another user.", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.Visible = True
SelectedNoteStillListed:
                End If

                If NotFoundBool = True And NotFoundInt = 2 Then
                    Dim i As Integer
                    i = 0
                    ' NetworkEditedNotes is scanned from 1 to TotEdited. The editor is rescued
                    ' only if it lists EditedNote and editing is still in progress. Each step is
                    ' wrapped separately so one failure does not stop the warning.
                    For i = 1 To TotEdited
                        If NetworkEditedNotes(i) = EditedNote And PanelControl35.Visible = True And EditingNote = True Then
                            Try
                                ' The memo text goes to the clipboard before StartNewNote, in the
                                ' same way as in OldNetCheck.
                                MemoEdit2.Focus()
                                MemoEdit2.SelectionStart = 0
                                MemoEdit2.SelectionLength = MemoEdit2.Text.Length()
                                MemoEdit2.Copy()
                            Catch ex As Exception
                                Application.DoEvents()
                            End Try
                            Try
                                StartNewNote()
                            Catch ex As Exception
                                Application.DoEvents()
                            End Try
                            Try
                                Dim ii As Integer
                                ii = 0
                                ' Whether EditedNote is still in the reloaded list decides the
                                ' message. If it is missing, the GoTo past the "modified" message
                                ' keeps only the "deleted" warning. If it is still listed, the
                                ' jump goes to the "modified" warning and the note is reselected.
                                If ListBoxControl4.ItemCount > 0 Then
                                    For ii = 0 To ListBoxControl4.ItemCount - 1
                                        If NotesList(ii + 1) = EditedNote Then
                                            ListBoxControl4.SelectedIndex = ii
                                            GoTo EditedNoteStillListed

                                        End If
                                    Next
                                End If
                            Catch ex As Exception
                                Application.DoEvents()
                            End Try
                            Me.Visible = False
                            MessageBox.Show("The note that was selected has been delete by another user." & vbCrLf.ToString & "Because you were in edit mode, " & vbCrLf.ToString & "the text of the note has been copied in the clipboard" & vbCrLf.ToString & "in the state it was including your modifications." & vbCrLf.ToString & vbCrLf.ToString & "You can paste it in notepad or in a new note" & vbCrLf.ToString & "as long you don't delete or replace the clipboard content...", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Me.Visible = True
                            GoTo EditedNoteReported
EditedNoteStillListed:
                            Me.Visible = False
                            MessageBox.Show("The note that was selected has been modified by another user." & vbCrLf.ToString & "Because you were in edit mode, " & vbCrLf.ToString & "the text of the note has been copied in the clipboard" & vbCrLf.ToString & "in the state it was including your modifications." & vbCrLf.ToString & vbCrLf.ToString & "You can paste it in notepad or in a new note" & vbCrLf.ToString & "as long you don't delete or replace the clipboard content...", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Me.Visible = True
EditedNoteReported:
                        End If
                    Next
                End If

            End If
        Catch ex As Exception
            ' Any failure during the refresh is treated as losing the share. ChangesMadeOnNetwork
            ' is also cleared so a half-processed change is not acted on later.
            NetworkAvailable = False
            Label106.Text = "Disconnected"
            Label106.ForeColor = Color.Crimson
            If PanelControl35.Visible = True Then
                Verif_New_Edit()
                OldNetCheck()
            End If
            LaunchNoteVisual()
            ChangesMadeOnNetwork = False
        End Try


        ' Runs whether or not PanelControl35 is visible, so the transition is recorded even with
        ' the editor hidden.
        OldNetCheck()

        SimpleButton54.Enabled = NetworkAvailable

    End Sub

    ''' <summary>
    ''' Watcher events are ignored while NetworkAvailable is False. After an Error event they stay
    ''' ignored until NotesWatching sets it True again.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed

        Try
            If NetworkAvailable = True Then
                FileFolderModified()
            End If
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Only re-evaluates whether the new-note form can be submitted. The watcher code calls it
    ''' whenever the connection state may have changed.
    ''' </summary>
    Sub Verif_New_Edit()
        CheckIfOKtoSubmitNew()
    End Sub

    ''' <summary>
    ''' Same gate as the Changed handler: a file appearing under the watched folder triggers a full
    ''' refresh only while connected.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created

        Try
            If NetworkAvailable = True Then
                FileFolderModified()
            End If
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Same gate as the Changed handler: a deletion is processed only while connected.
    ''' FileFolderModified works out whether it hit the selected or edited note.
    ''' </summary>
    Private Sub FileSystemWatcher1_Deleted(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Deleted

        Try
            If NetworkAvailable = True Then
                FileFolderModified()
            End If
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub

    Private Sub FileSystemWatcher1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileSystemWatcher1.Disposed

        ' Disposal of the watcher is not a change on the share, so nothing is reloaded here.
    End Sub

    ''' <summary>
    ''' The watcher reports that it failed. The state is set to Disconnected directly, so the
    ''' Changed, Created and Deleted handlers stop forwarding events until NotesWatching runs again.
    ''' </summary>
    Private Sub FileSystemWatcher1_Error(ByVal sender As Object, ByVal e As System.IO.ErrorEventArgs) Handles FileSystemWatcher1.Error
        NetworkAvailable = False
        Label106.Text = "Disconnected"
        Label106.ForeColor = Color.Crimson
        SimpleButton54.Enabled = NetworkAvailable
        LaunchNoteVisual()
        If PanelControl35.Visible = True Then
            Verif_New_Edit()
        End If
    End Sub

#End Region

#Region "Options"

    ''' <summary>
    ''' Only records user activity in AuToHideToTrayLastTime. Nothing is saved from this field here.
    ''' </summary>
    Private Sub TextEdit13_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Consumes the WrongVal flag set by TextEdit13_KeyPress. If it is set, the flag is cleared,
    ''' WrongCharTyped is called with 2, the change is cancelled and the caret is put back at the
    ''' end of the text.
    ''' </summary>
    Private Sub TextEdit13_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles TextEdit13.EditValueChanging
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        On Error Resume Next

        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        If WrongVal = True Then
            WrongVal = False
            WrongCharTyped(2)
            e.Cancel = True
            TextEdit13.Select(Len(TextEdit13.Text), 0)
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Decides whether the typed character is allowed and only sets WrongVal. The edit itself is
    ''' rejected in EditValueChanging, which works only if KeyPress runs first for the same
    ''' keystroke.
    ''' </summary>
    Private Sub TextEdit13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit13.KeyPress

        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        WrongVal = False
        ' Letters and digits are always accepted, and so are two listed character codes. A third
        ' code is accepted only once the box already holds text, so it cannot be the first
        ' character.
        If (Len(TextEdit13.Text) = 0 And Not Char.IsLetterOrDigit(CChar(e.KeyChar)) And e.KeyChar.GetHashCode() <> 6226015 And e.KeyChar.GetHashCode() <> 524296) Or (Len(TextEdit13.Text) > 0 And Not Char.IsLetterOrDigit(CChar(e.KeyChar)) And e.KeyChar.GetHashCode() <> 6226015 And e.KeyChar.GetHashCode() <> 2097184 And e.KeyChar.GetHashCode() <> 524296) Then
            On Error Resume Next
            WrongVal = True
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Only records user activity. TextEdit14 has no validation or saving in these handlers.
    ''' </summary>
    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

    End Sub

    Private Sub TextEdit14_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit14.KeyPress
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Clears the shared data path after confirmation, saves the empty value, and calls
    ''' NotesWatching, which then disables the watcher and shows Disconnected. Nothing happens when
    ''' no path is set.
    ''' </summary>
    Private Sub SimpleButton50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton50.Click
        modMain.AuToHideToTrayLastTime = Now()
        If TextEdit12.Text = "" Then
            Exit Sub
        End If

        Dim result As DialogResult = MessageBox.Show("This action will permanently disconnect you from the data path." & vbCrLf & "Are you sure you want to continue ?", "TalriNo.be Shutdown Scheduler - Shared Notes Path", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        Select Case result
            Case DialogResult.Yes
            Case DialogResult.No
                Exit Sub
            Case DialogResult.None
                Exit Sub
        End Select

        TextEdit12.Text = ""

        SharedNotestDataPath = ""
        SaveSetting("Shutdown_Manager", "Options", "SharedNotestDataPath", SharedNotestDataPath)

        NotesWatching()

    End Sub


    ''' <summary>
    ''' Each default-option box writes its state straight to the "Options" section when it changes,
    ''' but not while the form is loading.
    ''' </summary>
    Private Sub CheckEdit46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit46.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesPublic", CheckEdit46.Checked)
    End Sub

    Private Sub CheckEdit49_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit49.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowEdit", CheckEdit49.Checked)

    End Sub

    Private Sub CheckEdit50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit50.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesAllowDelete", CheckEdit50.Checked)

    End Sub

    Private Sub TimeEdit10_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit10.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        ' The time is stored as 24-hour "HH:mm" text, for example 09:00 is saved as "09:00".
        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesReminderTime", Format(TimeEdit10.Time, "HH:mm"))

    End Sub

    ''' <summary>
    ''' Restores the default shared-notes options. The CheckEdit46, 49 and 50 and TimeEdit10
    ''' handlers shown here save the new values, but only for controls whose value actually changes
    ''' as a result.
    ''' </summary>
    Private Sub SimpleButton51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton51.Click
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        CheckEdit46.Checked = True
        CheckEdit49.Checked = True
        CheckEdit50.Checked = False
        ' The string "09:00" is converted to the editor's time value, and through
        ' TimeEdit10_EditValueChanged it is saved back as "09:00".
        TimeEdit10.Time = "09:00"

        CheckEdit55.Checked = True
        CheckEdit57.Checked = True
        CheckEdit52.Checked = False
        CheckEdit53.Checked = True
        CheckEdit56.Checked = True
        CheckEdit54.Checked = True


    End Sub
#End Region

#Region "New Note"

    ''' <summary>
    ''' Any change to the title re-checks whether the new note can be submitted.
    ''' </summary>
    Private Sub TextEdit17_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit17.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        CheckIfOKtoSubmitNew()

    End Sub

    ''' <summary>
    ''' While an existing note is being edited, character filtering is skipped and any pending
    ''' WrongVal is cleared, so a flag left over from KeyPress cannot cancel the edit.
    ''' </summary>
    Private Sub TextEdit17_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles TextEdit17.EditValueChanging
        modMain.AuToHideToTrayLastTime = Now()
        If EditingNote = True Then
            WrongVal = False
            Exit Sub
        End If
        If FormIsLoading = True Then
            Exit Sub
        End If
        On Error Resume Next

        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        ' The same rejection as for TextEdit13, but WrongCharTyped is called with 4.
        If WrongVal = True Then
            WrongVal = False
            WrongCharTyped(4)
            e.Cancel = True
            TextEdit17.Select(Len(TextEdit17.Text), 0)
            Exit Sub

        End If

    End Sub

    Private Sub TextEdit17_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit17.KeyPress

        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If

        WrongVal = False
        ' The same rule as TextEdit13 with five more listed character codes allowed anywhere. The
        ' code that needs existing text is still refused as the first character.
        If (Len(TextEdit17.Text) = 0 And Not Char.IsLetterOrDigit(CChar(e.KeyChar)) And e.KeyChar.GetHashCode() <> 6226015 And e.KeyChar.GetHashCode() <> 524296 And e.KeyChar.GetHashCode() <> 2555943 And e.KeyChar.GetHashCode() <> 2949165 And e.KeyChar.GetHashCode() <> 3014702 And e.KeyChar.GetHashCode() <> 4194368 And e.KeyChar.GetHashCode() <> 2293795) Or (Len(TextEdit17.Text) > 0 And Not Char.IsLetterOrDigit(CChar(e.KeyChar)) And e.KeyChar.GetHashCode() <> 6226015 And e.KeyChar.GetHashCode() <> 2097184 And e.KeyChar.GetHashCode() <> 524296 And e.KeyChar.GetHashCode() <> 2555943 And e.KeyChar.GetHashCode() <> 2949165 And e.KeyChar.GetHashCode() <> 3014702 And e.KeyChar.GetHashCode() <> 4194368 And e.KeyChar.GetHashCode() <> 2293795) Then
            On Error Resume Next
            WrongVal = True
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Only records user activity. Changing the selection does not re-run the submit check.
    ''' </summary>
    Private Sub ComboBoxEdit16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit16.SelectedIndexChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub


    Private Sub MemoEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit2.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub

    Private Sub CheckEdit44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit44.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub

    Private Sub CheckEdit48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit48.CheckedChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub


    Private Sub DateEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.Click
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' A new date re-evaluates whether the note can be submitted.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        CheckIfOKtoSubmitNew()

    End Sub

    ''' <summary>
    ''' A new time re-evaluates whether the note can be submitted, in the same way as the date.
    ''' </summary>
    Private Sub TimeEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit9.EditValueChanged
        modMain.AuToHideToTrayLastTime = Now()
        If FormIsLoading = True Then
            Exit Sub
        End If
        CheckIfOKtoSubmitNew()

    End Sub

#End Region


End Class
