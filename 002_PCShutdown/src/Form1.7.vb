' Reports on and drives the machine's CD-ROM trays and switches the monitor off or on for the main
' form. GetDrives must run first: it lists the drives through WMI into _drives and fills the
' per-drive arrays (drive_ejected, drive_closing, drive_locked, drive_id, drive_timer), which are
' indexed from 1 while _drives and uxDrive are indexed from 0. ManageDrives and remoteclosetrays
' close every tray around power actions, and the Timer10/TurnOff pair handles the delayed monitor
' power-off. Options are read from the "Shutdown_Manager" settings store, and most default to True
' when never saved.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System
Imports System.Management
Imports System.ServiceProcess
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports System.IO
Imports DevExpress.Utils.Colors

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " CD TRAY STUFF  AND OPTIONS "


    ' Returns the volume name of the specified CD-ROM drive
    Function get_cdlabel(ByVal cdletter As String)

        Dim dirname As String = ""
        Dim dirname2 As String = ""

        ' Builds the root path, so "D" becomes "D:\"; Dir with the Volume attribute then returns
        ' that disc's label.
        dirname2 = cdletter & ":" & "\"

        Try
            dirname = Dir(dirname2, FileAttribute.Volume)

        Catch ex As Exception
            ' An unreadable drive, such as one with no disc, falls back to an empty label, so
            ' callers only need to test for "".
            dirname = ""
        End Try
        Return dirname

    End Function



    Function get_cdtray_info(ByVal cd_id As Integer)

        Dim idx As Integer
        Dim cdDrive As CDROM
        Dim msg As String = ""
        Dim cdlabel As String
        Dim drivename As String = ""
        idx = cd_id
        AuToHideToTrayLastTime = Now

        ' With no drives listed there is nothing to describe, so the caller gets an empty string
        ' rather than a failed _drives lookup.
        If uxDrive.ItemCount = 0 Then Return ""

        cdDrive = _drives.Item(idx)

        msg = vbNewLine

        ' Path holds the letter with its colon, e.g. "E:", which is cut to "E" because get_cdlabel
        ' adds ":\" itself.
        drivename = Replace(cdDrive.Path, ":", "")
        cdlabel = get_cdlabel(drivename)
        ' The disc-name line and its blank spacer appear only when the disc has a label.
        If cdlabel <> "" Then
            msg &= vbNewLine & "Disc name: " & cdlabel
            msg &= vbNewLine & " "
        End If
        msg &= vbNewLine & "Drive letter: " & drivename
        msg &= vbNewLine & "Device name: " & cdDrive.Caption

        msg &= vbNewLine

        ' cd_id is 0-based like _drives, but the state arrays keep slot 0 unused, so drive 0's
        ' state is in slot 1.
        If drive_ejected(cd_id + 1) = False Then
            msg &= vbNewLine & "CD tray is closed"
        ElseIf drive_ejected(cd_id + 1) = True Then
            msg &= vbNewLine & "CD tray is opened"
        End If

        If drive_locked(cd_id + 1) = False Then
            msg &= vbNewLine & "CD tray is unlocked"
        ElseIf drive_locked(cd_id + 1) = True Then
            msg &= vbNewLine & "CD tray is locked"
        End If

        msg += vbNewLine & " "

        Return msg

    End Function
    Private Sub GetDrives()
        Dim cd_tray As New CDROM

        tot_drives = 0

        ' Each array shrinks to the single unused slot 0, so a rescan starts clean and drive N can
        ' go in slot N.
        ReDim drive_ejected(0 To 0)
        ReDim drive_closing(0 To 0)
        ReDim drive_locked(0 To 0)
        ReDim drive_id(0 To 0)
        ReDim drive_timer(0 To 0)

        Dim objWMIService = New System.Management.ManagementClass("Win32_CDROMDrive")
        Dim allDrives As System.Management.ManagementObjectCollection
        Dim allDrivesEnum As System.Management.ManagementObjectCollection.ManagementObjectEnumerator


        Dim aDrive As System.Management.ManagementObject
        allDrives = objWMIService.GetInstances()
        allDrivesEnum = allDrives.GetEnumerator()


        Me._drives = New ArrayList
        While allDrivesEnum.MoveNext

            aDrive = CType(allDrivesEnum.Current, System.Management.ManagementObject)
            cd_tray.Caption = aDrive("Caption")
            cd_tray.Path = aDrive("Drive")

            ' Prefixes the drive path to form the device path handed to LoadTray, e.g. "E:" gives
            ' "//./E:".
            cd_tray.DevicePath = "//./" + cd_tray.Path

            Me._drives.Add(cd_tray)

            ' tot_drives counts drives found so far and is also the slot of the current drive, so
            ' the first drive uses slot 1.
            tot_drives = tot_drives + 1

            ' ReDim Preserve grows each array by one slot while keeping the states already stored.
            ReDim Preserve drive_ejected(0 To tot_drives)
            drive_ejected(tot_drives) = False
            ReDim Preserve drive_closing(0 To tot_drives)
            drive_closing(tot_drives) = False
            ReDim Preserve drive_id(0 To tot_drives)
            drive_id(tot_drives) = cd_tray.DevicePath
            ReDim Preserve drive_timer(0 To tot_drives)

            ' The saved check state is used only if "name_<n>" (n counted from 0) still holds this
            ' drive's path and caption; a different drive in that position starts unchecked, so a
            ' stale setting is not applied to it.
            If GetSetting("Shutdown_Manager", "CD_Tray_Options", "name_" & _
                             tot_drives - 1, "") = cd_tray.Path & " " & cd_tray.Caption Then
                Me.CheckedListBoxControl3.Items.Add(cd_tray.Path & " " & cd_tray.Caption, _
                                    CBool(GetSetting( _
                                   "Shutdown_Manager", "CD_Tray_Options", tot_drives - _
                                  1, CStr(False))))
            Else
                Me.CheckedListBoxControl3.Items.Add(cd_tray.Path & " " & cd_tray.Caption, _
                                  CheckState.Unchecked)
            End If

            ReDim Preserve drive_locked(0 To tot_drives)
            drive_locked(tot_drives) = False

        End While
        Me.checkCD_Tray_Items()
        ' An index of -1 means no drive is selected, so the next pick of any drive raises the
        ' change event.
        Me.uxDrive.SelectedIndex = -1  ' set the drive selection index to -1 so that the selected index changed event can get triggered when a drive is selected in the custom control


        ' The tray buttons work on the selected drive, so they are turned off when uxDrive lists
        ' none.
        If Me.uxDrive.ItemCount = 0 Then
            SimpleButton76.Enabled = False
            SimpleButton77.Enabled = False
            SimpleButton78.Enabled = False
            SimpleButton79.Enabled = False
            SimpleButton85.Enabled = False
        Else

            If Me.uxDrive.ItemCount <> 0 Then
                SimpleButton76.Enabled = True
                SimpleButton77.Enabled = True
                SimpleButton78.Enabled = True
                SimpleButton79.Enabled = True
                SimpleButton85.Enabled = True
            End If
        End If


    End Sub
    Public Sub ManageDrives(ByVal NextAct As String)

        ' NextAct is the action under way (S, R, L, H or SB); its own box decides.
        Dim ActionBox As String = "autocloseatshutdown"
        If NextAct = "R" Then ActionBox = "autocloseatrestart"
        If NextAct = "L" Then ActionBox = "autocloseatlogoff"
        If NextAct = "H" Then ActionBox = "autocloseathibern"
        If NextAct = "SB" Then ActionBox = "autocloseatstandby"
        ' Both options default to True when never saved, so trays are closed at the action unless
        ' one of them was turned off.
        If (CBool(GetSetting("Shutdown_Manager", "Options", "autocloseat_", CStr(True))) And _
       CBool(GetSetting("Shutdown_Manager", "Options", ActionBox, CStr(True)))) Then
            ' Hibernation and standby come back, so they keep the timers running.
            If NextAct = "H" Or NextAct = "SB" Then : remoteclosetrays() : Exit Sub : End If
            ' shutdown cd-rom
            If uxDrive.ItemCount = 0 Then Exit Sub
            ' Timers 1 to 3 are left off because the machine is about to shut down, restart or log
            ' off.
            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = False
            ' affCDtrayMess is called with "i" before the trays move and with "f" afterwards.
            Call affCDtrayMess("i", "")
            Dim idx As Integer
            Dim cdDrive As CDROM
            Dim drive_num As Integer

            For idx = 0 To CInt(uxDrive.ItemCount - 1)

                cdDrive = _drives.Item(idx)
                drive_num = idx
                ' drive_closing is True only while LoadTray runs for this drive; the drive is then
                ' marked closed.
                drive_closing(drive_num + 1) = True
                _trayControl.LoadTray(cdDrive.DevicePath)
                drive_closing(drive_num + 1) = False
                drive_ejected(drive_num + 1) = False


            Next
        End If


        ' This runs even when neither option lets the trays close.
        Call affCDtrayMess("f", "")


    End Sub

    ''' <summary>
    ''' Closes every listed tray without touching the timers, so it also serves hibernation, standby
    ''' and monitor-off, after which the program keeps running.
    ''' </summary>
    Sub remoteclosetrays()

        AuToHideToTrayLastTime = Now



        If uxDrive.ItemCount = 0 Then Exit Sub
        Call affCDtrayMess("i", "")
        Dim idx As Integer
        Dim cdDrive As CDROM
        Dim drive_num As Integer

        For idx = 0 To CInt(uxDrive.ItemCount - 1)

            cdDrive = _drives.Item(idx)
            drive_num = idx
            drive_closing(drive_num + 1) = True
            _trayControl.LoadTray(cdDrive.DevicePath)
            drive_closing(drive_num + 1) = False
            drive_ejected(drive_num + 1) = False
            ' DoEvents lets the form repaint and respond between drives, since each LoadTray call
            ' can take a while.
            Application.DoEvents()

        Next
        Call affCDtrayMess("f", "")

    End Sub
