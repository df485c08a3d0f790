Imports PC_Shutdown.My

' Shared notes through Form1 as the program opens it; a folder of this machine is the share.
Public Class NotesTests
    Implements IClassFixture(Of AllRead)
    Const O As String = "Shutdown_Manager", N As String = "Shutdown_Manager_Notes_Data"
    Shared ReadOnly Share As String = Path.GetTempPath() & "share" & Now.Ticks, SN As String = Share & "/Shared Notes/"

    ' Answers the next n modal windows (MessageBox, folder or file dialog) with reply.
    Shared Sub Answer(reply As Action(Of Form), Optional n As Integer = 1)
        ' A WinForms Timer fits here because a modal dialog runs its own message loop, so Tick
        ' still fires while the caller sits blocked inside PerformClick.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
            ' Only a form that is both modal and visible counts, so Form1 itself and any dialog
            ' not yet shown are passed over and the next tick tries again.
            Dim d As Form = Windows.Forms.Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(x) x.Modal And x.Visible)
            If d Is Nothing Then Exit Sub
            ' n is counted down before reply runs, so the timer stops after exactly n answers:
            ' with n = 2 the first dialog leaves n at 1 and the second brings it to 0 and stops
            ' it.
            n -= 1 : If n = 0 Then t.Stop()
            reply(d)
        End Sub
        ' Answer has to be called before the click that raises the dialog, because that click does
        ' not return until the dialog is closed.
        t.Start()
    End Sub

    ' Form1 on its notes page; the user alice and the shared folder set through 44/46 as a user does.
    Shared Function Ready(Optional view As Integer = 1) As Form1
        SaveSetting(O, "Options", "SharedNotesFirstUse", "False")
        Dim f As Form1 = MainForm()
        f.Show()
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage7
        f.ListBoxControl3.SelectedIndex = 0
        ' The data path is empty on the first call of a run and again after a test disconnects, so
        ' later calls skip this block and reuse the saved user and folder.
        If SharedNotestDataPath = "" Then
            ' SimpleButton44 toggles editing: it is clicked here only when its caption offers
            ' "Edit Info", so the fields become editable whatever state the form opened in, and
            ' the click after SimpleButton46 leaves editing again.
            If f.SimpleButton44.Text = "Edit Info" Then f.SimpleButton44.PerformClick()
            f.TextEdit13.Text = "alice" : f.TextEdit14.Text = "a@b.org"
            ' CreateDirectory makes the share first and returns it, so the path typed in is the
            ' full path of a folder that exists.
            f.TextEdit12.Text = Directory.CreateDirectory(Share).FullName
            ' Armed before SimpleButton46, whose dialog would otherwise block the test; the dialog
            ' is answered OK.
            Answer(Sub(d) d.DialogResult = DialogResult.OK)
            f.SimpleButton46.PerformClick()
            f.SimpleButton44.PerformClick()
        End If
        ' Index 0 stays selected while the fields above are filled; view then moves to the page
        ' the caller asked for, 1 unless given.
        f.ListBoxControl3.SelectedIndex = view
        Return f
    End Function

    ' Writes a note through SimpleButton45/48 and gives its key (the newest).
    Shared Function NewNote(f As Form1, subject As String, Optional text As String = "t", Optional importance As Integer = 1, Optional remind As Date = Nothing) As String
        ' SimpleButton45 opens a blank note and SimpleButton48 submits it.
        f.SimpleButton45.PerformClick()
        f.TextEdit17.Text = subject : f.MemoEdit2.Text = text : f.ComboBoxEdit16.SelectedIndex = importance
        ' A Date left as Nothing is DateTime.MinValue, so the default means no reminder and leaves
        ' CheckEdit47 off.
        f.CheckEdit47.Checked = remind <> Nothing
        If remind <> Nothing Then f.DateEdit1.DateTime = remind : f.TimeEdit9.Time = remind
        f.SimpleButton48.PerformClick()
        ' Every note has an entry in the Notes_List section; Max compares the keys as strings, and
        ' the greatest is taken as the newest note.
        Dim l(,) As String = GetAllSettings("Shutdown_Manager_Notes_List", "Notes_List")
        Return Enumerable.Range(0, l.GetLength(0)).Max(Function(i) l(i, 0))
    End Function

    ' A note of bob's, put in the shared folder in the program's format.
    Shared Sub Foreign(k As String, subject As String, edit As String, Optional del As String = "False")
        ' The three files share one name per note: Data holds the body, Notes Data the metadata
        ' lines and Notes List the subject; writing "2" for edit under a k already used marks that
        ' note as modified, and del "True" lets delete-all remove it.
        File.WriteAllText(SN & "Data/SSSN_Data_" & k & ".ssn", "Body")
        File.WriteAllLines(SN & "Notes Data/SSSN_Data_" & k & ".ssn", {"bob", "1/2/2024", subject, "2", "True", del, edit})
        File.WriteAllText(SN & "Notes List/SSSN_Data_" & k & ".ssn", subject)
    End Sub

    ''' <summary>
    ''' Captions as shown, so an unread note of bob's appears with "+ " in front.
    ''' </summary>
    Shared Function Listed(f As Form1) As String()
        Return Enumerable.Range(0, f.ListBoxControl4.ItemCount).Select(Function(i) f.ListBoxControl4.Items(i).ToString()).ToArray()
    End Function

    ' After the class, every note is read: no unread count is left for the tests of other jobs.
    Public Class AllRead
        Implements IDisposable
        ''' <summary>
        ''' Ready reopens the notes page, and selecting each item in turn marks it read, which
        ''' lowers UnreadNewNotesTotal and UnreadNotesTotal to what later test classes expect.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim f As Form1 = Ready()
            For i As Integer = 0 To f.ListBoxControl4.ItemCount - 1
                f.ListBoxControl4.SelectedIndex = i
            Next
        End Sub
    End Class

    <Fact>
    Public Sub UserAndSharedFolderSavedClearedAndBackAtStart()
        Dim f As Form1 = Ready(0)
        Assert.Equal({"alice", "a@b.org", Share}, {"UserName", "UserMail", "DataPath"}.Select(Function(k) GetSetting(O, "Options", "SharedNotest" & k)))
        Assert.Equal("Connected", f.Label106.Text)
        ' A second Form1 loads the saved values on its own, which shows that they are read at
        ' start and not only kept in f.
        Using g As New Form1
            g.Show()
            Assert.Equal({"alice", Share, "Edit Info"}, {g.TextEdit13.Text, g.TextEdit12.Text, g.SimpleButton44.Text})
        End Using
        f.SimpleButton44.PerformClick()
        ' Editing is opened first; SimpleButton50 then asks for confirmation, answered Yes, before
        ' it clears the data path.
        Answer(Sub(d) d.DialogResult = DialogResult.Yes)
        f.SimpleButton50.PerformClick()
        Assert.Equal({"", "Disconnected"}, {GetSetting(O, "Options", "SharedNotestDataPath"), f.Label106.Text})
        f.SimpleButton44.PerformClick()
        ' With the data path now empty, Ready runs its setup again, so later tests find alice and
        ' the share connected.
        Ready()
    End Sub

    <Fact>
    Public Sub NewNoteFromButtonTrayOrKeysIsKeptHereAndInTheShare()
        Dim f As Form1 = Ready()
        ' AddHours(10.5) gives 10:30 tomorrow, the N_Reminder_Time checked below, and importance 0
        ' is stored as "0".
        Dim k As String = NewNote(f, "Meeting", "agenda", 0, Today.AddDays(1).AddHours(10.5))
        Assert.Equal({"0", "True", "10:30"}, {"N_Importance", "N_Reminder", "N_Reminder_Time"}.Select(Function(v) GetSetting(N, k, v)))
        ' The key is also the file name in the share, so the body and the subject are read back
        ' from the same name in two folders.
        Assert.Equal({"agenda", "Meeting"}, {"Data/", "Notes List/"}.Select(Function(d) File.ReadAllText(SN & d & k & ".ssn")))
        ' OnKeyPress is protected, so it is called through reflection as though f had received the
        ' key; Chr(27), Chr(14) and Chr(19) are the control characters of those keys.
        Dim key = Sub(c As Char) GetType(Form1).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyPressEventArgs(c)})
        f.NewNoteToolStripMenuItem.PerformClick()
        key(Chr(27)) ' Esc
        Assert.False(f.PanelControl35.Visible)
        key(Chr(14)) ' Ctrl+N
        f.TextEdit17.Text = "Keyed"
        key(Chr(19)) ' Ctrl+S
        ' After the save, SimpleButton45 shows "New note" again, meaning the editor has closed.
        Assert.Equal("New note", f.SimpleButton45.Text)
        Assert.Equal({True, True}, {"Meeting", "Keyed"}.Select(Function(x) Listed(f).Contains(x)))
    End Sub

    <Fact>
    Public Sub ForeignNoteComesThroughTheWatcherAndCheckNow()
        Dim f As Form1 = Ready()
        ' The count is taken first, so the check below counts only the two notes added here,
        ' however many unread notes earlier tests left behind.
        Dim n As Integer = UnreadNewNotesTotal
        Foreign("1a", "Watched", "1")
        Dim t As Date = Now.AddSeconds(5)
        ' Waits up to 5 seconds for the program's folder watcher, with DoEvents pumping messages
        ' so its events reach the form.
        Do : Windows.Forms.Application.DoEvents() : Loop Until Listed(f).Contains("+ Watched") Or Now > t
        Foreign("1b", "Checked", "1")
        ' SimpleButton54 scans the share at once instead of waiting for the watcher.
        f.SimpleButton54.PerformClick()
        Assert.Equal({True, True}, {"+ Watched", "+ Checked"}.Select(Function(x) Listed(f).Contains(x)))
        Assert.Equal(n + 2, UnreadNewNotesTotal)
        MyProject.Forms.Form4.IniNotesOptions()
        ' Form4 shows either the number of notes or the number of new notes, and both captions are
        ' accepted.
        Assert.Contains(MyProject.Forms.Form4.SimpleButton12.Text, {f.ListBoxControl4.ItemCount & " notes available", n + 2 & " new notes"})
    End Sub

    <Fact>
    Public Sub EditSavesTheNoteUnderItsKeyHereAndInTheShare()
        Dim f As Form1 = Ready()
        Dim k As String = NewNote(f, "Draft", "v1")
        ' Own notes are listed under their plain subject, without "+ ".
        f.ListBoxControl4.SelectedItem = "Draft"
        f.SimpleButton47.PerformClick()
        f.MemoEdit2.Text &= "v2"
        f.SimpleButton48.PerformClick()
        ' The edited body is kept under the same key both in the Notes section of
        ' Shutdown_Manager_Data and in the share's Data file; Single checks that no second "Draft"
        ' was added.
        Assert.Equal({"v1v2", "v1v2"}, {GetSetting("Shutdown_Manager_Data", "Notes", k), File.ReadAllText(SN & "Data/" & k & ".ssn")})
        Assert.Single(Listed(f), "Draft")
    End Sub

    <Fact>
    Public Sub DeleteOneOrAllRemovesTheLocalAndSharedCopies()
        Dim f As Form1 = Ready()
        NewNote(f, "Older")
        Dim k As String = NewNote(f, "Old")
        Foreign("1c", "Kept", "1")
        ' Kept is written with del "False" and Deletable with "True".
        Foreign("1d", "Deletable", "1", "True")
        f.SimpleButton54.PerformClick()
        f.ListBoxControl4.SelectedItem = "Old"
        Answer(Sub(d) d.DialogResult = DialogResult.Yes)
        f.SimpleButton49.PerformClick()
        ' GetAllSettings returns Nothing once the note's section is deleted.
        Assert.Equal({False, False, False}, {Listed(f).Contains("Old"), File.Exists(SN & "Data/" & k & ".ssn"), GetAllSettings(N, k) IsNot Nothing})
        ' Delete-all asks twice, so two dialogs are answered Yes.
        Answer(Sub(d) d.DialogResult = DialogResult.Yes, 2)
        f.SimpleButton53.PerformClick()
        Dim left = Listed(f).Concat(Directory.GetFiles(SN & "Notes List").Select(AddressOf File.ReadAllText))
        ' Only bob's Kept survives, once in the list as "+ Kept" and once as the content of its
        ' Notes List file; Older and Deletable are gone from both.
        Assert.Equal({"+ Kept", "Kept"}, left.Where(Function(x) x Like "*Kept" Or x Like "*Older" Or x Like "*Deletable"))
    End Sub

    <Fact>
    Public Sub ExportWritesTheNoteAndPrintHandsItToThePrinter()
        Dim f As Form1 = Ready()
        NewNote(f, "To export", "body")
        f.ListBoxControl4.SelectedItem = "To export"
        f.SaveFileDialog1.InitialDirectory = Share
        ' The timer presses the save dialog's own Save button, so the file goes to Share under the
        ' subject as its name.
        Answer(Sub(d) d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick())
        f.SimpleButton55.PerformClick()
        Assert.Equal("Note subject: To export" & vbCrLf & vbCrLf & "body ", File.ReadAllText(Share & "/To export.txt"))
        ' No printer is installed here: Print ends in the program's "failed to print" message.
        Dim printed As String = Nothing, temp As String = Windows.Forms.Application.StartupPath & "/Temp.log"
        ' Temp.log is read while the failure message is up, before the program deletes it.
        Answer(Sub(d)
            printed = File.ReadAllText(temp)
            d.DialogResult = DialogResult.OK
        End Sub)
        ' A leftover Temp.log must be replaced by the new print, not appended to.
        File.WriteAllText(temp, "An earlier note") ' left by a print whose Temp.log wasn't deleted
        f.SimpleButton52.PerformClick()
        Assert.EndsWith("To export" & vbCrLf & vbCrLf & "body ", printed)
        Assert.DoesNotContain("An earlier note", printed)
        Assert.False(File.Exists(temp))
    End Sub

    <Fact>
    Public Sub ReminderOpensForm5AndCloseOrOpenTheNoteMarkItShown()
        Dim f As Form1 = Ready()
        ' Importance 0 and 2 show as "High Importance" and "Low Importance" on Form5.
        Dim keys As String() = {NewNote(f, "Call Bob", , 0, Today.AddDays(1)), NewNote(f, "Pay rent", , 2, Today.AddDays(1))}
        For Each k As String In keys ' their time comes
            ' Moving N_Reminder_Date to today makes both reminders due without waiting a day.
            SaveSetting(N, k, "N_Reminder_Date", Today.ToShortDateString)
        Next
        f.CheckNotesReminders()
        ' One Form5 per due note, keyed by the subject on its SimpleButton5; ToDictionary would
        ' throw if two had the same subject.
        Dim r = Windows.Forms.Application.OpenForms.OfType(Of Form5).ToDictionary(Function(x) x.SimpleButton5.Text)
        Assert.Equal({"High Importance", "Low Importance"}, {r("Call Bob").SimpleButton3.Text, r("Pay rent").SimpleButton3.Text})
        r("Pay rent").SimpleButton1.PerformClick()
        ' SimpleButton1 closes the reminder and SimpleButton2 opens the note, selecting it in
        ' Form1; both mark it displayed.
        r("Call Bob").SimpleButton2.PerformClick()
        Assert.Equal({"True", "True"}, keys.Select(Function(k) GetSetting(N, k, "N_Reminder_Displayed")))
        Assert.Equal("Call Bob", f.ListBoxControl4.SelectedItem)
        f.CheckNotesReminders()
        ' Both notes are marked displayed, so the second check opens no Form5.
        Assert.Empty(Windows.Forms.Application.OpenForms.OfType(Of Form5))
    End Sub

    <Fact>
    Public Sub NoteDefaultsAndDisplayOptionsSavedUsedResetAndBackAtStart()
        Dim f As Form1 = Ready(0)
        ' Joins the seven DefaultSharedNotes settings into one string so a single Assert compares
        ' them all.
        Dim saved = Function() String.Join(" ", {"Public", "AllowEdit", "AllowDelete", "EnableReminder", "ReminderTime", "MarkNewNotes", "WrapNotes"}.Select(Function(k) GetSetting(O, "Options", "DefaultSharedNotes" & k)))
        Dim boxes = Function(g As Form1) String.Join(" ", g.CheckEdit46.Checked, g.CheckEdit49.Checked, g.CheckEdit50.Checked, g.CheckEdit51.Checked, g.CheckEdit55.Checked, g.CheckEdit57.Checked)
        Try
            ' Each change is saved as soon as it is made, as saved() shows without any save click;
            ' the time is stored as "07:15".
            f.CheckEdit46.Checked = False : f.CheckEdit49.Checked = False : f.CheckEdit50.Checked = True
            f.CheckEdit51.Checked = True : f.TimeEdit10.Time = #7:15:00 AM# : f.CheckEdit55.Checked = False : f.CheckEdit57.Checked = False
            Assert.Equal("False False True True 07:15 False False", saved())
            ' A new note takes its four flags and its reminder time from these defaults; the
            ' second click on SimpleButton45 closes it unsaved.
            f.SimpleButton45.PerformClick()
            Assert.Equal("False False True True 07:15", String.Join(" ", f.CheckEdit45.Checked, f.CheckEdit44.Checked, f.CheckEdit48.Checked, f.CheckEdit47.Checked, Format(f.TimeEdit9.Time, "HH:mm")))
            f.SimpleButton45.PerformClick()
            Using g As New Form1
                g.Show()
                Assert.Equal(boxes(f), boxes(g))
            End Using
            f.ListBoxControl3.SelectedIndex = 0
            ' SimpleButton51 resets the options to the defaults checked next.
            f.SimpleButton51.PerformClick()
            Assert.Equal("True True False True 09:00 True True", saved())
        Finally
            f.CheckEdit51.Checked = False
            f.SimpleButton51.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub UnreadNewAndModifiedNotesCountApartUntilSelected()
        Dim f As Form1 = Ready()
        Foreign("1e", "Changing", "1")
        f.SimpleButton54.PerformClick()
        f.ListBoxControl4.SelectedItem = "+ Changing"
        ' Bob's importance "2" shows as "Low Importance", and the body comes back with a line
        ' break added.
        Assert.Equal({"Body" & vbCrLf, "Created by bob", "Low Importance"}, {f.MemoEdit3.Text, f.Label103.Text, f.Label108.Text})
        Dim n As Integer = UnreadNewNotesTotal, m As Integer = UnreadNotesTotal
        ' The same key with edit "2" counts as modified, and Fresh as new, so each count rises by
        ' one.
        Foreign("1e", "Changing", "2")
        Foreign("1f", "Fresh", "1")
        f.SimpleButton54.PerformClick()
        Assert.Equal({n + 1, m + 1}, {UnreadNewNotesTotal, UnreadNotesTotal})
        ' Assert.Matches takes a regular expression; "notes?" accepts both singular and plural.
        Assert.Matches(n + 1 & " new unread notes?\r\n" & m + 1 & " modified", f.Label105.Text)
        f.ListBoxControl4.SelectedItem = "+ Changing"
        ' Reading the modified note takes it out of the modified count.
        Assert.Equal(m, UnreadNotesTotal)
        f.SimpleButton43.PerformClick()
        Assert.Equal("1", GetSetting(O, "Options", "DefaultNoteOption"))
    End Sub

    <Fact>
    Public Sub SharedFilesReadBackAsTheNoteThatWroteThem()
        Dim f As Form1 = Ready()
        Dim k As String = NewNote(f, "Round trip", "line 1" & vbCrLf & "line 2", 0), j As String = "SSSN_Data_1g"
        For Each d As String In {"Data/", "Notes Data/", "Notes List/"}
            ' Copying an own note's three files under a new name j makes the program read them as
            ' a foreign note, and every value it derives must equal the original's.
            File.Copy(SN & d & k & ".ssn", SN & d & j & ".ssn")
        Next
        f.SimpleButton54.PerformClick()
        For Each v As String In {"Creator", "CreationDate", "N_Importance", "N_Public", "N_AllowEdit", "N_AllowDelete", "N_Reminder_LastEdit"}
            Assert.Equal(GetSetting(N, k, v), GetSetting(N, j, v))
        Next
        ' The reader ends the text with a line break.
        Assert.Equal("line 1" & vbCrLf & "line 2" & vbCrLf, GetSetting("Shutdown_Manager_Data", "Notes", j))
    End Sub

    <Fact>
    Public Sub SubmitRefusedWithoutSubjectOrWithAPastReminder()
        Dim f As Form1 = Ready()
        f.SimpleButton45.PerformClick()
        ' Enabled is read anew on each call, because the form updates it as the fields change.
        Dim ok = Function() f.SimpleButton48.Enabled
        Assert.False(ok())
        f.TextEdit17.Text = "Later"
        Assert.True(ok())
        ' Midnight today is already past, so the reminder disables submit until it moves to
        ' tomorrow.
        f.CheckEdit47.Checked = True : f.DateEdit1.DateTime = Today : f.TimeEdit9.Time = #12:00:00 AM#
        Assert.False(ok())
        f.DateEdit1.DateTime = Today.AddDays(1)
        Assert.True(ok())
        f.TextEdit17.Text = ""
        Assert.False(ok())
        ' Closes the editor without saving.
        f.SimpleButton45.PerformClick()
    End Sub
End Class
