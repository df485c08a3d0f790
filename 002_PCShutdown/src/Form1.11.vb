' Drives the main form's live system monitor, its automatic clock synchronization, custom window
' dragging and the tray-icon entry points. SysUsageDisplay reads CPU, physical memory and this
' process's working set, feeds each working-set sample to CalcAverageNow for a sliding average,
' and then polls the WMI thermal zones through CheckCPU_Temp, drawing bars and labels only while a
' system-usage panel and the form are visible. Timer4 fires SyncNow once, which sets the Windows
' clock and logs and persists the outcome. Mouse handlers on several controls share DownWin and
' MoveWin through the IsBeingDragged, Xs and Ys fields, while DownWin, MoveWin, the move, button
' and tray handlers stamp AuToHideToTrayLastTime.
Imports System.Management
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.Security.Principal
Imports System.Math
Imports DevExpress.LookAndFeel
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps a sliding window of recent samples in TempAverage, newest at index 1, and sets
    ''' RamAverage to the mean of the newest min(RAMAverageToLog, TempVal) of them. TempVal counts
    ''' stored samples and stops at TotalToCount, so TempAverage needs indexes 1 through
    ''' TotalToCount. Example: TempVal 6 and RAMAverageToLog 4 give the mean of indexes 1 to 4 and
    ''' the caption "Last 2 seconds"; RAMAverageToLog 10 with TempVal 3 gives the mean of three and
    ''' "Last 1 seconds".
    ''' </summary>
    Public Sub CalcAverageNow(ByVal Valeur As Double)
        If TempVal < TotalToCount Then
            TempVal += 1
        End If
        Dim Count1 As Integer = 0
        Dim Total As Double
        ' The first sample is the whole average, so nothing needs shifting or summing; this also
        ' covers a TotalToCount of zero or less, where TempVal never grows and each call just
        ' replaces index 1.
        If TempVal <= 1 Then
            TempAverage(1) = Valeur
            RamAverage = Valeur
            Exit Sub
        Else
            ' Shifting from the top down copies each value before it is overwritten; the value
            ' previously at index TempVal is lost, which is how the window drops its oldest sample
            ' once TempVal has stopped at TotalToCount.
            For Count1 = TempVal To 2 Step -1
                TempAverage(Count1) = TempAverage(Count1 - 1)
            Next
        End If
        TempAverage(1) = Valeur
        Total = 0
        ' Averages over the stored count until at least RAMAverageToLog samples exist, then over
        ' exactly RAMAverageToLog; a RAMAverageToLog above TotalToCount keeps this first branch on
        ' every call.
        If RAMAverageToLog > TempVal Then
            For Count1 = 1 To TempVal
                Total = Total + TempAverage(Count1)
            Next
        ElseIf RAMAverageToLog <= TempVal Then
            For Count1 = 1 To RAMAverageToLog
                Total = Total + TempAverage(Count1)
            Next
        End If
        If RAMAverageToLog > TempVal Then
            RamAverage = Total / TempVal
            ' DecreaseRAM_smart defaults to True when absent, which gives the generic caption;
            ' otherwise the caption shows the sample count halved. TempVal \ 2 here is integer
            ' division, while RAMAverageToLog / 2 below is floating, so an odd count there prints
            ' a fraction such as 3.5.
            If Not CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", CStr(True))) Then
                Label80.Text = "Last " & CStr(TempVal \ 2) & " seconds Average RAM Usage"
                Label138.Text = "Average last " & CStr(TempVal \ 2) & " seconds"
            Else
                Label80.Text = "Average RAM Usage"
                Label138.Text = "Average RAM Usage"
            End If
        ElseIf RAMAverageToLog <= TempVal Then
            ' A RAMAverageToLog of zero sums nothing and yields 0 / 0, which is NaN for Double.
            RamAverage = Total / RAMAverageToLog
            If Not CBool(GetSetting("Shutdown_Manager", "Options", "DecreaseRAM_smart", CStr(True))) Then
                Label80.Text = "Last " & CStr(RAMAverageToLog / 2) & " seconds Average RAM Usage"
                Label138.Text = "Average last " & CStr(RAMAverageToLog / 2) & " seconds"
            Else
                Label80.Text = "Average RAM Usage"
                Label138.Text = "Average RAM Usage"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the usage bars and labels from live readings, but samples the working set into the
    ''' average on every call, even while the panels are hidden, so the average stays current when
    ''' they reappear. SMemory is this process's working set in bytes.
    ''' </summary>
    Public Sub SysUsageDisplay()
        Dim Process As Process = Process.GetCurrentProcess()
        Dim SMemory As ULong = CULng(Process.WorkingSet64)

        'Display system statistic ONLY if the system usage tab is visible 
        If (PanelControl25.Visible Or PanelControl44.Visible) And Me.Visible = True Then

            ' NextValue returns a Single percentage; it is rounded to Integer and boxed in an
            ' Object, so 100 - Count1 below is late-bound arithmetic.
            Dim Count1 As Object = CInt(PerformanceCounter1.NextValue())

            Try
                ' Local_CPU_Settings_Free switches the bar from busy to idle percentage: a reading
                ' of 30 shows 30, or 70 when the flag is set.
                If Not Local_CPU_Settings_Free Then
                    ProgressBarControl3.Position = CInt(Count1)
                End If
                If Local_CPU_Settings_Free Then
                    ProgressBarControl3.Position = CInt(100 - Count1)
                End If
            Catch ex As Exception
                ' Any exception while reading or assigning empties the bar instead of stopping the
                ' rest of the refresh.
                ProgressBarControl3.Position = 0
            End Try

            Try
                Dim Memoire_Libre As ULong = My.Computer.Info.AvailablePhysicalMemory
                Dim TotalMemoire As ULong = My.Computer.Info.TotalPhysicalMemory
                ' Memoire_Utilise_MB holds available memory in MB, so memory in use is
                ' TotalMemoire_MB minus it. Example: 8192 MB total and 3072 MB available show 5120
                ' MB used, or 3072 MB available when Local_RAM_Settings_Free is set.
                Dim Memoire_Utilise_MB As Integer = CInt(Memoire_Libre / 1024 ^ 2)
                Dim TotalMemoire_MB As Integer = CInt(TotalMemoire / 1024 ^ 2)
                Dim Memoire_Libre_pourcent As Integer = CInt(100 / (TotalMemoire / Memoire_Libre))
                ' Maximum and Position are Integer, so the bars count in MB: a byte count above
                ' Integer.MaxValue (about 2 GB) would not fit.
                ProgressBarControl4.Properties.Maximum = TotalMemoire_MB
                If Not (Local_RAM_Settings_Free) Then
                    ProgressBarControl4.Position = TotalMemoire_MB - Memoire_Utilise_MB
                    Label75.Text = CStr(TotalMemoire_MB - Memoire_Utilise_MB) & " MB used on " & CStr(TotalMemoire_MB) & " MB"
                ElseIf Local_RAM_Settings_Free Then
                    ProgressBarControl4.Position = Memoire_Utilise_MB
                    Label75.Text = CStr(Memoire_Utilise_MB) & " MB available on " & CStr(TotalMemoire_MB) & " MB"
                End If
            Catch ex As Exception
                ProgressBarControl4.Position = 0
                Label75.Text = "NA"
            End Try

            Try
                ' Re-reads total and available memory for the process bars: ProgressBarControl5
                ' and ProgressBarControl12 scale the working set against total memory,
                ' ProgressBarControl7 against memory currently in use.
                Dim Memoire_Libre As ULong = My.Computer.Info.AvailablePhysicalMemory
                Dim TotalMemoire As ULong = My.Computer.Info.TotalPhysicalMemory
                Dim Memoire_Utilise_MB As Integer = CInt(Memoire_Libre / 1024 ^ 2)
                Dim TotalMemoire_MB As Integer = CInt(TotalMemoire / 1024 ^ 2)
                ProgressBarControl5.Properties.Maximum = TotalMemoire_MB
                ProgressBarControl5.Position = CInt(SMemory / 1024 ^ 2)
                ProgressBarControl12.Properties.Maximum = TotalMemoire_MB
                ProgressBarControl12.Position = CInt(SMemory / 1024 ^ 2)
                Label78.Text = CStr(CInt(SMemory / 1024 ^ 2)) & " MB on " & CStr(TotalMemoire_MB) & " MB"
                Label139.Text = CStr(CInt(SMemory / 1024 ^ 2)) & " MB"
                ProgressBarControl7.Properties.Maximum = TotalMemoire_MB - Memoire_Utilise_MB
                ProgressBarControl7.Position = CInt(SMemory / 1024 ^ 2)
                Label72.Text = CStr(CInt(SMemory / 1024 ^ 2)) & " MB on " & CStr(TotalMemoire_MB - Memoire_Utilise_MB) & " MB"
                ' The K figure is the working set in whole kilobytes: 52,428,800 bytes shows as
                ' 50.000 MB (51200K).
                Label82.Text = "Exact Shutdown Scheduler RAM Usage " & vbNewLine & Format(SMemory / 1024 ^ 2, "0.000") & " MB (" & CStr(Int(SMemory / 1024 ^ 2 * 1024)) & "K)"
                Label135.Text = "Exact Shutdown Scheduler RAM Usage " & vbNewLine & Format(SMemory / 1024 ^ 2, "0.000") & " MB (" & CStr(Int(SMemory / 1024 ^ 2 * 1024)) & "K)"
            Catch
                ' A failure part-way keeps nothing from this block: every bar here is emptied and
                ' every label set to NA, even those already assigned.
                ProgressBarControl5.Position = 0
                ProgressBarControl7.Position = 0
                ProgressBarControl12.Position = 0
                Label78.Text = "NA"
                Label72.Text = "NA"
                Label82.Text = "NA"
                Label139.Text = "NA"
                Label135.Text = "NA"
            End Try
        End If

        Try
            ' Runs outside the visibility check so the window keeps filling while hidden; the
            ' ULong widens to Double. Exceptions, such as an index past TempAverage's bounds, are
            ' swallowed and leave RamAverage at its previous value.
            CalcAverageNow(SMemory)
        Catch ex As Exception
        End Try
        If (PanelControl25.Visible Or PanelControl44.Visible) And Me.Visible = True Then
            Try
                Dim TotalMemoire As ULong = My.Computer.Info.TotalPhysicalMemory
                ' RamAverage is in bytes because the samples are working-set byte counts, so it is
                ' scaled to MB like the live readings.
                Dim MemWorkSet As Double = RamAverage
                Dim TotalMemoire_MB As Integer = CInt(TotalMemoire / 1024 ^ 2)
                ProgressBarControl6.Properties.Maximum = TotalMemoire_MB
                ProgressBarControl6.Position = CInt(MemWorkSet / 1024 ^ 2)
                ProgressBarControl10.Properties.Maximum = TotalMemoire_MB
                ProgressBarControl10.Position = CInt(MemWorkSet / 1024 ^ 2)
                ' RAMAverageAsInteger chooses between whole MB and three decimals for both average
                ' labels.
                If RAMAverageAsInteger Then
                    Label76.Text = CStr(CInt(MemWorkSet / 1024 ^ 2)) & " MB"
                End If
                If Not RAMAverageAsInteger Then
                    Label76.Text = Format(MemWorkSet / 1024 ^ 2, "0.000") & " MB"
                End If
                If RAMAverageAsInteger = True Then
                    Label136.Text = CStr(CInt(MemWorkSet / 1024 ^ 2)) & " MB"
                End If
                If Not RAMAverageAsInteger Then
                    Label136.Text = Format(MemWorkSet / 1024 ^ 2, "0.000") & " MB"
                End If
            Catch
                ProgressBarControl6.Position = 0
                Label76.Text = "NA"
                ProgressBarControl10.Position = 0
                Label136.Text = "NA"
            End Try
        Else
            ' Hiding the panels or the form empties the bars and clears these labels on each call.
            ProgressBarControl3.Position = 0 'CPU
            ProgressBarControl4.Position = 0 'RAM
            ProgressBarControl5.Position = 0 'Ram Exact
            ProgressBarControl7.Position = 0 'Exact SMU
            ProgressBarControl6.Position = 0 'Ram Average
            ProgressBarControl10.Position = 0 'Ram Average Exact
            ProgressBarControl12.Position = 0 'Exact SMU
            Label75.Text = ""
            Label78.Text = ""
            Label72.Text = ""
            Label82.Text = ""
            Label76.Text = ""
            Label135.Text = ""
            Label136.Text = ""
        End If

        ' The temperature is read only for PanelControl25, not PanelControl44. Checking_CPU_Temp
        ' blocks re-entry: CheckCPU_Temp calls Application.DoEvents, which can dispatch another
        ' event that calls this method while the WMI query is still running.
        If PanelControl25.Visible And Me.Visible Then
            If Checking_CPU_Temp Then
                Exit Sub
            Else
                Checking_CPU_Temp = True
                CheckCPU_Temp()
                Checking_CPU_Temp = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads each ACPI thermal zone through WMI and shows the last zone's value on
    ''' ProgressBarControl9 in the unit chosen by CPU_Temperature_IsCelsius. CurrentTemperature is
    ''' in tenths of a kelvin, so (value - 2732) / 10 is Celsius: 3132 gives 40 C and 104 F, and the
    ''' Celsius value is then recovered from the Fahrenheit one.
    ''' </summary>
    Public Sub CheckCPU_Temp()
        Dim CelsiusValue As Double = 0
        Dim FahrenheitValue As Double = 0

        Try
            Dim searcher As New ManagementObjectSearcher("root\WMI", "SELECT * FROM MSAcpi_ThermalZoneTemperature")
            ' With no thermal zones the loop does nothing, the error flag is still cleared and the
            ' bar keeps its previous state.
            For Each Obj As ManagementObject In searcher.Get()
                ' Obj returns an Object, so this subtraction and the arithmetic around it rely on
                ' late binding.
                FahrenheitValue = 1.8 * ((Obj("CurrentTemperature") - 2732) / 10) + 32
                CelsiusValue = (5 / 9) * (FahrenheitValue - 32)
                ' After a failed read the bar had its formats cleared and its title hidden, so
                ' IniCPUTemp_Unit and ShowTitle restore them on the next successful reading.
                If Checking_CPU_Temp_InError Then
                    IniCPUTemp_Unit()
                    ProgressBarControl9.Properties.ShowTitle = True
                End If
                ' The stored setting is compared with the strings from CStr(True) and CStr(False);
                ' any other stored text leaves the bar position unchanged.
                Select Case GetSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
                    Case CStr(True)
                        ProgressBarControl9.Position = CInt(CelsiusValue)
                    Case CStr(False)
                        ProgressBarControl9.Position = CInt(FahrenheitValue)
                End Select
                ' DoEvents keeps the form responsive between zones, which is why SysUsageDisplay
                ' guards its call with Checking_CPU_Temp.
                Application.DoEvents()
            Next Obj
            ' The error flag is cleared only after the whole enumeration completes. Any failure
            ' of the query (a ManagementException, or NotImplementedException where WMI is
            ' missing) leaves the bar empty without a title.
            Checking_CPU_Temp_InError = False
        Catch ex As Exception
            ' Clearing both format strings and hiding the title leaves no unit text on the empty
            ' bar; the flag makes the next success restore them.
            Checking_CPU_Temp_InError = True
            ProgressBarControl9.Position = 0
            ProgressBarControl9.Properties.EditFormat.FormatString = ""
            ProgressBarControl9.Properties.DisplayFormat.FormatString = ""
            ProgressBarControl9.Properties.ShowTitle = False
            Application.DoEvents()
        End Try
    End Sub
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Disabling the timer first makes each Tick run a single sync; DoEvents lets the cleared
        ' Label53 repaint before the synchronous work in SyncNow.
        Timer4.Enabled = False
        Label53.Text = ""
        Application.DoEvents()
        SyncNow()
    End Sub
    ''' <summary>
    ''' Sets the Windows clock from Daytime.GetTime when auto sync is on and loading has finished,
    ''' logging start and outcome through SaveLogs and LoadLogs. The option controls are disabled
    ''' for the attempt; re-enabling them, clearing NTPSyncBusy and calling AffLastSyncStat happen
    ''' on every path, including when no sync runs.
    ''' </summary>
    Sub SyncNow()
        Label53.Text = ""

        'check that the auto sync option is turn on and that the form is done loading
        If NTPAutoSync And (Not FormIsLoading) Then
            Label51.ForeColor = Color.Black
            Label51.Text = "Synchronizing" & vbNewLine & "Please wait..."
            CheckEdit23.Enabled = False
            TextEdit4.Enabled = False
            SimpleButton25.Enabled = False
            SimpleButton26.Enabled = False
            SaveLogs("Auto Synchronization started (" & ServerAddress & ")")
            LoadLogs()
            ' DoEvents paints the "Synchronizing" text and the disabled controls before the
            ' synchronous calls below.
            Application.DoEvents()
            Try

                'check that you are connected to internet
                If CheckConn.IsConnected() Then
                    ' The time from Daytime.GetTime goes straight to Daytime.SetWindowsClock; if
                    ' either throws, the Catch logs using the NTPLastSyncStatus value left from
                    ' earlier and NTPSyncDone is left unchanged.
                    Daytime.SetWindowsClock(Daytime.GetTime())
                    NTPSyncDone = True
                    ' The timestamp pattern gives abbreviated weekday, two-digit day, abbreviated
                    ' month, four-digit year and 24-hour time; the same pattern is recorded on
                    ' every outcome, success or not.
                    NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
                    ' This branch never sets NTPLastSyncStatus. The log reports whatever value it
                    ' holds after the attempt.
                    If Not NTPLastSyncStatus Then
                        SaveLogs("Auto Synchronization Failed")
                    End If
                    If NTPLastSyncStatus Then
                        SaveLogs("Auto Synchronization Successful")
                    End If
                    LoadLogs()
                Else
                    ' A missing connection records failure explicitly before logging.
                    NTPLastSyncStatus = False
                    NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
                    If Not NTPLastSyncStatus Then
                        SaveLogs("Auto Synchronization Failed (No Internet Connection)")
                    End If
                    If NTPLastSyncStatus Then
                        SaveLogs("Auto Synchronization Successful")
                    End If
                    LoadLogs()
                End If
            Catch ex As Exception
                NTPLastSync = Format(Now(), "ddd dd MMM yyyy - HH:mm:ss")
                If Not NTPLastSyncStatus Then
                    SaveLogs("Auto Synchronization Failed")
                End If
                If NTPLastSyncStatus Then
                    SaveLogs("Auto Synchronization Successful")
                End If
                LoadLogs()
            End Try
            ' Status and time are persisted after every attempt, including failed ones, so the
            ' stored time marks the last attempt rather than the last success.
            SaveSetting("Shutdown_Manager", "Options", "NTPLastSyncStatus", CStr(NTPLastSyncStatus))
            SaveSetting("Shutdown_Manager", "Options", "NTPLastSync", NTPLastSync)
        End If
        ' These run even when auto sync is off or the form is still loading, so the controls end
        ' enabled and NTPSyncBusy false whatever the caller had set.
        NTPSyncBusy = False
        CheckEdit23.Enabled = True
        TextEdit4.Enabled = True
        SimpleButton25.Enabled = True
        SimpleButton26.Enabled = True
        AffLastSyncStat()
    End Sub
    ''' <summary>
    ''' Hides the form to the tray. AllowMovesSavings is cleared before minimizing so the Move
    ''' events raised by minimizing don't save a position through Form1_Move; the About check
    ''' returns before anything changes, and the first tab is selected before Protection runs.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        AuToHideToTrayLastTime = Now()
        If AboutIsVisible Then
            Exit Sub
        End If
        AllowMovesSavings = False
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        Me.XtraTabControl1.SelectedTabPage = XtraTabPage1
        Protection()

    End Sub
    ''' <summary>
    ''' Sets ClosedByButtons before Close so the flag is already set when the form's closing events
    ''' run; AllowMovesSavings is cleared first, as in the hide button.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        AuToHideToTrayLastTime = Now()
        If AboutIsVisible Then
            Exit Sub
        End If
        AllowMovesSavings = False
        ClosedByButtons = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Starts a drag: Xs and Ys keep the grab point in the pressed control's client coordinates.
    ''' Presses are ignored while the form is loading.
    ''' </summary>
    Public Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        AuToHideToTrayLastTime = Now()
        If FormIsLoading Then Exit Sub
        IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub
    ''' <summary>
    ''' Moves the form by the cursor's offset from the grab point; because the grabbed control moves
    ''' with the form, eX - Xs is the movement since the last event. Within DockScale pixels of an
    ''' edge of the primary screen's working area the form snaps flush: with width 1920, DockScale
    ''' 10 and a 400-pixel form, a target Left of 1515 ends at 1520 and a target of 7 ends at 0.
    ''' </summary>
    Public Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        AuToHideToTrayLastTime = Now()
        If FormIsLoading Then Exit Sub
        ' Any target below DockScale, negative ones included, snaps to 0, so the form cannot be
        ' dragged past the left or top edge.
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
    ''' Every draggable surface forwards its mouse events the same way. WinForms captures the mouse
    ''' for the control that received MouseDown, so the Move and Up events come from that same
    ''' control and their coordinates match Xs and Ys.
    ''' </summary>
    Private Sub SimpleButton40_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton40.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton40.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton40_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton40.MouseUp
        ' Releasing any button ends the drag.
        IsBeingDragged = False
    End Sub
    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        'call the Sub DownWin
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        'if you are holding down the left mouse button Then
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            'call the Sub MoveWin
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        'And if you are not holding down the left mouse button
        'set IsBeingDragged to False
        IsBeingDragged = False
    End Sub
    ''' <summary>
    ''' With BETA_VERSION_Debug on, a message box appears on every move event, including each one
    ''' raised while dragging.
    ''' </summary>
    Private Sub Form1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If BETA_VERSION_Debug Then
            MessageBox.Show("Debug #C1", "Debug Mode", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Position is saved only after loading and while AllowMovesSavings is set, which the hide
        ' and close buttons clear and the tray and menu paths set again.
        If (Not FormIsLoading) And AllowMovesSavings Then
            SaveFormPosition(Me.Name, Me.Left, Me.Top)
        End If
        AuToHideToTrayLastTime = Now()
    End Sub
    Private Sub XtraTabControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabControl1.MouseDown
        'call the Sub DownWin
        DownWin(e.X, e.Y)
    End Sub
    Private Sub XtraTabControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabControl1.MouseMove
        'if you are holding down the left mouse button Then
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            'call the Sub MoveWin
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub XtraTabControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XtraTabControl1.MouseUp
        'And if you are not holding down the left mouse button
        'set IsBeingDragged to False
        IsBeingDragged = False
    End Sub
    Private Sub SimpleButton3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseDown
        'call the Sub DownWin
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseMove
        'if you are holding down the left mouse button Then
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            'call the Sub MoveWin
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseUp
        'And if you are not holding down the left mouse button
        'set IsBeingDragged to False
        IsBeingDragged = False
    End Sub
    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        'call the Sub DownWin
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        'if you are holding down the left mouse button Then
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            'call the Sub MoveWin
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        'And if you are not holding down the left mouse button
        'set IsBeingDragged to False
        IsBeingDragged = False
    End Sub
    Private Sub PanelControl24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl24.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl24.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub PanelControl24_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl24.MouseUp
        'And if you are not holding down the left mouse button
        'set IsBeingDragged to False
        IsBeingDragged = False
    End Sub
    Private Sub PictureEdit8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit8.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PictureEdit8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit8.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub PictureEdit8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureEdit8.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub Label71_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label71.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub Label71_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label71.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub Label71_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label71.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub SimpleButton39_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton39.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton39.MouseMove
        If (IsBeingDragged = True) And (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton39_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton39.MouseUp
        IsBeingDragged = False
    End Sub
    ''' <summary>
    ''' Restores the form on the first tab from the tray menu unless a shutdown has started. Because
    ''' Me.Visible is set to True just above, Form3 opens modally only when PanelControl24 is
    ''' visible and Admin_Protection_Exists, with Admin_Protection_Selection set to 0 first.
    ''' </summary>
    Private Sub ShutdownSchedulerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now()
        If ShutdownStarted Then
            Exit Sub
        End If
        Me.XtraTabControl1.SelectedTabPage = XtraTabPage1
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True
        If (Not Me.Visible) And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible And PanelControl24.Visible And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the scheduler menu item, opening on XtraTabPage2.
    ''' </summary>
    Private Sub ShutdownSchedulerSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownSchedulerSettingsToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now()
        If ShutdownStarted Then
            Exit Sub
        End If
        Me.XtraTabControl1.SelectedTabPage = XtraTabPage2
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True
        If (Not Me.Visible) And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible And PanelControl24.Visible And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the scheduler menu item, opening on XtraTabPage3.
    ''' </summary>
    Private Sub ShutdownSchedulerOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownSchedulerOptionsToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now()
        If ShutdownStarted Then Exit Sub
        Me.XtraTabControl1.SelectedTabPage = XtraTabPage3
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        AllowMovesSavings = True
        If (Not Me.Visible) And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        ElseIf Me.Visible And PanelControl24.Visible And Admin_Protection_Exists Then
            Admin_Protection_Selection = 0
            Form3.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Opens XtraTabPage4 in the main form with the same restore and admin check as the other menu
    ''' items.
    ''' </summary>
    Private Sub AboutShutdownSchedulerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutShutdownSchedulerToolStripMenuItem.Click
        AuToHideToTrayLastTime = Now()
        If ShutdownStarted Then
            Exit Sub
        End If
        Dim NewWindow2 As Boolean = False
        Select Case NewWindow2
            Case False
                Me.XtraTabControl1.SelectedTabPage = XtraTabPage4
                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                AllowMovesSavings = True
                If (Not Me.Visible) And Admin_Protection_Exists Then
                    Admin_Protection_Selection = 0
                    Form3.ShowDialog()
                ElseIf Me.Visible And PanelControl24.Visible And Admin_Protection_Exists Then
                    Admin_Protection_Selection = 0
                    Form3.ShowDialog()
                End If
            Case True
                Me.ContextMenuStrip1.Enabled = False
                Dim NewWin As New Form8
                NewWin.ShowDialog()
                Me.ContextMenuStrip1.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' A left press on the tray icon restores the form on the first tab; it is ignored while the
    ''' app is loading, About is showing, a shutdown has started or TMonVisible is set, and this
    ''' path does not open Form3.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        AuToHideToTrayLastTime = Now()
        If AppIsLoading_for_mem Then Exit Sub
        If AboutIsVisible Then Exit Sub
        If ShutdownStarted Then Exit Sub
        If TMonVisible Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.XtraTabControl1.SelectedTabPage = XtraTabPage1
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            AllowMovesSavings = True
        End If
    End Sub
End Class
