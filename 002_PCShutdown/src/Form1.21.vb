' Runs the form's shared-notes tab: it decides when a new note may be submitted, deletes removable
' notes, exports and prints the current note, and keeps the registry copy of the notes in step
' with a network folder. Notes live in registry sections through GetSetting/SaveSetting, keyed by
' the names listed under "Notes_List", while the network folder holds one file per note in its
' "Notes List", "Notes Data" and "Data" subfolders. Printing first writes Temp.log through
' ExportNote, then pd_PrintPage reads it line by line through the shared streamToPrint and
' printFont fields, and the file is deleted afterwards. Most handlers first stamp
' AuToHideToTrayLastTime and return early while FormIsLoading is set.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets whether SimpleButton48 is enabled. TextEdit17 must hold text. When CheckEdit47 is
    ''' checked, DateEdit1 must also be a later day than today, or today with TimeEdit9 at least one
    ''' whole minute after the current time of day.
    ''' </summary>
    Sub CheckIfOKtoSubmitNewBis()

        If CheckEdit47.Checked = False Then
            If TextEdit17.Text <> "" Then
                SimpleButton48.Enabled = True
            End If
            ' The two text tests cover both cases between them, so the button state is always set
            ' when CheckEdit47 is unchecked.
            If TextEdit17.Text = "" Then
                SimpleButton48.Enabled = False
            End If
        ElseIf CheckEdit47.Checked = True Then
            If TextEdit17.Text <> "" And DateEdit1.DateTime.Date > Now.Date Then
                SimpleButton48.Enabled = True
            ElseIf TextEdit17.Text <> "" And DateEdit1.DateTime.Date = Now.Date Then
                Dim NETStime As DateTime
                NETStime = TimeOfDay()
                ' DateDiff counts minutes from the current time of day to TimeEdit9.Time, and a
                ' result of 1 or more enables submission.
                If DateDiff(DateInterval.Minute, NETStime, TimeEdit9.Time) >= 1 Then
                    SimpleButton48.Enabled = True
                Else
                    SimpleButton48.Enabled = False
                End If
            ElseIf TextEdit17.Text = "" Or DateEdit1.DateTime.Date < Now.Date Then
                SimpleButton48.Enabled = False
            End If
        End If

    End Sub

    Private Sub TimeEdit9_Validated(sender As Object, e As EventArgs) Handles TimeEdit9.Validated

        AuToHideToTrayLastTime = Now

        ' Values restored during loading must not run the submit check.
        If FormIsLoading = True Then Exit Sub

        CheckIfOKtoSubmitNew()

    End Sub

    Private Sub DateEdit1_Validated(sender As Object, e As EventArgs) Handles DateEdit1.Validated

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        CheckIfOKtoSubmitNew()

    End Sub

    Private Sub XtraTabPage7_Paint(sender As Object, e As PaintEventArgs) Handles XtraTabPage7.Paint

    End Sub

    ''' <summary>
    ''' Deletes the user's own notes plus public notes marked delete-allowed, after two
    ''' confirmations, from both the network folder and the registry.
    ''' </summary>
    Private Sub SimpleButton53_Click(sender As Object, e As EventArgs) Handles SimpleButton53.Click

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        Dim SettingNoteData As String = "Shutdown_Manager_Users_Data"
        Dim SettingNotes As String = "Shutdown_Manager_Notes_Data"
        Dim SettingNotesList As String = "Shutdown_Manager_Notes_List"
        Dim SettingsValue As String = "Shutdown_Manager_Data"

        ' The first prompt defaults to Yes, and any answer other than Yes stops here.
        Dim Result0 As DialogResult = MessageBox.Show("This action will permanently delete all private and public " & Chr(34) & "Delete Allowed" & Chr(34) & " saved notes." & Chr(13) & Chr(10) & "Are you sure you want to continue ?", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        If Result0 = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        ElseIf Result0 = System.Windows.Forms.DialogResult.None Then
            Exit Sub
        End If

        Dim ctr As Integer = 0
        Dim ctr1 As Integer = 0
        Dim ctr2 As Integer = 0

        ' NotesList is read from index 1 up to the list box's ItemCount, so it must hold at least
        ' that many names starting at 1. Because of the ElseIf, a note is counted once, either as
        ' the user's own (ctr1) or as another user's public delete-allowed note (ctr2).
        For ctr = 1 To ListBoxControl4.ItemCount

            If GetSetting(SettingNotes, NotesList(ctr), "Creator") = SharedNotestUserName Then

                ctr1 = ctr1 + 1

            ElseIf CBool(GetSetting(SettingNotes, NotesList(ctr), "N_Public", CStr(False))) = True And CBool(GetSetting(SettingNotes, NotesList(ctr), "N_AllowDelete", CStr(False))) = True Then

                ctr2 = ctr2 + 1

            End If

        Next

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""

        ' Builds the wording from the counts. For example, ctr1 = 3 and ctr2 = 1 gives "Are you
        ' sure you want to delete your 3 notes and the note created by another user ?".
        If ctr1 = 1 Then
            str1 = "your note"
        End If
        If ctr1 > 1 Then
            str1 = "your " & Trim(CStr(ctr1)) & " notes"
        End If
        If ctr2 = 1 Then
            str2 = "the note created by another user"
        End If
        If ctr2 > 1 Then
            str2 = "the " & Trim(CStr(ctr2)) & " notes created by other users"
        End If

        ' When both counts are 0, str3 stays empty and the second prompt shows only "Confirmation
        ' required...".
        If ctr1 <> 0 And ctr2 <> 0 Then
            str3 = "Are you sure you want to delete " & str1 & " and " & str2 & " ?"
        ElseIf ctr1 <> 0 And ctr2 = 0 Then
            str3 = "Are you sure you want to delete " & str1 & " ?"
        ElseIf ctr1 = 0 And ctr2 <> 0 Then
            str3 = "Are you sure you want to delete " & str2 & " ?"
        End If

        ' This prompt defaults to No, so pressing Enter cancels the deletion.
        Dim Result1 As DialogResult = MessageBox.Show("Confirmation required..." & Chr(13) & Chr(10) & str3, "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If Result1 = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        ElseIf Result1 = System.Windows.Forms.DialogResult.None Then
            Exit Sub
        End If

        ' Uses the same tests as the counting loop, so exactly the notes that were announced get
        ' deleted.
        For ctr = 1 To ListBoxControl4.ItemCount

            If GetSetting(SettingNotes, NotesList(ctr), "Creator") = SharedNotestUserName Then

                ' The network copy goes first, then the three registry entries for the note: its
                ' list entry, its data section and its value under "Notes".
                DeleteFromNetwork(NotesList(ctr))

                DeleteSetting(SettingNotesList, "Notes_List", NotesList(ctr))
                DeleteSetting(SettingNotes, NotesList(ctr))
                DeleteSetting(SettingsValue, "Notes", NotesList(ctr))

            ElseIf CBool(GetSetting(SettingNotes, NotesList(ctr), "N_Public", CStr(False))) = True And CBool(GetSetting(SettingNotes, NotesList(ctr), "N_AllowDelete", CStr(False))) = True Then

                DeleteFromNetwork(NotesList(ctr))

                DeleteSetting(SettingNotesList, "Notes_List", NotesList(ctr))
                DeleteSetting(SettingNotes, NotesList(ctr))
                DeleteSetting(SettingsValue, "Notes", NotesList(ctr))

            End If

        Next

        ' Reloads settings, the registry list and the visuals so the list box reflects the
        ' deletions before it is counted below.
        LaunchNoteSettings()
        LoadRegNotes()
        LaunchNoteVisual()
        ListBoxControl3.Focus()

        ' The button stays enabled only while notes remain.
        If ListBoxControl4.ItemCount > 0 Then SimpleButton53.Enabled = True
        If ListBoxControl4.ItemCount = 0 Then SimpleButton53.Enabled = False

    End Sub

    Private Sub NewNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewNoteToolStripMenuItem.Click

        AuToHideToTrayLastTime = Now

        If ShutdownStarted = True Then Exit Sub

        ' A new note is started only when SimpleButton45 reads "New note". Otherwise nothing else
        ' happens, including the form not being shown.
        If SimpleButton45.Text = "New note" Then
            XtraTabControl1.SelectedTabPage = XtraTabPage7
            StartNewNote()
        Else
            Exit Sub
        End If

        Me.Visible = True
        WindowState = FormWindowState.Normal
        AllowMovesSavings = True

        ' Form3 is shown modally with Admin_Protection_Selection 0 when admin protection exists
        ' and PanelControl24 is visible, before focus goes to the subject box.
        If Me.Visible = False And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible = True And PanelControl24.Visible = True And Admin_Protection_Exists = True Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If

        TextEdit17.Focus()

    End Sub

    ''' <summary>
    ''' Saves the current note to a file the user picks, as a subject line, a blank line and the
    ''' body.
    ''' </summary>
    Sub ExportNoteAtUserLocation()

        Dim FileNTS As String = TextEdit16.Text

        Try
            ' The suggested file name keeps only letters, digits and spaces from the subject. For
            ' example, "Q3 plan: draft!" becomes "Q3 plan draft".
            FileNTS = System.Text.RegularExpressions.Regex.Replace(FileNTS, "[^A-Za-z0-9 ]", "")
        Catch ex As Exception
            FileNTS = TextEdit16.Text
        End Try

        Try

            With SaveFileDialog1

                .FileName = FileNTS

                ' Nothing is written unless the dialog returns OK.
                If .ShowDialog() = DialogResult.OK Then

                    AuToHideToTrayLastTime = Now

                    Dim FileNameNTS As String

                    Try

                        FileNameNTS = .FileName
                        Dim pathNTS As String = FileNameNTS
                        Dim NotesContentNTS As String = "Note subject: " & TextEdit16.Text & Chr(13) & Chr(10) & Chr(13) & Chr(10) & MemoEdit3.Text
                        Dim swNTS As StreamWriter = File.CreateText(pathNTS)

                        ' On a write failure the stream is still closed, then the exception is
                        ' rethrown to the outer handler, which shows the export error message.
                        Try
                            Log(NotesContentNTS, swNTS)
                            swNTS.Close()
                        Catch ex As Exception
                            PrintIsErrorAtSend = True
                            swNTS.Close()
                            Throw
                        End Try

                    Catch ex As Exception
                        Throw ex
                    End Try

                End If

            End With

        Catch ex As Exception

            MessageBox.Show("The note failed to export...", "TalriNo.be Shutdown Scheduler - Shared Notes Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try

    End Sub

    ''' <summary>
    ''' Writes Temp.log in the startup folder, with a fixed header line, a blank line, the subject,
    ''' a blank line and the body. Failures are reported only through PrintIsErrorAtSend, which
    ''' SimpleButton52_Click checks after calling this.
    ''' </summary>
    Sub ExportNote()

        Dim StartupLocation As String = Application.StartupPath

        Dim FileNameNTS As String = StartupLocation & "\Temp.log"
        Dim NotesContentNTS As String = "Provided by TalriNo.be" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & TextEdit16.Text & Chr(13) & Chr(10) & Chr(13) & Chr(10) & MemoEdit3.Text

        ' CreateText replaces any Temp.log already in the startup folder.
        Dim swNTS As StreamWriter

        Try
            swNTS = File.CreateText(FileNameNTS)
        Catch ex As Exception
            PrintIsErrorAtSend = True
            Exit Sub
        End Try

        Try
            Log(NotesContentNTS, swNTS)
            swNTS.Close()
        Catch ex As Exception
            PrintIsErrorAtSend = True
            swNTS.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the note followed by one space, the "{0} " format, and flushes so the text reaches
    ''' the file before the caller closes it.
    ''' </summary>
    Shared Sub Log(ByVal NoteToSend As String, ByVal w As TextWriter)

        ' Write errors are passed on to the caller, which flags the failed write.

        w.Write("{0} ", NoteToSend)
        w.Flush()

    End Sub

    Private Sub SimpleButton52_Click(sender As Object, e As EventArgs) Handles SimpleButton52.Click

        ' The flag is cleared first so that an earlier failure does not block this print.
        PrintIsErrorAtSend = False

        ExportNote()

        If PrintIsErrorAtSend = True Then
            MessageBox.Show("The document failed to print...", "TalriNo.be Shutdown Scheduler - Shared Notes Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Else

            Try

                ' pd_PrintPage reads from streamToPrint, so the stream must be open before Print.
                ' The Finally closes it once Print returns, whether or not printing failed.
                streamToPrint = New StreamReader(Application.StartupPath & "\Temp.log")

                Try

                    printFont = New Font("Arial", 9)
                    Dim pd As New Printing.PrintDocument()
                    ' Print raises PrintPage once per page until the handler sets HasMorePages to
                    ' False.
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage
                    pd.Print()

                Finally
                    streamToPrint.Close()
                End Try

            Catch ex As Exception

                MessageBox.Show("The document failed to print...", "TalriNo.be Shutdown Scheduler - Shared Notes Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

            End Try

            Try

                ' Temp.log is removed after every print attempt, and a failed delete is ignored.
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Temp.log")

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Prints as many lines from streamToPrint as fit between the margins. The stream's position
    ''' carries over, so each following page resumes where the last one stopped.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, ev As Printing.PrintPageEventArgs)

        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing

        ' Calculate the number of lines per page.
        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)

        ' Print each line of the file.
        While count < linesPerPage

            ' A Nothing line means the end of Temp.log, which ends this page and the whole print
            ' job.
            line = streamToPrint.ReadLine()
            If line Is Nothing Then
                Exit While
            End If

            ' Each line sits one font height below the last. For example, top margin 100, font
            ' height 15 and count 2 give yPos 130.
            yPos = topMargin + (count * printFont.GetHeight(ev.Graphics))

            ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
            count += 1

        End While

        ' If more lines exist, print another page.
        If (Not line Is Nothing) Then
            ' A non-Nothing line here means the loop stopped because the page was full, so another
            ' page is requested.
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Syncs the registry notes with the .ssn files in the network "Notes List" folder. Listed
    ''' "SSSN_Data_" notes are refreshed when their last-edit stamp differs, any other file is
    ''' imported, and registry notes whose file is gone are removed. CheckingNetworkFiles is raised
    ''' while the scan runs.
    ''' </summary>
    Sub CheckNetworkFiles()

        If NetworkAvailable = False Then Exit Sub

        CheckingNetworkFiles = True
        Dim NetworkNotesPath As New IO.DirectoryInfo(SharedNotestDataPath & "\Shared Notes\Notes List\")
        Dim netFiles() As System.IO.FileInfo
        ' nf.Name: the file name alone, which FileInfo.ToString gives on Windows and not on Mono.
        netFiles = NetworkNotesPath.GetFiles("*.ssn")
        Dim nf As System.IO.FileInfo

        Dim SettingNoteData As String = "Shutdown_Manager_Users_Data"
        Dim SettingNotes As String = "Shutdown_Manager_Notes_Data"
        Dim SettingNotesList As String = "Shutdown_Manager_Notes_List"
        Dim SettingsValue As String = "Shutdown_Manager_Data"

        Dim LoopLv As Integer
        Dim Notes(,) As String
        Dim NTSline As String
        Dim NTStext As String
        Dim NTSitems() As String

        Dim zz1 As Integer = 0
        ' TotEdited counts the notes refreshed or removed, and NetworkEditedNotes holds their
        ' names from index 1. Imported notes are not counted.
        TotEdited = 0
        ' Every note saved in this pass gets the same timestamp.
        Dim tim As DateTime = Now

        For Each nf In netFiles

            ' Only names starting with "SSSN_Data_" are matched against the registry list. Other
            ' .ssn files go straight to the import below.
            If Mid(nf.Name, 1, 10) = "SSSN_Data_" Then

                Try

                    Notes = GetAllSettings(SettingNotesList, "Notes_List")

                    For LoopLv = LBound(Notes) To UBound(Notes)

                        ' The name is compared without its four-character ".ssn" extension. For
                        ' example, "SSSN_Data_abc.ssn" becomes "SSSN_Data_abc".
                        If Mid(nf.Name, 1, Len(nf.Name) - 4) = Notes(LoopLv, 0) Then

                            zz1 = 0
                            Using reader As New IO.StreamReader(SharedNotestDataPath & "\Shared Notes\Notes Data\" & nf.Name)

                                ' Reads every line of the "Notes Data" file into NTSitems from
                                ' index 1. Indexes 1 to 7 are passed on as fields, with index 4
                                ' read as a Single, 5 and 6 as Booleans, and 7 as the last-edit
                                ' stamp.
                                Do
                                    zz1 = zz1 + 1
                                    ReDim Preserve NTSitems(zz1)
                                    NTSitems(zz1) = reader.ReadLine()
                                    NTStext = NTSitems(zz1)
                                Loop Until NTStext Is Nothing

                                reader.Close()

                            End Using

                            ' Reads the note body from the "Data" file as UTF-8 into index 8.
                            ' ReDim Preserve cuts the array to 0..8 and keeps fields 1 to 7.
                            Using reader As New IO.StreamReader(SharedNotestDataPath & "\Shared Notes\Data\" & nf.Name, System.Text.Encoding.UTF8)

                                zz1 = 8
                                ReDim Preserve NTSitems(8)
                                NTSitems(8) = ""

                                Do
                                    NTSline = reader.ReadLine()
                                    ' Lines are joined with CRLF. The first assignment goes
                                    ' through the second test because the slot starts empty.
                                    If NTSitems(8) <> "" Then NTSitems(8) = NTSitems(8) & vbCrLf & NTSline
                                    If NTSitems(8) = "" Then NTSitems(8) = NTSline
                                Loop Until NTSline Is Nothing

                                reader.Close()

                            End Using

                            ' A listed note is saved again only when the network's last-edit stamp
                            ' differs from the registry's N_Reminder_LastEdit.
                            If NTSitems(7) <> GetSetting(SettingNotes, Mid(nf.Name, 1, Len(nf.Name) - 4), "N_Reminder_LastEdit") Then

                                SaveNoteToReg(tim, NTSitems(1), CSng(NTSitems(4)), True, CBool(NTSitems(5)), CBool(NTSitems(6)), False, Now.Date, Now.Date, NTSitems(3), NTSitems(8), Mid(nf.Name, 1, Len(nf.Name) - 4), True, NTSitems(2), NTSitems(7), False)
                                TotEdited = TotEdited + 1
                                ReDim Preserve NetworkEditedNotes(TotEdited)
                                NetworkEditedNotes(TotEdited) = Mid(nf.Name, 1, Len(nf.Name) - 4)
                                ChangesMadeOnNetwork = True

                            End If

                            ' Skips the import block below, so a listed note is only refreshed and
                            ' never added a second time.
                            GoTo NextNetworkFile

                        End If

                    Next

                Catch ex As Exception
                    ' An exception here is swallowed, and execution falls through to the import
                    ' below. This happens, for example, when the registry has no "Notes_List"
                    ' section and GetAllSettings returns Nothing, so LBound throws.
                    Application.DoEvents()
                End Try

            End If

            ' Reached for files without the prefix, for prefixed files not found in the list, and
            ' after a swallowed exception. The note is imported with the same parsing as above.
            zz1 = 0
            Using reader As New IO.StreamReader(SharedNotestDataPath & "\Shared Notes\Notes Data\" & nf.Name)

                Do
                    zz1 = zz1 + 1
                    ReDim Preserve NTSitems(zz1)
                    NTSitems(zz1) = reader.ReadLine()
                    NTStext = NTSitems(zz1)
                Loop Until NTStext Is Nothing

                reader.Close()

            End Using

            Using reader As New IO.StreamReader(SharedNotestDataPath & "\Shared Notes\Data\" & nf.Name, System.Text.Encoding.UTF8)

                zz1 = 8
                ReDim Preserve NTSitems(8)
                NTSitems(8) = ""

                Do
                    NTSline = reader.ReadLine()
                    If NTSitems(8) <> "" Then NTSitems(8) = NTSitems(8) & vbCrLf & NTSline
                    If NTSitems(8) = "" Then NTSitems(8) = NTSline
                Loop Until NTSline Is Nothing

                reader.Close()

            End Using

            SaveNoteToReg(tim, NTSitems(1), CSng(NTSitems(4)), True, CBool(NTSitems(5)), CBool(NTSitems(6)), False, Now.Date, Now.Date, NTSitems(3), NTSitems(8), Mid(nf.Name, 1, Len(nf.Name) - 4), True, NTSitems(2), NTSitems(7), False)
            ChangesMadeOnNetwork = True

NextNetworkFile:
        Next

        Try

            Notes = GetAllSettings(SettingNotesList, "Notes_List")

            For LoopLv = LBound(Notes) To UBound(Notes)

                ' And binds tighter than Or. The test passes for other users' notes and for the
                ' user's own notes only when they are public and delete-allowed, so the user's
                ' other notes survive a missing network file.
                If GetSetting(SettingNotes, Notes(LoopLv, 0), "Creator") <> SharedNotestUserName Or GetSetting(SettingNotes, Notes(LoopLv, 0), "Creator") = SharedNotestUserName And CBool(GetSetting(SettingNotes, Notes(LoopLv, 0), "N_Public", CStr(False))) And CBool(GetSetting(SettingNotes, Notes(LoopLv, 0), "N_AllowDelete", CStr(False))) Then

                    Dim NTSnet As New IO.FileInfo(SharedNotestDataPath & "\Shared Notes\Notes List\" & Notes(LoopLv, 0) & ".ssn")

                    ' When the network file is gone, the note's three registry entries are removed
                    ' and the note is recorded as edited.
                    If NTSnet.Exists = False Then
                        DeleteSetting(SettingNotesList, "Notes_List", Notes(LoopLv, 0))
                        DeleteSetting(SettingNotes, Notes(LoopLv, 0))
                        DeleteSetting(SettingsValue, "Notes", Notes(LoopLv, 0))
                        TotEdited = TotEdited + 1
                        ReDim Preserve NetworkEditedNotes(TotEdited)
                        NetworkEditedNotes(TotEdited) = Notes(LoopLv, 0)
                        ChangesMadeOnNetwork = True
                    End If

                End If

            Next

        Catch ex As Exception
            Application.DoEvents()
        End Try

        CheckingNetworkFiles = False

    End Sub

    Private Sub SimpleButton54_Click(sender As Object, e As EventArgs) Handles SimpleButton54.Click

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        Try
            ' Errors from the sync are swallowed. The notes list is reloaded only when the sync
            ' reported changes.
            CheckNetworkFiles()
        Catch ex As Exception
            Application.DoEvents()
        End Try

        If ChangesMadeOnNetwork = True Then
            LoadRegNotes()
        End If

    End Sub

    Private Sub FileSystemWatcher1_Renamed(sender As Object, e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed

        Try
            ' A rename in the watched folder triggers FileFolderModified, but only while the
            ' network is available. Any exception is swallowed.
            If NetworkAvailable = True Then
                FileFolderModified()
            End If
        Catch ex As Exception
            Application.DoEvents()
        End Try

    End Sub

    Private Sub CheckEdit52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit52.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        DisplayExtClockNotes = CheckEdit52.Checked

        ' Options are stored under "Shutdown_Manager\Options". Form4 reapplies them only while the
        ' external clock is displayed.
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockNotes", DisplayExtClockNotes)

        If DisplayExtClock = True Then
            Form4.IniOptions()
        End If

    End Sub

    Private Sub CheckEdit53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit53.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "Bold5", CheckEdit53.Checked)

        If DisplayExtClock = True Then
            Form4.IniOptions()
        End If

    End Sub

    Private Sub CheckEdit54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit54.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        DisplayExtClockNotesInRed = CheckEdit54.Checked

        ' This option is only stored, and Form4 is not refreshed here.
        SaveSetting("Shutdown_Manager", "Options", "DisplayExtClockNotesInRed", DisplayExtClockNotesInRed)

    End Sub

    Private Sub CheckEdit55_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit55.CheckedChanged

        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        SaveSetting("Shutdown_Manager", "Options", "DefaultSharedNotesMarkNewNotes", CheckEdit55.Checked)
        ' After the option is saved, CheckReadNotes reruns the read-state check under the new
        ' setting.
        CheckReadNotes()

    End Sub

End Class
