' Acts as the form's recurring heartbeat. Each Timer2 tick refreshes the clock captions and tray
' icon, starts the stored power action once its time is reached, and reloads daily data when the
' weekday changes. It also arms a randomized time sync, polls shared notes and reminders, trims
' memory, and auto-closes ejected CD trays. Settings live under the "Shutdown_Manager" section,
' read and written through GetSetting/SaveSetting. Form-level flags such as ShutdownStarted,
' CheckingReminders, NTPSyncToDo and NTPSyncBusy stop the same work from repeating on later ticks.
' CheckNotesReminders marks a due note "displayed now" before opening it, and ResetUnreadNotes
' clears that mark again.
Imports PC_Shutdown.SoundClass
Imports System.Media
Imports PC_Shutdown.MouseHook
Imports System.IO
Imports System.Threading
Imports System.IO.FileSystemWatcher
Imports WMPLib
Imports System.Net.Mail
Imports WiaWrapper2
Imports Microsoft.Win32
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports System.Security
Imports System.Threading.Thread
Imports System.Xml.XPath
Imports DevExpress.XtraTab
Imports System.Management
Imports System.DirectoryServices
Imports SHDocVw
Imports System.Math
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.XtraNavBar

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If BETA_VERSION_Debug Then MessageBox.Show("Debug #tim2", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' Both captions get the same "dddd dd MMM yyyy - HH:mm:ss" text and are left untouched
        ' while the window is minimized.
        If Not WindowState = FormWindowState.Minimized Then SimpleButton40.Text = Format(Microsoft.VisualBasic.Now, "dddd dd MMM yyyy") & " - " & Format(Microsoft.VisualBasic.Now, "HH:mm:ss")
        If Not WindowState = FormWindowState.Minimized Then SimpleButton3.Text = Format(Microsoft.VisualBasic.Now, "dddd dd MMM yyyy") & " - " & Format(Microsoft.VisualBasic.Now, "HH:mm:ss")
        If Me.Visible = True Or SystrayIconVisible = True Then
            ' AffIcon runs only when the form or the tray icon is visible, and an exception from
            ' it does not stop the rest of the tick.
            Try
                AffIcon()
            Catch ex As Exception
                IcSelection = -1
            End Try
        End If

        If SchedulerEnabled = True Or SchedulerEnabledByTimer = True Then
            DisplayTimeSummary()
            If SchedulerEnabled = True Or SchedulerEnabledByTimer = True Then
                If Not GetSetting("Shutdown_Manager", "Options", "NextSchedule", "") = "" Then
                    ' Compares two zero-padded "HH:mm:ss" strings, so this is a time-of-day test
                    ' that ignores the date: "09:05:00" sorts before "21:30:00". The DateAdd
                    ' fallback is never used because the setting was just checked to be non-empty.
                    If Format(Microsoft.VisualBasic.Now, "HH:mm:ss") >= Format(CDate(GetSetting("Shutdown_Manager", "Options", "NextSchedule", DateAdd(DateInterval.Second, -1, Microsoft.VisualBasic.Now))), "HH:mm:ss") And ShutdownStarted = False Then
                        ' Set before anything else because timers keep ticking while Form2's modal
                        ' dialog is open; without it, every later tick past the target time would
                        ' start the action again. Nothing in this handler clears it.
                        ShutdownStarted = True
                        Dim ActionToDo As String = "Shutdown"
                        ' NextAction codes S, R, H and SB map to display names, and any other
                        ' value keeps "Shutdown". Here the name only feeds the log text.
                        If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "S" Then ActionToDo = "Shutdown"
                        If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "R" Then ActionToDo = "Restart"
                        If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "H" Then ActionToDo = "Hibernation"
                        If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "SB" Then ActionToDo = "Standby"
                        If SchedulerEnabledByTimer = False Then SaveLogs(ActionToDo & " procedure by scheduler started")
                        If SchedulerEnabledByTimer = True Then SaveLogs(ActionToDo & " procedure by manual timer started")
                        LoadLogs()
                        ' With no user sound stored, the embedded resource plays. Otherwise the
                        ' user file is tried, and if that throws, the default plays, the stored
                        ' path is cleared so later runs use the default, and the label is updated.
                        If CBool(GetSetting("Shutdown_Manager", "Options", "PlaySoundAlert", CStr(False))) = True Then
                            If GetSetting("Shutdown_Manager", "Options", "UserSound", "") = "" Then My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)
                            If Not GetSetting("Shutdown_Manager", "Options", "UserSound", "") = "" Then
                                Try
                                    Sound.PlaySound(GetSetting("Shutdown_Manager", "Options", "UserSound", ""), 1, 1)
                                Catch ex As Exception
                                    My.Computer.Audio.Play(My.Resources.shutdown, AudioPlayMode.Background)
                                    SaveSetting("Shutdown_Manager", "Options", "UserSound", "")
                                    Label40.Text = "Default Sound"
                                End Try
                            End If
                        End If
                        ' Shown modally, so this tick does not return until Form2 closes.
                        Form2.ShowDialog()
                    End If
                End If
            End If
        End If
        ' A different weekday means a new day. Storing the current time first makes the reload of
        ' schedule, logs and day data run once per day change.
        If LastDateInUse.DayOfWeek <> Microsoft.VisualBasic.Now.DayOfWeek Then
            LastDateInUse = Microsoft.VisualBasic.Now
            IniSchedule()
            LoadLogs()
            LoadDaysData()
        End If

        ' Manual-timer mode highlights Label3 and dims the schedule labels. Otherwise the colors
        ' are reversed and Label3 previews the countdown.
        If SchedulerEnabledByTimer = True Then
            Label44.ForeColor = Color.DimGray
            Label22.ForeColor = Color.DimGray
            Label3.ForeColor = Color.Black
            Dim ActionToDo As String = "Shutdown"
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "S" Then ActionToDo = "Shutdown"
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "R" Then ActionToDo = "Restart"
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "H" Then ActionToDo = "Hibernation"
            If GetSetting("Shutdown_Manager", "Options", "NextAction", "S") = "SB" Then ActionToDo = "Standby"
            Label3.Text = ActionToDo & " scheduled by manual timer"
        ElseIf SchedulerEnabledByTimer = False Then
            Label44.ForeColor = Color.Black
            Label22.ForeColor = Color.Black
            Label3.ForeColor = Color.DimGray
            ' Example: SpinEdit3 = 5 at 14:00:00 shows "5 minutes from now on" and "Target time
            ' 14:05:00". A value of 1 uses the singular, and values below 1 leave Label3
            ' unchanged.
            If SpinEdit3.Value = 1 Then Label3.Text = SpinEdit3.Value & " minute from now on" & vbNewLine & "Target time " & Format(DateAdd(DateInterval.Second, SpinEdit3.Value * 60, Microsoft.VisualBasic.Now), "HH:mm:ss")
            If SpinEdit3.Value > 1 Then Label3.Text = SpinEdit3.Value & " minutes from now on" & vbNewLine & "Target time " & Format(DateAdd(DateInterval.Second, SpinEdit3.Value * 60, Microsoft.VisualBasic.Now), "HH:mm:ss")
        End If

        ' Sync windows are the hours 04, 10, 16 and 22. NTPSchedule 4 uses all four, 2 uses 10 and
        ' 22, and 1 uses only 22. Outside these hours both flags reset, so the next window can
        ' request a sync again. Inside a window, NTPSyncDone being true blocks a second request.
        If Format(Microsoft.VisualBasic.Now, "HH") = "10" Or Format(Microsoft.VisualBasic.Now, "HH") = "16" Or Format(Microsoft.VisualBasic.Now, "HH") = "22" Or Format(Microsoft.VisualBasic.Now, "HH") = "04" Then
            If NTPSchedule = 4 Then
                If NTPSyncDone = False And NTPSyncToDo = False Then NTPSyncToDo = True
            ElseIf NTPSchedule = 2 And (Format(Microsoft.VisualBasic.Now, "HH") = "10" Or Format(Microsoft.VisualBasic.Now, "HH") = "22") Then
                If NTPSyncDone = False And NTPSyncToDo = False Then NTPSyncToDo = True
            ElseIf NTPSchedule = 1 And Format(Microsoft.VisualBasic.Now, "HH") = "22" Then
                If NTPSyncDone = False And NTPSyncToDo = False Then NTPSyncToDo = True
            End If
        Else
            NTPSyncDone = False
            NTPSyncToDo = False
        End If
        ' A sync is armed only when Timer7 is off, no shutdown has started, no update check is
        ' running and the form has finished loading. NTPSyncBusy then stops later ticks from
        ' re-arming it.
        If NTPSyncDone = False And NTPSyncToDo = True And NTPSyncBusy = False And Timer7.Enabled = False And ShutdownStarted = False And UpdateIsChecking = False Then
            If NTPAutoSync = True And FormIsLoading = False Then
                NTPSyncBusy = True
                Try
                    ' The seed divides memory sizes plus tick count by the current millisecond.
                    ' When the millisecond is 0, or the quotient doesn't fit an Integer, CInt
                    ' throws and the time-based Randomize() is used instead.
                    Randomize(CInt((My.Computer.Info.AvailablePhysicalMemory + My.Computer.Info.TotalPhysicalMemory + My.Computer.Clock.TickCount) / Microsoft.VisualBasic.Now.Millisecond))
                Catch ex As Exception
                    Randomize()
                End Try
                ' Rnd returns a value in [0,1), so the delay is 1 to 900 whole seconds, in
                ' milliseconds. Example: Rnd = 0.5 gives Int(450) + 1 = 451, so Timer4 fires after
                ' 451000 ms and Label53 shows now + 451 s.
                Dim tempint As Integer = (CInt(Int((900 * Rnd()) + 1)) * 1000)
                Timer4.Interval = tempint
                Timer4.Enabled = True
                Label53.Text = "Next sync at " & Format(DateAdd(DateInterval.Second, tempint / 1000, Microsoft.VisualBasic.Now), "HH:mm:ss")
            End If
        End If


        If PanelControl20.Visible = True And Not WindowState = FormWindowState.Minimized Then DispVol()
        ' Everything below waits until the form has finished loading. The volume display above
        ' still runs during loading.
        If FormIsLoading = True Then
            Exit Sub
        End If
        Try
            Messenger_Check()
        Catch ex As Exception

        End Try
        If Not SharedNotestDataPath = "" And FileSystemWatcher1.EnableRaisingEvents = False Then
            ' Polls shared notes whenever the seconds are a multiple of five, but only while a
            ' path is set and the watcher isn't raising events itself.
            If Format(Microsoft.VisualBasic.Now, "ss") = "10" Or Format(Microsoft.VisualBasic.Now, "ss") = "20" Or Format(Microsoft.VisualBasic.Now, "ss") = "30" Or Format(Microsoft.VisualBasic.Now, "ss") = "40" Or Format(Microsoft.VisualBasic.Now, "ss") = "50" Or Format(Microsoft.VisualBasic.Now, "ss") = "00" Or Format(Microsoft.VisualBasic.Now, "ss") = "15" Or Format(Microsoft.VisualBasic.Now, "ss") = "25" Or Format(Microsoft.VisualBasic.Now, "ss") = "35" Or Format(Microsoft.VisualBasic.Now, "ss") = "45" Or Format(Microsoft.VisualBasic.Now, "ss") = "55" Or Format(Microsoft.VisualBasic.Now, "ss") = "05" Then
                With FileSystemWatcher1
                    Try
                        NotesWatching()
                    Catch ex As Exception
                        Application.DoEvents()
                    End Try
                End With
            End If

        End If

        ' Auto-check on the notes tab only applies while the submit button reads "Cancel",
        ' CheckEdit47 is ticked and DateEdit1 holds today's date.
        If XtraTabControl1.SelectedTabPage Is XtraTabPage7 And SimpleButton45.Text = "Cancel" And CheckEdit47.Checked = True And DateEdit1.DateTime.Date = Microsoft.VisualBasic.Now.Date Then CheckIfOKtoSubmitNew()

        ' Reminders are scanned when the seconds read "00". The flag blocks a second scan if
        ' another tick falls in the same second, and CheckNotesReminders clears it when done.
        If Format(Microsoft.VisualBasic.Now, "ss") = "00" And CheckingReminders = False Then
            CheckingReminders = True
            CheckNotesReminders()
        End If


        ' Fixed memory trimming (smart mode off) is skipped while Form9 is visible. With the
        ' window Normal it runs every fifth tick via the tempInterval counter; when maximized or
        ' minimized it runs every tick.
        If Form9.Visible = False Then
            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM", CStr(False))) = True Then
                If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_Continue", CStr(False))) = True Then
                    If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", CStr(True))) = False Then
                        tempInterval = tempInterval + 1
                        If Me.WindowState = FormWindowState.Normal Then
                            If tempInterval >= 5 Then
                                tempInterval = 0
                                ManageMemory(True, False, CInt(GetSetting("Shutdown_Manager", "Options", "RAM_Control_Value", CStr(3))))
                            End If
                        Else
                            ManageMemory(True, False, CInt(GetSetting("Shutdown_Manager", "Options", "RAM_Control_Value", CStr(3))))
                        End If
                    End If
                End If
            End If
        End If

        If Form9.Visible = False Then
            ' Smart mode flushes memory only while the form is minimized or hidden and its working
            ' set has reached Max_RAM_ToUse.
            If CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", CStr(True))) = True Then
                If WindowState = FormWindowState.Minimized Or Me.Visible = False Then
                    Try
                        Dim oProc As Process
                        oProc = Process.GetCurrentProcess
                        If oProc.WorkingSet64 >= Max_RAM_ToUse Then
                            FlushMemory()
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
        Try
            SysUsageDisplay()
        Catch ex As Exception

        End Try

        CheckManageTime()

        ' Trays are auto-closed only when the option is on and enable_buttons is true.
        If CBool(GetSetting("Shutdown_Manager", "Options", "autoclosebytimer", CStr(False))) = True Then
            If enable_buttons = True Then
                CheckTimeToCloseTray()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closes each CD tray that has stayed open for at least the configured delay (default 10 s).
    ''' drive_ejected, drive_timer, drive_closing and drive_id are indexed 1 to tot_drives, while
    ''' _drives is zero-based, hence i - 1. drive_closing is true only during the LoadTray call.
    ''' affCDtrayMess runs once if any tray was closed.
    ''' </summary>
    Public Sub CheckTimeToCloseTray()
        AuToHideToTrayLastTime = Microsoft.VisualBasic.Now
        If uxDrive.ItemCount = 0 Then Exit Sub
        Dim _cdrom As Form1.CDROM
        Dim i As Integer = 0
        Dim Wasclosed As Boolean = False
        For i = 1 To tot_drives
            If drive_ejected(i) = True Then
                ' Example: a tray ejected at 10:00:00 with a delay of 10 is loaded on the first
                ' tick at or after 10:00:10.
                If DateDiff(DateInterval.Second, drive_timer(i), Microsoft.VisualBasic.Now) >= CInt(GetSetting("Shutdown_Manager", "Options", "autoclosebytimer_delay", CStr(10))) Then
                    _cdrom = CType(_drives(i - 1), CDROM)
                    drive_closing(i) = True
                    _trayControl.LoadTray(drive_id(i))
                    drive_closing(i) = False
                    drive_ejected(i) = False
                    Wasclosed = True
                End If
            End If
        Next
        If Wasclosed = True Then affCDtrayMess("f", "")
    End Sub

    ''' <summary>
    ''' Opens a Form5 window for each listed note whose reminder is due and not yet shown. Column 0
    ''' of the GetAllSettings array is the note key used for every per-note setting, and column 1 is
    ''' passed as the first argument to NotesData. Any exception ends the scan silently.
    ''' </summary>
    Public Sub CheckNotesReminders()
        Dim i As Integer
        Dim tNotes_list(,) As String
        Dim section_id As String = "Shutdown_Manager_Notes_Data"
        Dim section_list As String = "Shutdown_Manager_Notes_List"
        Try
            tNotes_list = GetAllSettings(section_list, "Notes_List")
            For i = LBound(tNotes_list) To UBound(tNotes_list)
                If CBool(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder", CStr(False))) = True Then
                    ' Date and time are checked separately. TimeOfDay and a time-only CDate share
                    ' the same placeholder date, so the second test compares only clock times.
                    ' Example: a reminder for yesterday at 18:00 does not fire today at 09:00; it
                    ' fires on the first scan at or after 18:00.
                    Dim tempReminderDate As DateTime = CDate(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Date", "00:00"))
                    If Microsoft.VisualBasic.Now.Date >= tempReminderDate.Date Then
                        Dim tempTimeOfDay As DateTime = TimeOfDay
                        Dim tempReminderTime As DateTime = CDate(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Time", "00:00"))
                        If tempTimeOfDay >= tempReminderTime Then
                            ' N_Reminder_Displayed_Now is saved before the window opens, so the
                            ' next minute's scan does not open a second window for the same note.
                            If CBool(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed", CStr(False))) = False And CBool(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed_Now", CStr(False))) = False Then
                                SaveSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed_Now", CStr(True))
                                Dim MyNewNote As New Form5
                                MyNewNote.Show()
                                MyNewNote.NotesData(tNotes_list(i, 1), tNotes_list(i, 0), CSng(GetSetting(section_id, tNotes_list(i, 0), "N_Importance", CStr(1))))
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        ' Cleared even after a failure, so the next "00" second can scan again.
        CheckingReminders = False
    End Sub

    ''' <summary>
    ''' For notes whose Displayed flag is still false but whose Displayed_Now mark is set, the mark
    ''' is cleared so CheckNotesReminders can show them again on a later scan.
    ''' </summary>
    Public Sub ResetUnreadNotes()
        Dim i As Integer
        Dim tNotes_list(,) As String
        Dim section_id As String = "Shutdown_Manager_Notes_Data"
        Dim section_list As String = "Shutdown_Manager_Notes_List"
        Try
            tNotes_list = GetAllSettings(section_list, "Notes_List")
            For i = LBound(tNotes_list) To UBound(tNotes_list)
                If CBool(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed", CStr(False))) = False And CBool(GetSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed_Now", CStr(False))) = True Then
                    SaveSetting(section_id, tNotes_list(i, 0), "N_Reminder_Displayed_Now", CStr(False))
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing once a shutdown has started. Otherwise it switches to the notes tab, sets
    ''' ListBoxControl3 to index 1 and looks for an exact text match in ListBoxControl4. When no
    ''' item matches, the loop leaves classescount equal to ItemCount, which selects the "note gone"
    ''' branch.
    ''' </summary>
    Public Sub OpenNote(ByVal NoteSubject As String)
        AuToHideToTrayLastTime = Microsoft.VisualBasic.Now
        If modMain.ShutdownStarted = True Then Exit Sub
        Application.DoEvents()
        XtraTabControl1.SelectedTabPage = XtraTabPage7
        ListBoxControl3.SelectedIndex = 1

        ListBoxControl4.Focus()
        Dim classescount As Integer = 0
        For classescount = 0 To ListBoxControl4.ItemCount - 1
            If ListBoxControl4.Items.Item(classescount).ToString = NoteSubject Then Exit For
        Next
        If Not classescount = ListBoxControl4.ItemCount Then
            ListBoxControl4.SelectedItem = NoteSubject
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            AllowMovesSavings = True
            If Me.Visible = False And Admin_Protection_Exists = True Then
                Admin_Protection_Selection = 0
                Form3.ShowDialog()
            ElseIf Me.Visible = True And PanelControl24.Visible = True Then
                If Admin_Protection_Exists = True Then
                    Admin_Protection_Selection = 0
                    Form3.ShowDialog()
                End If
            End If
        Else
            ' The form is hidden while the warning is shown and made visible again afterwards.
            Me.Visible = False
            MessageBox.Show("This note doesn't exist anymore." & vbNewLine & "You probably delete it after the reminder displayed it.", "TalriNo.be Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.Visible = True
        End If
    End Sub

End Class
