Imports System.Security.Cryptography

''' <summary>
''' The Public fields below are process-wide state that the forms and these helpers read and write
''' directly. Most of the registry data goes through GetSetting and SaveSetting under the
''' application name "Shutdown_Manager".
''' </summary>
Module modMain

#Region "Shared State"

    Public BETA_VERSION_Debug As Boolean = False
    Public RegistrationCodeName As String = "Shutdown Scheduler Freeware"
    ''' <summary>
    ''' This is evaluated once when the module initializes. For example, version 6.1 on NT gives
    ''' True and 5.1 gives False.
    ''' </summary>
    Public Win_Is_Vista As Boolean = (Environment.OSVersion.Platform = PlatformID.Win32NT And Environment.OSVersion.Version.Major >= 6)
    Public WinOnTop As Boolean = True

    Public AuToHideToTrayLastTime As Date = Now
    Public AppIsLoading_for_mem As Boolean = True
    Public ManagingMemory As Boolean = False
    Public AboutIsVisible As Boolean = False
    Public AllowedToExit As Boolean = False
    Public SystrayIconVisible As Boolean = True
    Public SS_Calendar_Visible As Boolean = False
    Public T_Off_Monitor_Allowed As Boolean = False
    Public T_Off_Monitor_Allowed_Cancel As Boolean = False
    Public DockScale As Integer = 15
    Public ClockDockScale As Integer = 15
    ''' <summary>
    ''' The tray window's ComboBoxEdit22 sets this. In the tests, index 1 gives 5.
    ''' </summary>
    Public TrayControlDockScale As Integer = 15
    Public WrongVal As Boolean = False
    Public RetentionDays As Integer = 1

    ' Scheduler and actions
    Public ShutdownStarted As Boolean = False
    Public SchedulerEnabled As Boolean = False
    Public SchedulerEnabledByTimer As Boolean = False
    Public IcSelection As Integer = -1
    Public ForceShutdown As Boolean = True
    Public ForceShutdownHS As Boolean = True
    ''' <summary>
    ''' DisplaySummary shows GracePeriod in seconds and RetryDelay in minutes.
    ''' </summary>
    Public GracePeriod As Integer = 15
    Public RetryDelay As Integer = 1
    Public UseGracePeriod As Boolean = True
    Public UseRetryDelay As Boolean = True
    Public Allow_Sys_Shutdown As Boolean = True
    Public AutoStart As Boolean = True
    Public StartMinimized As Boolean = True
    Public PlannedAppLaunched As Boolean = False
    Public LaunchProgram As Boolean = False
    Public LaunchProgramStart As Integer = 15
    Public DispTip_Programs As Boolean = False
    Public AutoReduceVolume As Boolean = True
    Public AutoReduceStart As Integer = 15
    Public TargetVolume As Integer = 0
    Public RestoreInitialVolume As Boolean = True

    ' Password protection
    Public Admin_Protection_Exists As Boolean = False
    Public Admin_Protection_Matches As Boolean = False
    ''' <summary>
    ''' The tests' CloseFor sets this to True together with ClosedByButtons, only for the length of
    ''' one FormClosing call.
    ''' </summary>
    Public Admin_Protection_Matches_ForExit As Boolean = False
    Public Admin_ProtectionBis_Matches As Boolean = False
    Public Admin_Protection_Selection As Integer = 0
    Public SettingsProtected As Boolean = False

    ' Clock synchronization
    Public ServerAddress As String = GetSetting("Shutdown_Manager", "Options", "ServerAddress", "time.nist.gov")
    Public NTPAutoSync As Boolean = False
    Public NTPSchedule As Integer = 4
    Public NTPLastSync As String = "Never"
    Public NTPLastSyncStatus As Boolean = False

    ' Updates
    Public AuToCheckUpdates As Boolean = True
    Public UpdateIsChecking As Boolean = False
    Public UpdateIsChecked As Boolean = False
    Public ChckUpdtIsAutomatic As Boolean = False
    Public ChckUpdateResult As String = ""
    Public UpdateVersionFound As String = ""
    Public UpdateMessage As String = ""
    Public UpdateMessageChecking As Boolean = False
    ''' <summary>
    ''' frmUpdates keeps showing "Checking for updates..." until this becomes True. It then reads
    ''' UpdateMessage and UpdateVersionFound once, so those must be filled before this flag is set.
    ''' </summary>
    Public UpdateMessageReached As Boolean = False
    Public LastUpdateCheckDate As String = "Never"
    Public UpdtNew As String = ""
    Public UpdtLast As String = "You have the latest version of Shutdown Scheduler."
    Public UpdtNA As String = "The online version could not be checked." & vbCrLf & "Please try again later."

    ' Desktop clock
    Public DisplayExtClock As Boolean = False
    Public DisplayExtClock12 As Boolean = True
    Public DisplayExtClockLong As Boolean = False
    Public DisplayExtClockDay As Boolean = True
    Public DisplayExtClockDate As Boolean = True
    Public DisplayExtClockPicture As Boolean = True
    Public DisplayExtClockPicBorder As Boolean = True
    Public DisplayExtClockNotes As Boolean = False
    Public DisplayExtClockNotesInRed As Boolean = True
    Public DisplayExtClockUnreadNotes As Boolean = True
    Public DisplayExtClockNotesTotal As Integer = 0
    ' Form4 pictures 3 to 14 are ImageCollection2, 15 to MaxPicsAmount are ImageCollection3.
    Public MaxPicsAmount As Integer = 26

    ' Shared notes
    Public SharedNotestDataPath As String = ""
    Public SharedNotestUserName As String = ""
    Public SharedNotestUserMail As String = ""
    Public NetworkAvailable As Boolean = False
    Public UnreadNotes As Boolean = False
    Public UnreadNewNotes As Boolean = False
    Public UnreadNotesTotal As Integer = 0
    Public UnreadNewNotesTotal As Integer = 0

    ' CD trays: drive n of the list is at index n + 1; the T_Control slots 1 to 4 hold the chosen trays.
    Public tot_drives As Integer = 0
    ''' <summary>
    ''' Each of these arrays starts with upper bound 0. Drive setup ReDims them to tot_drives, so
    ''' indexes 1 to tot_drives hold drives and index 0 stays unused.
    ''' </summary>
    Public drive_ejected(0) As Boolean
    Public drive_closing(0) As Boolean
    Public drive_locked(0) As Boolean
    Public drive_id(0) As String
    Public drive_timer(0) As Date
    ''' <summary>
    ''' An upper bound of 5 gives six elements, 0 to 5.
    ''' </summary>
    Public T_Control_id(5) As Integer
    Public T_Control_id_enabled(5) As Boolean
    Public T_Control_id_letter(5) As String
    Public LastTray As Boolean = False
    Public show_cd_info As Boolean = True

    Public Enum Type_Of_Shutdown
        Canceled = 0
        Shutdown = 1
        Restart = 2
        LogOff = 3
        Hibernate = 4
        Standby = 5
    End Enum

    ''' <summary>
    ''' ShowDisplayPropsDialog passes the numeric value as the desk.cpl page. For example,
    ''' DP_Settings gives "desk.cpl,,3".
    ''' </summary>
    Public Enum DISPLAY_PROPERTIES
        DP_Background = 0
        DP_ScreenSaver = 1
        DP_Appearance = 2
        DP_Settings = 3
    End Enum

    ''' <summary>
    ''' Form1 registers its hotkeys in groups with ids from 1020 to 1036. Each group is tied to one
    ''' CheckEdit, as HotkeyGroupsRegisterAndUnregisterTheirKeys shows.
    ''' </summary>
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Integer