#End Region

#Region " OFF MONITOR TIMER AND HIBERNATION "

    Private Sub Timer10_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        ' Timer10 is started by TurnOff but does nothing until T_Off_Monitor_Allowed becomes True;
        ' it then turns itself off, so it acts once per TurnOff.
        If T_Off_Monitor_Allowed = False Then Exit Sub
        Timer10.Enabled = False
        TMonVisible = False
        Dim winHDL As IntPtr
        If T_Off_Monitor_Allowed_Cancel = False Then
            winHDL = Me.Handle
            ' With WM_SYSCOMMAND and SC_MONITORPOWER, 2 turns the display off, 1 puts it in
            ' low power and -1 turns it back on.
            SendMessage(winHDL.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
        End If
        ' The trays are closed only if both the general option and the monitor-off option allow
        ' it; both default to True.
        If T_Off_Monitor_Allowed_Cancel = False Then
            If CBool(GetSetting("Shutdown_Manager", "Options", "autocloseat_", CStr(True))) Then
                If CBool(GetSetting("Shutdown_Manager", "Options", "autocloseatmonitoff", CStr(True))) Then
                    remoteclosetrays()
                End If
            End If
        End If
        ' The off message is sent again after the trays have been closed.
        If T_Off_Monitor_Allowed_Cancel = False Then
            winHDL = Me.Handle
            SendMessage(winHDL.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
        End If


    End Sub

    Sub StandBy()
        SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 1)

    End Sub

#End Region

    Sub TurnOff()
        ' TMonVisible is True while a delayed turn-off is pending, so a second call in that time
        ' is ignored.
        If TMonVisible = True Then Exit Sub

        ' On Error Resume Next lets the later steps run even if a tray icon has no context menu.
        On Error Resume Next

        ' The tray icon menus are disabled while the monitor is being turned off and enabled again
        ' at the end.
        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu", CStr(True)))) Then
            NotifyIcon1.ContextMenuStrip.Enabled = False
        End If
        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_TurnOff", CStr(True)))) Then
            NotifyIcon2.ContextMenuStrip.Enabled = False
        End If
        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_CDtray", CStr(True)))) Then
            NotifyIcon3.ContextMenuStrip.Enabled = False
        End If

        ' With the delay option, Timer10 is armed but held off, and Form7 is shown modally; the
        ' menus stay disabled until that dialog closes.
        If (CBool(GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor", CStr(True)))) Then
            TMonVisible = True
            T_Off_Monitor_Allowed = False
            Timer10.Enabled = True

            Dim FormT As New Form7
            FormT.ShowDialog()
            FormT.Focus()
            FormT.Dispose()
        ElseIf Not (CBool(GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor", CStr(True)))) Then
            Dim winHDL As IntPtr
            winHDL = Me.Handle
            SendMessage(winHDL.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
        End If

        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu", CStr(True)))) Then
            NotifyIcon1.ContextMenuStrip.Enabled = True
        End If
        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_TurnOff", CStr(True)))) Then
            NotifyIcon2.ContextMenuStrip.Enabled = True
        End If
        If (CBool(GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_CDtray", CStr(True)))) Then
            NotifyIcon3.ContextMenuStrip.Enabled = True
        End If


    End Sub
    Sub TurnOn()

        ' -1 asks the display to turn back on.
        SendMessage(Me.Handle.ToInt32, WM_SYSCOMMAND, SC_MONITORPOWER, -1)

    End Sub


    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FlushMemory runs once the main form has closed.
        FlushMemory()

    End Sub
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        AuToHideToTrayLastTime = Now

        If e.KeyCode = Keys.F4 Then
            ' F4 is marked as a close made by the user, which code elsewhere can read through
            ' ClosedByButtons.
            ClosedByButtons = True
        End If
        If e.KeyCode = Keys.F1 Then
            RemoteHelp()
        End If

        If e.KeyCode = Keys.Escape Then
            ' Escape is ignored while PanelControl35 is shown; otherwise the form is minimised,
            ' hidden and reset to its first tab before Protection runs.
            If PanelControl35.Visible = True Then Exit Sub
            AllowMovesSavings = False
            Me.WindowState = FormWindowState.Minimized
            Me.Visible = False
            XtraTabControl1.SelectedTabPage = XtraTabPage1

            Call Protection()
        End If
    End Sub

    Sub RemoteHelp()

        AuToHideToTrayLastTime = Now

        ' Help is not shown once a shutdown has begun.
        If ShutdownStarted Then Exit Sub
        XtraTabControl1.SelectedTabPage = XtraTabPage6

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

End Class
