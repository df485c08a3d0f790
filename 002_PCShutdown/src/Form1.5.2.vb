' Keeps the form's live behaviour and settings in step: an automatic clock synchronization against
' a time server, a CPU and memory readout with a running average of this process's working set,
' dragging of the window with snapping to the primary screen edges, tray menu entry points into
' each tab, and the grace period, retry delay, force and scheduler options. Most handlers stamp
' AuToHideToTrayLastTime with the current time. Most handlers also return early while
' FormIsLoading is True, so filling controls from saved values does not write those values back.
' Option changes are saved with SaveSetting under "Shutdown_Manager"/"Options", and the summary
' displays are then redrawn so they match the new values.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Net.NetworkInformation
Imports System.Diagnostics
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms.Application
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Animate"
#End Region

#Region "Move Forms & Controls"
#End Region

#Region "NTP Auto sync"

    ''' <summary>
    ''' Runs one automatic synchronization when NTPAutoSync is on and the form is not loading. This
    ''' method never assigns NTPLastSyncStatus, so each log line reports that flag as it stands
    ''' after the attempt, while NTPLastSync is re-stamped in every branch, including when no
    ''' connection exists and when an exception is thrown.
    ''' </summary>
    Sub SyncNow()
        Label53.Text = ""
        If NTPAutoSync = True And FormIsLoading = False Then
            Label51.ForeColor = Color.Black
            Label51.Text = "Synchronizing" & vbCrLf & "Please wait..."

            ' These controls are disabled so the settings cannot change mid-attempt, and DoEvents
            ' lets the "Synchronizing" text and the new log lines paint before the blocking
            ' network calls run.
            CheckEdit23.Enabled = False
            TextEdit4.Enabled = False
            SimpleButton25.Enabled = False
            SimpleButton26.Enabled = False
            SaveLogs("Auto Synchronization started (" & ServerAddress & ")")
            LoadLogs()
            Application.DoEvents()
            Try
                'Confirm real connection first
                If CheckConn.IsConnected = True Then
                    'Synchronise Now
                    Daytime.SetWindowsClock(Daytime.GetTime())
                    NTPSyncDone = True
                    NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
                    If NTPLastSyncStatus = False Then
                        SaveLogs("Auto Synchronization Failed")
                    End If
                    If NTPLastSyncStatus = True Then
                        SaveLogs("Auto Synchronization Successful")
                    End If
                    LoadLogs()
                Else
                    ' Without a connection the clock is left alone, but the attempt time is still
                    ' recorded and the log still reports NTPLastSyncStatus.
                    NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
                    'Do NotSynchronise, Information not updated
                    If NTPLastSyncStatus = False Then
                        SaveLogs("Auto Synchronization Failed (No Internet Connection)")
                    End If
                    If NTPLastSyncStatus = True Then
                        SaveLogs("Auto Synchronization Successful")
                    End If
                    LoadLogs()
                End If
            Catch ex As Exception
                NTPLastSync = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
                If NTPLastSyncStatus = False Then
                    SaveLogs("Auto Synchronization Failed")
                End If
                If NTPLastSyncStatus = True Then
                    SaveLogs("Auto Synchronization Successful")
                End If
                LoadLogs()
            End Try
            ' Both values are saved only when a synchronization was attempted. The next
            ' SaveSetting call overwrites any earlier value under the same key.
            SaveSetting("Shutdown_Manager", "Options", "NTPLastSyncStatus", NTPLastSyncStatus)
            SaveSetting("Shutdown_Manager", "Options", "NTPLastSync", NTPLastSync)

        End If
        ' This tail runs even when the sync was skipped. As a result, NTPSyncBusy is always
        ' cleared, the four controls are always re-enabled and the last-sync display is refreshed.
        NTPSyncBusy = False
        CheckEdit23.Enabled = True
        TextEdit4.Enabled = True
        SimpleButton25.Enabled = True
        SimpleButton26.Enabled = True
        AffLastSyncStat()
    End Sub

    ''' <summary>
    ''' The timer switches itself off first, so it fires once per enable and cannot tick again
    ''' during a long synchronization. It must be re-enabled elsewhere to schedule another run.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        Label53.Text = ""
        Application.DoEvents()
        SyncNow()
    End Sub

#End Region

#Region "System Ressources Usage"
    ''' <summary>
    ''' Keeps a sliding window of samples in TempAverage, newest at index 1, and sets RamAverage to
    ''' the mean of the newest min(TempVal, RAMAverageToLog) samples. TempVal counts stored samples
    ''' and stops growing at TotalToCount, so the array needs indexes 1 through TotalToCount.
    ''' </summary>
    Public Sub CalcAverageNow(ByVal Valeur As Double)
        Dim TempTotal As Double
        If TempVal < TotalToCount Then
            TempVal += 1
        End If
        Dim TempLoop As Integer = 0
        ' With a single sample, the average is simply that sample.
        If TempVal <= 1 Then
            TempAverage(1) = Valeur
            RamAverage = Valeur
        Else
            ' Each older sample moves one slot up. Once TempVal is capped, the value at
            ' TotalToCount is overwritten, so the oldest sample drops out.
            For TempLoop = TempVal To 2 Step -1
                TempAverage(TempLoop) = TempAverage(TempLoop - 1)
            Next
            TempAverage(1) = Valeur
            TempTotal = 0
            If RAMAverageToLog > TempVal Then
                For TempLoop = 1 To TempVal
                    TempTotal += TempAverage(TempLoop)
                Next
            ElseIf RAMAverageToLog <= TempVal Then
                For TempLoop = 1 To RAMAverageToLog
                    TempTotal += TempAverage(TempLoop)
                Next
            End If
            ' The label counts two samples per second. Example: RAMAverageToLog = 10 with TempVal
            ' = 4 sums 4 samples, divides by 4 and shows "Last 2 seconds". From TempVal = 10 on,
            ' the newest 10 are summed, divided by 10 and shown as "Last 5 seconds". The TempVal
            ' branch uses integer division \, so 5 samples show "2", while the other branch uses
            ' /, which shows "2.5" for 5.
            If RAMAverageToLog > TempVal Then
                RamAverage = TempTotal / TempVal
                Label80.Text = "Last " & CStr(TempVal \ 2) & " seconds Average RAM Usage"
            ElseIf RAMAverageToLog <= TempVal Then
                RamAverage = TempTotal / RAMAverageToLog
                Label80.Text = "Last " & CStr(RAMAverageToLog / 2) & " seconds Average RAM Usage"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Refreshes the usage bars and labels only while PanelControl25 and the form are both visible.
    ''' The working-set sample is read and fed to CalcAverageNow on every call, so the average keeps
    ''' building while the panel is hidden.
    ''' </summary>
    Public Sub SysUsageDisplay()
        Dim ThisProcess As Process = Process.GetCurrentProcess
        Dim WorkSetExact As ULong = ThisProcess.WorkingSet64

        If (PanelControl25.Visible = True) And (Me.Visible = True) Then
            ' The counter's next value is rounded to an Integer. If assigning it as the bar
            ' position throws, the bar falls back to 0.
            Dim CpuU = CInt(PerformanceCounter1.NextValue)
            Try
                ProgressBarControl3.Position = CpuU
            Catch ex As Exception
                ProgressBarControl3.Position = 0
            End Try

            Try
                Dim AvRAM, TotRAM As ULong
                Dim PhysicalAvRAM, TotRamTotal, TotRamUsed As Integer
                AvRAM = My.Computer.Info.AvailablePhysicalMemory
                TotRAM = My.Computer.Info.TotalPhysicalMemory

                ' Bytes are divided twice by 1024 to get MB, and the Double result is rounded into
                ' an Integer. For example, 8,589,934,592 bytes becomes 8192.
                PhysicalAvRAM = AvRAM / 1024 / 1024
                TotRamTotal = TotRAM / 1024 / 1024

                Dim CalcTotRamUsed As Integer = CInt(100 / (TotRAM / AvRAM))
                ProgressBarControl4.Properties.Maximum = TotRamTotal
                ' The bar shows used RAM in MB as total minus available, against a maximum of total RAM.
                ProgressBarControl4.Position = TotRamTotal - PhysicalAvRAM
                Label75.Text = CStr(TotRamTotal - PhysicalAvRAM) & " MB used on " & CStr(TotRamTotal) & " MB"
            Catch ex As Exception
                ProgressBarControl4.Position = 0
                Label75.Text = "NA"
            End Try

            Try
                Dim AvRAM, TotRAM As ULong
                Dim PhysicalAvRAM, TotRamTotal, TotRamUsed As Integer
                AvRAM = My.Computer.Info.AvailablePhysicalMemory
                TotRAM = My.Computer.Info.TotalPhysicalMemory

                PhysicalAvRAM = AvRAM / 1024 / 1024
                TotRamTotal = TotRAM / 1024 / 1024

                ' Bar 5 compares this process's working set with total RAM. Bar 7 compares it with
                ' RAM currently in use, and its maximum is set from total minus available.
                ProgressBarControl5.Properties.Maximum = TotRamTotal
                ' This bar shows this process's working set against total physical RAM, in MB.
                ProgressBarControl5.Position = CInt(WorkSetExact / 1024 / 1024)
                Label78.Text = CInt(WorkSetExact / 1024 / 1024) & " MB on " & CStr(TotRamTotal) & " MB"

                ProgressBarControl7.Properties.Maximum = (TotRamTotal - PhysicalAvRAM)
                ProgressBarControl7.Position = CInt(WorkSetExact / 1024 / 1024)
                Label72.Text = CInt(WorkSetExact / 1024 / 1024) & " MB on " & CStr(TotRamTotal - PhysicalAvRAM) & " MB"
                ' Gives the working set to three decimals in MB, plus whole KB truncated by Int.
                ' For example, 52,428,800 bytes reads "50.000 MB (51200K)".
                Label82.Text = "Exact Shutdown Scheduler RAM Usage " & vbCrLf & Format(WorkSetExact / 1024 / 1024, "0.000") & " MB (" & Int(WorkSetExact / 1024 / 1024 * 1024) & "K)"

            Catch ex As Exception
                ProgressBarControl5.Position = 0
                ProgressBarControl7.Position = 0
                Label78.Text = "NA"
                Label72.Text = "NA"
                Label82.Text = "NA"
            End Try
        End If
        Try
            ' Exceptions from the averaging step are ignored, so the display below still runs with
            ' the last RamAverage.
            CalcAverageNow(WorkSetExact)
        Catch ex As Exception

        End Try
        If (PanelControl25.Visible = True) And (Me.Visible = True) Then
            Dim RAMAverageToDisplay As Double
            Try
                Dim AvRAM, TotRAM As ULong
                Dim PhysicalAvRAM, TotRamTotal, TotRamUsed As Integer
                TotRAM = My.Computer.Info.TotalPhysicalMemory

                ' Despite its name, PhysicalAvRAM holds total RAM in MB here, and that value
                ' becomes the bar's maximum.
                RAMAverageToDisplay = RamAverage
                PhysicalAvRAM = TotRAM / 1024 / 1024
                ProgressBarControl6.Properties.Maximum = PhysicalAvRAM
                ' The bar position is the averaged working set in MB, against a maximum of
                ' total RAM.
                ProgressBarControl6.Position = CInt(RAMAverageToDisplay / 1024 / 1024)
                ' RAMAverageAsInteger chooses between the average rounded to whole MB and the
                ' average shown to three decimals.
                If RAMAverageAsInteger = True Then
                    Label76.Text = CInt(RAMAverageToDisplay / 1024 / 1024) & " MB"
                ElseIf RAMAverageAsInteger = False Then
                    Label76.Text = Format((RAMAverageToDisplay / 1024 / 1024), "0.000") & " MB"
                End If
            Catch ex As Exception
                ProgressBarControl6.Position = 0
                Label76.Text = "NA"
            End Try

        Else
            ' While the panel or form is hidden, every bar is reset to 0 and every label is
            ' blanked, so stale readings are not shown when the panel reappears.
            ProgressBarControl3.Position = 0
            ProgressBarControl4.Position = 0
            ProgressBarControl5.Position = 0
            ProgressBarControl7.Position = 0
            ProgressBarControl6.Position = 0
            Label75.Text = ""
            Label78.Text = ""
            Label72.Text = ""
            Label82.Text = ""
            Label76.Text = ""
        End If

    End Sub
#End Region

#Region "Move Form"
    ''' <summary>
    ''' Hides the window to the tray. AllowMovesSavings is turned off first, so the position changes
    ''' caused by minimizing are not saved by Form1_Move. The first tab is selected before
    ''' Protection runs.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        AuToHideToTrayLastTime = Now
        AllowMovesSavings = False
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        XtraTabControl1.SelectedTabPage = XtraTabPage1
        Protection()
    End Sub

    ''' <summary>
    ''' Position saving is turned off and ClosedByButtons is set before Close, so the close is
    ''' marked as coming from this button.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton2.Click
        AllowMovesSavings = False
        ClosedByButtons = True
        AuToHideToTrayLastTime = Now
        Close()
    End Sub
    ''' <summary>
    ''' Records the grab point in the pressed control's client coordinates and starts a drag. A
    ''' press during loading is ignored and does not set IsBeingDragged.
    ''' </summary>
    Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        AuToHideToTrayLastTime = Now

        If FormIsLoading = True Then Exit Sub

        IsBeingDragged = True
        Xs = eX
        Ys = eY

    End Sub
    ''' <summary>
    ''' The offset of the mouse from the grab point moves the form. Because the grabbed control
    ''' moves with the form, each event adds only the movement made since the last one.
    ''' </summary>
    Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        ' The horizontal and vertical edges are checked separately, so each axis snaps or moves on
        ' its own. For example, with DockScale = 20 and a new Left of 15, Left becomes 0 and Top
        ' still follows the mouse.
        If Me.Left + (eX - Xs) < DockScale Then
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - DockScale Then
            Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (eX - Xs)
        End If
        If Me.Top + (eY - Ys) < DockScale Then
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - DockScale Then
            Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (eY - Ys)
        End If

    End Sub


    ''' <summary>
    ''' Each draggable surface below wires its MouseDown, MouseMove and MouseUp to the same pattern.
    ''' Only a move with the left button held drags, and releasing the button ends the drag.
    ''' </summary>
    Private Sub SimpleButton40_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton40.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton40_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton40.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton40_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton40.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Same drag wiring as above, applied to this panel.
    ''' </summary>
    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl1.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Saves the new position after every move, but only once loading is over and saving has been
    ''' re-enabled by a restore from the tray.
    ''' </summary>
    Private Sub Form1_Move(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move
        If FormIsLoading = False And AllowMovesSavings = True Then
            SaveFormPosition(Name, Left, Top)
        End If
        AuToHideToTrayLastTime = Now
    End Sub

    ''' <summary>
    ''' The tab strip acts as a drag handle too, so pressing it also records a grab point.
    ''' </summary>
    Private Sub XtraTabControl1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles XtraTabControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub XtraTabControl1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles XtraTabControl1.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub XtraTabControl1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles XtraTabControl1.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton3.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton3.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton3.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton4.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' This panel is also a drag surface. Its visibility also decides whether restoring from the
    ''' tray menu shows the Form3 dialog.
    ''' </summary>
    Private Sub PanelControl24_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl24.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl24_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl24.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl24_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PanelControl24.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub PictureEdit8_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureEdit8.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PictureEdit8_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureEdit8.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PictureEdit8_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureEdit8.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub Label71_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label71.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub Label71_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label71.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub Label71_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label71.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton39_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton39.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton39_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton39.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton39_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SimpleButton39.MouseUp
        IsBeingDragged = False
    End Sub