#End Region

#Region "Logs / Memory / Windows"

    ''' <summary>
    ''' Puts "HH:mm:ss - text" first in today's value of the Logs section (key yyyyMMdd), which LoadLogs reads.
    ''' </summary>
    Public Sub SaveLogs(ByVal LogText As String)
        ' There is one registry value per day under an eight-digit key, so the day's whole log is
        ' read and rewritten on every call. For example, logging "A" and then "B" on the same day
        ' stores "time - B", a line break, then "time - A".
        Dim DayKey As String = Format(Now, "yyyyMMdd")
        Dim OldLogs As String = GetSetting("Shutdown_Manager", "Logs", DayKey, "")
        Dim NewLine As String = Format(Now, "HH:mm:ss") & " - " & LogText
        ' When nothing is logged yet today, no line break is added, so the value never ends with
        ' an empty line.
        If OldLogs <> "" Then NewLine = NewLine & vbCrLf & OldLogs
        SaveSetting("Shutdown_Manager", "Logs", DayKey, NewLine)
    End Sub

    Public Sub FlushMemory()
        GC.Collect()
        ' Objects released by the finalizers that ran in between are reclaimed by this second
        ' collection.
        GC.WaitForPendingFinalizers()
        GC.Collect()
    End Sub

    Public Sub SaveFormPosition(ByVal FormName As String, ByVal FormLeft As Integer, ByVal FormTop As Integer)
        ' Both coordinates are stored as strings, under the keys FormName_Left_Pos and
        ' FormName_Top_Pos.
        SaveSetting("Shutdown_Manager", "Forms_Positions", FormName & "_Left_Pos", CStr(FormLeft))
        SaveSetting("Shutdown_Manager", "Forms_Positions", FormName & "_Top_Pos", CStr(FormTop))
    End Sub

    Public Sub WrongCharTyped(ByVal Field As Integer)
        ' Only codes 1, 2 and 4 show a message. Any other code does nothing.
        Select Case Field
            Case 1
                MessageBox.Show("Only letters and digits can be used in a password.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case 2
                MessageBox.Show("Only letters, digits, underscores and spaces can be used in the user name." & vbCrLf & "The name cannot begin with a space.", "Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case 4
                MessageBox.Show("Only letters, digits, spaces and the characters _ ' - . @ # can be used in the note subject." & vbCrLf & "The subject cannot begin with a space.", "Shutdown Scheduler - Shared Notes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    Public Function GetOSVersion() As String
        With Environment.OSVersion
            If .Platform <> PlatformID.Win32NT Then Return .VersionString
            ' Major and minor are joined into a string such as "6.1" for the match. An unlisted NT
            ' version, for example 6.2, becomes "Windows NT 6.2".
            Select Case .Version.Major & "." & .Version.Minor
                Case "5.0" : GetOSVersion = "Windows 2000"
                Case "5.1" : GetOSVersion = "Windows XP"
                Case "5.2" : GetOSVersion = "Windows Server 2003"
                Case "6.0" : GetOSVersion = "Windows Vista"
                Case "6.1" : GetOSVersion = "Windows 7"
                Case Else : GetOSVersion = "Windows NT " & .Version.Major & "." & .Version.Minor
            End Select
            ' Trim drops the trailing space when ServicePack is empty. "Windows 7" with "Service
            ' Pack 1" gives "Windows 7 Service Pack 1".
            Return Trim(GetOSVersion & " " & .ServicePack)
        End With
    End Function

    Public Sub ShowDisplayPropsDialog(ByVal Page As DISPLAY_PROPERTIES)
        Try
            ' A failure to start control.exe is shown in a message box, not logged.
            Process.Start("control", "desk.cpl,," & CInt(Page))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Shutdown Scheduler")
        End Try
    End Sub

    ''' <summary>
    ''' With IsTest set, a success is not logged, but a failure also opens a message box. A failure
    ''' is logged in both cases.
    ''' </summary>
    Public Sub LaunchApp(ByVal AppPath As String, ByVal IsTest As Boolean)
        Try
            Process.Start(AppPath)
            If Not IsTest Then SaveLogs("Program launched (" & AppPath & ")")
        Catch ex As Exception
            SaveLogs("Program launch failed (" & AppPath & ")")
            If IsTest Then MessageBox.Show("The program could not be launched." & vbCrLf & ex.Message, "Shutdown Scheduler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Shutdown"

    ''' <summary>
    ''' Action "s" shuts down, "r" restarts, "l" logs off (which takes no delay).
    ''' </summary>
    Public Sub PC__Shutdown_Restart(ByVal Action As String, ByVal Delay As Integer, ByVal Force As Boolean)
        Dim Args As String = "-" & Action
        ' Examples: "s" with Delay 30 and Force gives "-s -t 30 -f", while "l" with Force gives
        ' "-l -f" and ignores Delay.
        If Action <> "l" Then Args = Args & " -t " & Delay
        If Force Then Args = Args & " -f"
        Try
            Process.Start("shutdown", Args)
        Catch ex As Exception
            ' The failure is logged and not rethrown, so the caller cannot see it.
            SaveLogs("Shutdown command failed (" & ex.Message & ")")
        End Try
    End Sub

    ''' <summary>
    ''' Reason is an item of ComboBoxEdit2; Delay counts only when the users are warned.
    ''' </summary>
    Public Sub Remote_PC__Shutdown_Restart(ByVal Action As String, ByVal PCName As String, ByVal Planned As Boolean, ByVal Reason As String, ByVal Message As String, ByVal WarnUsers As Boolean, ByVal Delay As Integer, ByVal ForceClose As Boolean)
        ' For PCName "PC1" this is "\\PC1".
        Dim Target As String = "\\" & PCName
        ' Mono splits the argument line as a shell does, where a backslash escapes the next character.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Target = Replace(Target, "\", "\\")
        ' When WarnUsers is False, "-t 0" is passed and Delay is ignored. For example, action "r"
        ' on PC1 with a warning and Delay 60 gives "-r -m \\PC1 -t 60".
        Dim Args As String = "-" & Action & " -m " & Target & " -t " & IIf(WarnUsers, Delay, 0)
        ' Double quotes in the message become single quotes, so the message cannot close the
        ' quoted -c argument early.
        If Message <> "" Then Args = Args & " -c " & Chr(34) & Replace(Message, Chr(34), "'") & Chr(34)
        If ForceClose Then Args = Args & " -f"
        ' Any reason not listed below, including "", keeps the code 0:0.
        Dim Code As String = "0:0"
        Select Case Reason
            Case "Application: Maintenance" : Code = "4:1"
            Case "Hardware: Installation" : Code = "1:2"
            Case "Hardware: Maintenance" : Code = "1:1"
            Case "Operating System: Hot fix" : Code = "2:17"
            Case "Operating System: Reconfiguration" : Code = "2:4"
            Case "Operating System: Security fix" : Code = "2:18"
            Case "Operating System: Service pack" : Code = "2:16"
            Case "Operating System: Upgrade" : Code = "2:3"
        End Select
        ' For example, a planned "Hardware: Maintenance" adds " -d p:1:1", and an unplanned
        ' unlisted reason adds " -d u:0:0".
        Args = Args & " -d " & IIf(Planned, "p:", "u:") & Code
        ' Unlike the local version, there is no Try here, so an exception from Process.Start
        ' reaches the caller.
        Process.Start("shutdown", Args)
    End Sub

#End Region

#Region "Password Protection"

    Private Function PasswordHash(ByVal Password As String) As String
        Using Sha As SHA256 = SHA256.Create()
            ' The result is 64 uppercase hex characters with the dashes removed. The same password
            ' always gives the same string, which VerifyPassword relies on.
            Return BitConverter.ToString(Sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(Password))).Replace("-", "")
        End Using
    End Function

    ''' <summary>
    ''' Reads whether a password is stored and whether the settings are protected by it.
    ''' </summary>
    Public Sub CheckProtection()
        ' Any non-empty Segpw counts as a stored password.
        Admin_Protection_Exists = GetSetting("Shutdown_Manager", "Options", "Segpw", "") <> ""
        ' Settings count as protected only when a password also exists. A Segsp value that CBool
        ' cannot parse throws InvalidCastException.
        SettingsProtected = Admin_Protection_Exists And CBool(GetSetting("Shutdown_Manager", "Options", "Segsp", CStr(False)))
    End Sub

    ''' <summary>
    ''' Stores the password; an empty one removes the protection.
    ''' </summary>
    Public Sub CreateProtection(ByVal Password As String)
        If Password = "" Then
            ' Writing "" makes CheckProtection report that no password exists.
            SaveSetting("Shutdown_Manager", "Options", "Segpw", "")
        Else
            SaveSetting("Shutdown_Manager", "Options", "Segpw", PasswordHash(Password))
        End If
    End Sub

    Public Sub VerifyPassword(ByVal Password As String)
        Dim Stored As String = GetSetting("Shutdown_Manager", "Options", "Segpw", "")
        ' An empty stored value never matches, even for an empty password. And evaluates both
        ' sides, so the hash is computed either way.
        Admin_Protection_Matches = Stored <> "" And Stored = PasswordHash(Password)
    End Sub

#End Region

#Region "Shared Notes"

    ' A new note is keyed by its save time, so the registry and the network copy get the same key.
    Private Function NoteKeyOf(ByVal NoteTime As Date) As String
        ' The key is the 17-digit stamp yyyyMMddHHmmssfff. Two notes saved in the same millisecond
        ' get the same key, and the later one overwrites the earlier.
        Return "SSSN_Data_" & Format(NoteTime, "yyyyMMddHHmmssfff")
    End Function

    ''' <summary>
    ''' Local saves give no key for a new note and mark it read; a note taken from the shared folder keeps
    ''' its key, creation date and last-edit stamp, and its local reminder.
    ''' </summary>
    Public Sub SaveNoteToReg(ByVal NoteTime As Date, ByVal Creator As String, ByVal Importance As Single, ByVal IsPublic As Boolean, ByVal AllowEdit As Boolean, ByVal AllowDelete As Boolean, ByVal Reminder As Boolean, ByVal ReminderDate As Date, ByVal ReminderTime As Date, ByVal Subject As String, ByVal NoteText As String, ByVal NoteKey As String, ByVal FromNetwork As Boolean, ByVal CreationDate As String, ByVal LastEdit As String, ByVal MarkAsRead As Boolean)
        Dim Area As String = "Shutdown_Manager_Notes_Data"
        If NoteKey = "" Then NoteKey = NoteKeyOf(NoteTime)
        ' This stamp uses the same format as the key, so a new local note's last-edit stamp equals
        ' its key suffix.
        If LastEdit = "" Then LastEdit = Format(NoteTime, "yyyyMMddHHmmssfff")
        ' A local save keeps the creation date already stored under this key. The passed value is
        ' used only for a new note, while a network note always overwrites it.
        If Not FromNetwork Then CreationDate = GetSetting(Area, NoteKey, "CreationDate", CreationDate)

        ' The subject, the text and the per-note fields go to three separate registry application
        ' names.
        SaveSetting("Shutdown_Manager_Notes_List", "Notes_List", NoteKey, Subject)
        SaveSetting("Shutdown_Manager_Data", "Notes", NoteKey, NoteText)
        SaveSetting(Area, NoteKey, "Creator", Creator)
        SaveSetting(Area, NoteKey, "CreationDate", CreationDate)
        SaveSetting(Area, NoteKey, "N_Importance", CStr(Importance))
        SaveSetting(Area, NoteKey, "N_Public", CStr(IsPublic))
        SaveSetting(Area, NoteKey, "N_AllowEdit", CStr(AllowEdit))
        SaveSetting(Area, NoteKey, "N_AllowDelete", CStr(AllowDelete))
        SaveSetting(Area, NoteKey, "N_Reminder_LastEdit", LastEdit)
        ' This sets the last-read stamp equal to the last-edit stamp.
        If MarkAsRead Then SaveSetting(Area, NoteKey, "N_Reminder_LastRead", LastEdit)
        ' A note taken from the shared folder leaves the local reminder fields untouched.
        If Not FromNetwork Then
            SaveSetting(Area, NoteKey, "N_Reminder", CStr(Reminder))
            SaveSetting(Area, NoteKey, "N_Reminder_Date", ReminderDate.ToShortDateString)
            SaveSetting(Area, NoteKey, "N_Reminder_Time", Format(ReminderTime, "HH:mm"))
            ' The displayed flags are reset only when a reminder is on.
            If Reminder Then
                SaveSetting(Area, NoteKey, "N_Reminder_Displayed", CStr(False))
                SaveSetting(Area, NoteKey, "N_Reminder_Displayed_Now", CStr(False))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the note saved by SaveNoteToReg to the shared folder, in the files CheckNetworkFiles reads:
    ''' Data\key.ssn (the text), Notes Data\key.ssn (creator, creation date, subject, importance, allow
    ''' edit, allow delete, last-edit stamp, a line each) and last Notes List\key.ssn, which lists it.
    ''' </summary>
    Public Sub SaveNoteToNetwork(ByVal NoteTime As Date, ByVal Importance As Single, ByVal IsPublic As Boolean, ByVal AllowEdit As Boolean, ByVal AllowDelete As Boolean, ByVal Reminder As Boolean, ByVal ReminderDate As Date, ByVal ReminderTime As Date, ByVal Subject As String, ByVal NoteText As String, ByVal NoteKey As String)
        ' With no shared path set, nothing is written.
        If SharedNotestDataPath = "" Then Exit Sub
        Dim Area As String = "Shutdown_Manager_Notes_Data"
        Dim SharedPath As String = SharedNotestDataPath & "\Shared Notes\"
        If NoteKey = "" Then NoteKey = NoteKeyOf(NoteTime)
        ' Any IO error stops the remaining writes and is silently ignored.
        Try
            IO.File.WriteAllText(SharedPath & "Data\" & NoteKey & ".ssn", NoteText, System.Text.Encoding.UTF8)
            ' The creator, creation date and last-edit stamp come from the registry, so
            ' SaveNoteToReg must run first for the same key. Otherwise these lines are empty.
            IO.File.WriteAllLines(SharedPath & "Notes Data\" & NoteKey & ".ssn", New String() {GetSetting(Area, NoteKey, "Creator", ""), GetSetting(Area, NoteKey, "CreationDate", ""), Subject, CStr(Importance), CStr(AllowEdit), CStr(AllowDelete), GetSetting(Area, NoteKey, "N_Reminder_LastEdit", "")})
            IO.File.WriteAllText(SharedPath & "Notes List\" & NoteKey & ".ssn", Subject)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub DeleteFromNetwork(ByVal NoteKey As String)
        If SharedNotestDataPath = "" Then Exit Sub
        ' Each file is deleted in its own Try, so one failure still lets the other two go.
        ' File.Delete does not throw for a missing file.
        For Each Folder As String In New String() {"Notes List\", "Notes Data\", "Data\"}
            Try
                IO.File.Delete(SharedNotestDataPath & "\Shared Notes\" & Folder & NoteKey & ".ssn")
            Catch ex As Exception
            End Try
        Next
    End Sub

#End Region

End Module

Partial Public Class Form1

    ''' <summary>
    ''' The option lines of the main page (PanelControl15).
    ''' </summary>
    Public Sub DisplaySummary()
        ' GracePeriod 1 gives "On (1 second)" and 15 gives "On (15 seconds)". IIf evaluates both
        ' branches, and that is harmless here.
        Label15.Text = "Grace period is " & IIf(UseGracePeriod, "On (" & GracePeriod & IIf(GracePeriod = 1, " second)", " seconds)"), "Off")
        Label16.Text = "Retry is " & IIf(UseRetryDelay, "On (" & RetryDelay & IIf(RetryDelay = 1, " minute)", " minutes)"), "Off")
        Label17.Text = "Force shutdown is " & IIf(ForceShutdown, "On", "Off")
        Label18.Text = "Start with system is " & IIf(AutoStart, "On", "Off")
        Label19.Text = "Start minimized is " & IIf(StartMinimized, "On", "Off")
        ' PlaySoundAlert is read from the registry on every call, not from a field.
        Label39.Text = "Play Sound Alert is " & IIf(CBool(GetSetting("Shutdown_Manager", "Options", "PlaySoundAlert", CStr(False))), "On", "Off")
        Label63.Text = "Sound Reduction is " & IIf(AutoReduceVolume, "On", "Off")
        Label64.Text = "Launch External Program is " & IIf(LaunchProgram, "On", "Off")
        Label21.Text = "Computer Name: " & Environment.MachineName
        Label20.Text = "User Name: " & Environment.UserName
    End Sub

    ''' <summary>
    ''' Today's next action (NextSchedule and NextAction, as WriteNextScheduleToReg stores them) in Label14.
    ''' </summary>
    Public Sub DisplayTimeSummary()
        Dim NextSchedule As String = GetSetting("Shutdown_Manager", "Options", "NextSchedule", "")
        Dim ActionToDo As String = "shutdown"
        ' Any NextAction other than R, H or SB, including the default "S", is shown as a shutdown.
        Select Case GetSetting("Shutdown_Manager", "Options", "NextAction", "S")
            Case "R" : ActionToDo = "restart"
            Case "H" : ActionToDo = "hibernation"
            Case "SB" : ActionToDo = "standby"
        End Select
        If (SchedulerEnabled Or SchedulerEnabledByTimer) And NextSchedule <> "" Then
            ' A timer-based schedule shows seconds. For example, "22:30:15" gives "Next restart
            ' today at 22:30:15". A NextSchedule that CDate cannot parse throws here.
            Label14.Text = "Next " & ActionToDo & " today at " & Format(CDate(NextSchedule), IIf(SchedulerEnabledByTimer, "HH:mm:ss", "HH:mm"))
        Else
            Label14.Text = "No scheduled " & ActionToDo & " today"
        End If
    End Sub

End Class