#End Region

#Region "Menu Item Click (ToolStrip menu)"
    ''' <summary>
    ''' Restores the form on the first tab unless a shutdown has started. Since the form is made
    ''' visible just before the check, Form3 opens modally, with Admin_Protection_Selection set to
    ''' 0, when PanelControl24 is visible and Admin_Protection_Exists is set.
    ''' </summary>
    Private Sub ShutdownSchedulerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        Else
            XtraTabControl1.SelectedTabPage = XtraTabPage1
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
        End If

    End Sub

    ''' <summary>
    ''' Does the same as the previous menu item, but opens the second tab.
    ''' </summary>
    Private Sub ShutdownSchedulerSettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShutdownSchedulerSettingsToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        Else
            XtraTabControl1.SelectedTabPage = XtraTabPage2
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
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the previous menu item, but opens the third tab.
    ''' </summary>
    Private Sub ShutdownSchedulerOptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShutdownSchedulerOptionsToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        Else
            XtraTabControl1.SelectedTabPage = XtraTabPage3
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
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the previous menu item, but opens the fourth tab.
    ''' </summary>
    Private Sub AboutShutdownSchedulerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        Else
            XtraTabControl1.SelectedTabPage = XtraTabPage4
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
        End If
    End Sub

    ''' <summary>
    ''' A left click on the tray icon restores the form on the first tab. Unlike the menu items, it
    ''' never opens the Form3 dialog, and other buttons do nothing.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseDown
        AuToHideToTrayLastTime = Now
        If ShutdownStarted = True Then
            Exit Sub
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                XtraTabControl1.SelectedTabPage = XtraTabPage1
                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                AllowMovesSavings = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exit is ignored while a shutdown is under way. Otherwise the form is hidden and then closed,
    ''' marked as closed by the buttons.
    ''' </summary>
    Private Sub ExitShutdownSchedulerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now

        If ShutdownStarted = True Then
            Exit Sub
        Else
            If Me.Visible = True Then
                Me.Visible = False
            End If
            ClosedByButtons = True
            Me.Close()
        End If
    End Sub

#End Region

#Region "Grace Period and Retry Delay Calculation"
    ''' <summary>
    ''' Copies the spin value, rounded to an Integer, into GracePeriod and picks the singular or
    ''' plural label. A value below 1 is still stored but leaves the label text unchanged. For
    ''' example, 0 keeps whatever the label showed before.
    ''' </summary>
    Sub CalcGracePeriod()
        Dim gracep As Integer = SpinEdit1.Value
        If gracep > 1 Then
            Label1.Text = gracep & " seconds"
        End If
        If gracep = 1 Then
            Label1.Text = gracep & " second"
        End If
        GracePeriod = gracep
    End Sub
    ''' <summary>
    ''' Works like CalcGracePeriod but for RetryDelay in minutes, with the same handling of values
    ''' below 1.
    ''' </summary>
    Sub CalcRetryDelay()
        Dim gracep As Integer = SpinEdit2.Value
        If gracep > 1 Then
            Label2.Text = gracep & " minutes"
        End If
        If gracep = 1 Then
            Label2.Text = gracep & " minute"
        End If
        RetryDelay = gracep
    End Sub

    ''' <summary>
    ''' Each option handler below follows the same order: update the global, save it, then redraw
    ''' both summaries so they reflect the value just saved.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SpinEdit1.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        CalcGracePeriod()
        SaveSetting("Shutdown_Manager", "Options", "GracePeriod", GracePeriod)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SpinEdit2.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        CalcRetryDelay()
        SaveSetting("Shutdown_Manager", "Options", "RetryDelay", RetryDelay)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    ''' <summary>
    ''' The checkbox state becomes UseGracePeriod directly.
    ''' </summary>
    Private Sub CheckEdit9_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEdit9.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        UseGracePeriod = CheckEdit9.Checked
        SaveSetting("Shutdown_Manager", "Options", "UseGracePeriod", UseGracePeriod)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    Private Sub CheckEdit10_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEdit10.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        UseRetryDelay = CheckEdit10.Checked
        SaveSetting("Shutdown_Manager", "Options", "UseRetryDelay", UseRetryDelay)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

    ''' <summary>
    ''' The checkbox state becomes ForceShutdown directly.
    ''' </summary>
    Private Sub CheckEdit11_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEdit11.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub

        ForceShutdown = CheckEdit11.Checked
        SaveSetting("Shutdown_Manager", "Options", "ForceShutdown", ForceShutdown)
        DisplayTimeSummary()
        DisplaySummary()
    End Sub

#End Region

#Region "Shutdown Scheduler"
    ''' <summary>
    ''' The timestamp is updated even during loading, before EnableScheduler makes its own loading
    ''' check.
    ''' </summary>
    Private Sub CheckEdit17_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckEdit17.CheckedChanged
        AuToHideToTrayLastTime = Now
        EnableScheduler()
    End Sub

    ''' <summary>
    ''' Applies the scheduler checkbox. When the change is not flagged SchedulerEnabledByTimer,
    ''' IcSelection is set to 2, and if the scheduler is also off, the tray icon and picture switch
    ''' to the s0 and sc0 resources. The setting is then saved, the days reloaded, the summaries
    ''' redrawn and an On or Off line logged.
    ''' </summary>
    Sub EnableScheduler()
        If FormIsLoading = True Then
            Exit Sub
        End If

        SchedulerEnabled = CheckEdit17.Checked
        If SchedulerEnabledByTimer = False Then IcSelection = 2
        If SchedulerEnabledByTimer = False And SchedulerEnabled = False Then
            NotifyIcon1.Icon = My.Resources.s0
            PictureEdit1.Image = My.Resources.sc0.ToBitmap
        End If

        SaveSetting("Shutdown_Manager", "Options", "SchedulerEnabled", SchedulerEnabled)

        LoadDays()
        DisplayTimeSummary()
        DisplaySummary()
        If SchedulerEnabled = True Then
            SaveLogs("Shutdown scheduler turned On")
        End If
        If SchedulerEnabled = False Then
            SaveLogs("Shutdown scheduler turned Off")
        End If
        LoadLogs()
    End Sub


#End Region     'Enable or Disable shutdown scheduler 

#Region "Variables Declaration"

#End Region

End Class
