' Shows a window of system information: operating system, screen, drives, physical and virtual
' memory, CPU load, this program's own memory use and the keyboard lock keys. Load fills the
' static labels once and calls each display routine. Timer1 then refreshes the memory and CPU
' gauges, Timer2 the lock keys, and Timer3 the process list. ListBoxControl1 holds either the
' drive list or the process list, and the caption of SimpleButton22 records which one is showing.
' Clicking a gauge's label or panel flips that gauge between free and used figures. Dragging the
' header moves the form with edge snapping, and every move is saved as the stored position.
Imports System.Windows.Forms
Imports System.Drawing

Public Class frmSysInfo

#Region "Constant"

#End Region

#Region "Enums"

#End Region

#Region "Declarations"

#End Region

#Region "Events"

    ''' <summary>
    ''' True makes DispRAM show free memory; False makes it show used memory. RAMmod flips it.
    ''' </summary>
    Private DispColorRAMIsFree As Boolean = True
    ''' <summary>
    ''' Same meaning for DispVM; VMmod flips it.
    ''' </summary>
    Private DispColorVMIsFree As Boolean = True
    ''' <summary>
    ''' For DispCPU, False shows CPU usage and True shows the remaining share. The CPU gauge starts
    ''' on usage while the memory gauges start on free.
    ''' </summary>
    Private DispColorCPUIsFree As Boolean = False

    ''' <summary>
    ''' True while the process view is active and no RefPrcs pass is running; Timer3_Tick does
    ''' nothing while it is False.
    ''' </summary>
    Private PrcsInUse As Boolean = False
    ''' <summary>
    ''' Process count from the previous RefPrcs pass. RemovePrc runs only when the new count is
    ''' lower, so it starts at 0 and the first pass never prunes.
    ''' </summary>
    Private TotPrcInUse As Integer = 0
    ''' <summary>
    ''' Names from the latest RefPrcs pass, held from index 1 up; slot 0 is never filled.
    ''' </summary>
    Private PrcName() As String
    ''' <summary>
    ''' Highest PrcName index that RemovePrc scans, set just before it is called.
    ''' </summary>
    Private Temp3 As Integer = 0
    ''' <summary>
    ''' True lists process memory in MB with three decimals; False lists whole kilobytes.
    ''' </summary>
    Private DispInMB As Boolean = False

    ''' <summary>
    ''' Set on closing so the Move events raised while the form goes away do not overwrite the saved
    ''' position.
    ''' </summary>
    Private FormIsClosing As Boolean = False
    ''' <summary>
    ''' Blocks dragging and position saving until Load has placed the form.
    ''' </summary>
    Private FormIsLoading As Boolean = True
#End Region

#Region "Procedures"
    Private Sub frmSysInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Only the flag is set; frmSysInfo_Move reads it.
        FormIsClosing = True
    End Sub
    Private Sub frmSysInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'KeyPreview must be set to True

        'Check for a single key press
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form the same way SimpleButton3 does, after stamping
            ' AuToHideToTrayLastTime as the other user actions here do.
            AuToHideToTrayLastTime = Now
            ' Not disposed here: a dialog that disposes itself inside its own ShowDialog can
            ' leave that loop running, its owner disabled, under Mono.
            Me.Hide()
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub frmSysInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AuToHideToTrayLastTime = Now
        ' The saved position comes back as a string and is converted on assignment. The default
        ' centres the form in the working area: a 1920 wide area and a 400 wide form give "760".
        Me.Left = GetSetting(AppName:="Shutdown_Manager", Section:="Forms_Positions", Key:=Me.Name & "_Left_Pos", Default:=CStr((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2))
        Me.Top = GetSetting(AppName:="Shutdown_Manager", Section:="Forms_Positions", Key:=Me.Name & "_Top_Pos", Default:=CStr((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))

        PanelControl13.Visible = Win_Is_Vista


        Label20.Text = RegistrationCodeName & " - Version " & Application.ProductVersion


        ' The bar maxima are in MB to match the MB positions DispRAM, DispVM and DispAMBCRAM set.
        ' With 8 GiB of RAM the maximum is 8192. Bar 4 shows this program's working set against
        ' all physical memory, so it shares the physical total.
        ProgressBarControl1.Properties.Maximum = CInt(My.Computer.Info.TotalPhysicalMemory / 1024 ^ 2)
        ProgressBarControl3.Properties.Maximum = CInt(My.Computer.Info.TotalVirtualMemory / 1024 ^ 2)
        ProgressBarControl4.Properties.Maximum = CInt(My.Computer.Info.TotalPhysicalMemory / 1024 ^ 2)

        IniInfoDisplay()

        SimpleButton22.Visible = Not Win_Is_Vista

        Me.TopMost = WinOnTop

        ' Cleared last, so the Left and Top assignments above raise Move events that are not saved
        ' back.
        FormIsLoading = False

    End Sub

    ''' <summary>
    ''' Writes the labels that do not change while the form is open, then draws every dynamic
    ''' section once so nothing is blank before the first timer tick.
    ''' </summary>
    Sub IniInfoDisplay()

        Label1.Text = "OS: " & My.Computer.Info.OSFullName
        Label31.Text = "OS: " & GetOSVersion()
        Label2.Text = "OS Version: " & My.Computer.Info.OSVersion
        Label3.Text = "Computer Name: " & My.Computer.Name
        Label4.Text = "Resolution: " & My.Computer.Screen.Bounds.Width & "x" & My.Computer.Screen.Bounds.Height
        Label6.Text = "Color: " & My.Computer.Screen.BitsPerPixel & "bpp"

        AffDrv()
        DispRAM()
        DispVM()
        DispCPU()
        DispKbd()
        DispAMBCRAM()

    End Sub

    ''' <summary>
    ''' Rebuilds the list as one block per drive: the name and volume label, then tab-indented rows
    ''' for readiness, type and format, and total and free space, followed by a blank separator row.
    ''' </summary>
    Sub AffDrv()
        ListBoxControl1.Items.Clear()
        ' Lets the emptied list repaint before the slower per-drive queries start.
        Application.DoEvents()

        ' Unsorted, so each drive's indented rows stay under its name; the process views switch
        ' the list to ascending order.
        ListBoxControl1.SortOrder = Windows.Forms.SortOrder.None
        ListBoxControl1.BeginUpdate()

        Label8.Text = "Drives" & " (" & My.Computer.FileSystem.Drives.Count & ")"

        ' The loop runs 1 to Count, so every lookup uses i - 1 against the zero-based collection.
        For i As Integer = 1 To My.Computer.FileSystem.Drives.Count

            Try

                ' Reading the volume label throws on a drive that is not ready, such as an empty
                ' optical drive; the fallback row then shows only the name.
                ListBoxControl1.Items.Add((My.Computer.FileSystem.Drives(i - 1).Name.ToString) & " (" & (My.Computer.FileSystem.Drives(i - 1).VolumeLabel.ToString) & ")")
            Catch ex As Exception
                ListBoxControl1.Items.Add(My.Computer.FileSystem.Drives(i - 1).Name.ToString)
            End Try

            ListBoxControl1.Items.Add("" & vbTab & "Drive Ready: " & (My.Computer.FileSystem.Drives(i - 1).IsReady))
            ' Each drive matches exactly one of the seven type checks. Each check tries to add the
            ' file system name and, if DriveFormat throws, adds the type alone.
            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.Fixed Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "Fixed HDD - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "Fixed HDD")
                End Try

            End If
            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.Network Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "Network Drive - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "Network Drive")
                End Try

            End If

            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.Removable Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "Removable Drive - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "Removable Drive")
                End Try

            End If
            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.Ram Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "RAM Disk - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "RAM Disk")
                End Try

            End If
            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.Unknown Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "Unknown Drive - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "Unknown Drive")
                End Try

            End If

            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.CDRom Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "Optical Disk - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "Optical Disk")
                End Try

            End If

            If My.Computer.FileSystem.Drives(i - 1).DriveType = IO.DriveType.NoRootDirectory Then
                Try
                    ListBoxControl1.Items.Add("" & vbTab & "NoRootDirectory Drive - " & (My.Computer.FileSystem.Drives(i - 1).DriveFormat))
                Catch ex As Exception
                    ListBoxControl1.Items.Add("" & vbTab & "NoRootDirectory Drive")
                End Try

            End If

            Try
                ' Sizes are bytes divided by 1024^2 and rounded. For example, 500,107,862,016
                ' bytes shows as 476,940MB. If the size cannot be read, no row is added.
                ListBoxControl1.Items.Add("" & vbTab & "Total Space: " & CInt(Math.Round(My.Computer.FileSystem.Drives(i - 1).TotalSize / 1024 ^ 2)) & "MB")
            Catch ex As Exception

            End Try

            Try
                ListBoxControl1.Items.Add("" & vbTab & "Free Space: " & CInt(Math.Round(My.Computer.FileSystem.Drives(i - 1).TotalFreeSpace / 1024 ^ 2)) & "MB")
            Catch ex As Exception

            End Try

            ' Blank row separating this drive's block from the next.
            ListBoxControl1.Items.Add("")
        Next
        ListBoxControl1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Reads available and total physical memory, converts both to MB, and writes either the free
    ''' or the used figures depending on DispColorRAMIsFree. Any exception zeroes the bar and shows
    ''' NA.
    ''' </summary>
    Sub DispRAM()

        Const DispColorIsFree As Boolean = True

        Try
            Dim MemAvail As UInt64 = My.Computer.Info.AvailablePhysicalMemory
            Dim MemTotal As UInt64 = My.Computer.Info.TotalPhysicalMemory

            Dim AvailableMemMB As Integer = Math.Round(MemAvail / 1024 ^ 2)
            Dim TotalMemMB As Integer = Math.Round(MemTotal / 1024 ^ 2)

            ' The UInt64 operands are divided as Double, so this is the free percentage rounded to
            ' Integer. Total 8192 MB with 2048 MB free gives 100 / 4 = 25, and the used branch
            ' shows 75%. With nothing free the ratio is infinite and the result is 0.
            Dim ByMemPercent As Integer = 100 / (MemTotal / MemAvail)

            ' The ElseIf compares with a True constant, so the two branches cover both values of
            ' the flag.
            If DispColorRAMIsFree = False Then

                ProgressBarControl1.Position = TotalMemMB - AvailableMemMB
                Label65.Text = 100 - ByMemPercent & "%"
                Label13.Text = TotalMemMB - AvailableMemMB & " MB used" & " on " & TotalMemMB & " MB"
            ElseIf DispColorRAMIsFree = DispColorIsFree Then
                ProgressBarControl1.Position = AvailableMemMB
                Label65.Text = ByMemPercent & "%"
                Label13.Text = AvailableMemMB & " MB free" & " on " & TotalMemMB & " MB"
            End If
        Catch ex As Exception
            ProgressBarControl1.Position = 0
            Label65.Text = ""
            Label13.Text = "NA"
        End Try
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Same as DispRAM but for virtual memory, driven by DispColorVMIsFree and bar 3, whose maximum
    ''' Load set to the virtual total in MB.
    ''' </summary>
    Sub DispVM()
        Const DispColorIsFree As Boolean = True

        Try
            Dim MemAvail As UInt64 = My.Computer.Info.AvailableVirtualMemory
            Dim MemTotal As UInt64 = My.Computer.Info.TotalVirtualMemory

            Dim AvailableMemMB As Integer = Math.Round(MemAvail / 1024 ^ 2)
            Dim TotalMemMB As Integer = Math.Round(MemTotal / 1024 ^ 2)

            Dim ByMemPercent As Integer = 100 / (MemTotal / MemAvail)

            If DispColorVMIsFree = False Then
                ProgressBarControl3.Position = TotalMemMB - AvailableMemMB
                Label16.Text = 100 - ByMemPercent & "%"
                Label15.Text = TotalMemMB - AvailableMemMB & " MB used" & " on " & TotalMemMB & " MB"
            ElseIf DispColorVMIsFree = DispColorIsFree Then
                ProgressBarControl3.Position = AvailableMemMB
                Label16.Text = ByMemPercent & "%"
                Label15.Text = AvailableMemMB & " MB free" & " on " & TotalMemMB & " MB"

            End If
        Catch ex As Exception
            ProgressBarControl3.Position = 0
            Label16.Text = ""
            Label15.Text = "NA"
        End Try
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Shows this program's own working set in MB and as a share of physical memory. There is no
    ''' free or used toggle for this gauge.
    ''' </summary>
    Sub DispAMBCRAM()
        Try
            Dim MemUsed As UInt64 = My.Application.Info.WorkingSet
            ' Format rounds to two decimals as a string, and assigning it to a Double parses it
            ' back. A 52,428,800 byte working set gives 50.
            Dim MemUsedMB As Double = Format(MemUsed / 1024 ^ 2, "0.00")

            Dim MemTotal As UInt64 = My.Computer.Info.TotalPhysicalMemory

            Dim AvailableMemMB As Integer = Math.Round(MemTotal / 1024 ^ 2)

            ' Share of all physical memory: 50 MB out of 8192 MB is 100 / 163.84, about 0.61,
            ' which rounds to 1%.
            Dim ByMemPercent As Integer = 100 / (MemTotal / MemUsed)

            ProgressBarControl4.Position = CInt(MemUsedMB)
            Label7.Text = ByMemPercent & "%"
            Label22.Text = MemUsedMB & " MB of RAM used"
        Catch ex As Exception
            ProgressBarControl4.Position = 0
            Label7.Text = ""
            Label22.Text = "NA"
        End Try
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Each lock key's label is black while the key is on and gray while it is off. Timer2 polls
    ''' this because the form gets no event when the lock states change.
    ''' </summary>
    Sub DispKbd()
        If My.Computer.Keyboard.CapsLock = True Then
            Label9.ForeColor = Color.Black
        Else
            Label9.ForeColor = Color.Gray
        End If


        If My.Computer.Keyboard.NumLock = True Then
            Label10.ForeColor = Color.Black
        Else
            Label10.ForeColor = Color.Gray
        End If

        If My.Computer.Keyboard.ScrollLock = True Then
            Label19.ForeColor = Color.Black
        Else
            Label19.ForeColor = Color.Gray
        End If
    End Sub

    ''' <summary>
    ''' Reads one sample from PerformanceCounter1 and shows either usage or the remainder, according
    ''' to DispColorCPUIsFree.
    ''' </summary>
    Sub DispCPU()
        Const DispColorIsFree As Boolean = True

        ' The counter read sits before the Try, so the NA fallback below only covers the display
        ' updates.
        Dim CpuPercentage As Object = CInt(PerformanceCounter1.NextValue)

        Try
            If DispColorCPUIsFree = False Then
                ProgressBarControl2.Position = CpuPercentage
                Label64.Text = CpuPercentage & "%"
                Label24.Text = "CPU Usage"

            ElseIf DispColorCPUIsFree = DispColorIsFree Then

                ' Remainder view: a 30% sample shows 70% and places the bar at 70.
                ProgressBarControl2.Position = 100 - CpuPercentage
                Label64.Text = (100 - CpuPercentage) & "%"
                Label24.Text = "CPU available resource"

            End If

        Catch ex As Exception
            ProgressBarControl2.Position = 0
            Label64.Text = ""
            Label24.Text = "NA"
        End Try

        Application.DoEvents()

    End Sub

#End Region

    ''' <summary>
    ''' The four live gauges refresh on the same tick, each using its current free or used mode.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        DispRAM()
        DispVM()
        DispCPU()
        DispAMBCRAM()
    End Sub

    ''' <summary>
    ''' The lock keys refresh on their own timer, apart from the memory and CPU gauges.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        DispKbd()
    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        RAMmod()
    End Sub
    ''' <summary>
    ''' Flips the RAM gauge between free and used. The label and the bar's end colour become
    ''' LightSeaGreen for free and Chocolate for used, and DispRAM redraws at once instead of
    ''' waiting for Timer1.
    ''' </summary>
    Sub RAMmod()
        Const DispColorIsFree As Boolean = True
        AuToHideToTrayLastTime = Now
        If DispColorRAMIsFree = False Then
            DispColorRAMIsFree = True
            Label25.BackColor = Color.LightSeaGreen
            ProgressBarControl1.Properties.EndColor = Color.LightSeaGreen
            DispRAM()
        ElseIf DispColorRAMIsFree = DispColorIsFree Then
            DispColorRAMIsFree = False
            Label25.BackColor = Color.Chocolate
            ProgressBarControl1.Properties.EndColor = Color.Chocolate
            DispRAM()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the panel toggle the gauge just as clicks on its label do.
    ''' </summary>
    Private Sub PanelControl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl9.Click
        RAMmod()
    End Sub


    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        VMmod()
    End Sub

    Private Sub PanelControl10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl10.Click
        VMmod()
    End Sub

    ''' <summary>
    ''' Same toggle for the virtual memory gauge, using Label26 and bar 3.
    ''' </summary>
    Sub VMmod()
        Const DispColorIsFree As Boolean = True
        AuToHideToTrayLastTime = Now
        If DispColorVMIsFree = False Then
            DispColorVMIsFree = True
            Label26.BackColor = Color.LightSeaGreen
            ProgressBarControl3.Properties.EndColor = Color.LightSeaGreen
            DispVM()
        ElseIf DispColorVMIsFree = DispColorIsFree Then
            DispColorVMIsFree = False
            Label26.BackColor = Color.Chocolate
            ProgressBarControl3.Properties.EndColor = Color.Chocolate
            DispVM()
        End If
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        CPUmod()
    End Sub

    Private Sub PanelControl11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl11.Click
        CPUmod()
    End Sub

    ''' <summary>
    ''' Same toggle for the CPU gauge. Because the CPU flag starts False, the first click turns it
    ''' to the remaining share in green.
    ''' </summary>
    Sub CPUmod()
        Const DispColorIsFree As Boolean = True
        AuToHideToTrayLastTime = Now
        If DispColorCPUIsFree = False Then
            DispColorCPUIsFree = True
            Label28.BackColor = Color.LightSeaGreen
            ProgressBarControl2.Properties.EndColor = Color.LightSeaGreen
            DispCPU()
        ElseIf DispColorCPUIsFree = DispColorIsFree Then
            DispColorCPUIsFree = False
            Label28.BackColor = Color.Chocolate
            ProgressBarControl2.Properties.EndColor = Color.Chocolate
            DispCPU()
        End If

    End Sub

    ''' <summary>
    ''' Clears and fully rebuilds the process list in ascending order, one row per process, written
    ''' "name (size)". RefPrcs later updates these rows in place.
    ''' </summary>
    Sub AffPrcs()
        Dim VarPrcNumber As Integer = Process.GetProcesses().Length 'Dans VarPrcNumber, stocke le nombre de processus en exécution

        Label8.Text = "Processes" & " (" & VarPrcNumber & ")"

        ListBoxControl1.SortOrder = Windows.Forms.SortOrder.Ascending

        ListBoxControl1.Items.Clear()
        Application.DoEvents()

        ListBoxControl1.BeginUpdate()

        Dim MyProcess As Process
        For Each MyProcess In System.Diagnostics.Process.GetProcesses

            If DispInMB = True Then
                ' MB view: a 52,428,800 byte working set shows as "50.000MB".
                ListBoxControl1.Items.Add(MyProcess.ProcessName & " (" & Format(MyProcess.WorkingSet64 / 1024 ^ 2, "0.000") & "MB" & ")")

            Else
                ' Kilobyte view: the MB value times 1024, truncated by Int, so the same process
                ' shows as 51200K.
                ListBoxControl1.Items.Add(MyProcess.ProcessName & " (" & Int((MyProcess.WorkingSet64 / 1024 ^ 2) * 1024) & "K" & ")")
            End If

        Next
        ListBoxControl1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Refreshes the process list in place and avoids clearing it, so the list keeps its place
    ''' between ticks. Each running process either updates the row starting with its name or adds a
    ''' new row. When the process count has fallen since the last pass, RemovePrc drops rows whose
    ''' names are no longer running.
    ''' </summary>
    Sub RefPrcs()

        ' Closing the gate and stopping Timer3 keeps a tick that DoEvents dispatches from starting
        ' a second pass over the list that is being edited. Both are restored at the end.
        PrcsInUse = False
        Timer3.Enabled = False

        Dim VarPrcNumber As Integer = Process.GetProcesses().Length 'Dans VarPrcNumber, stocke le nombre de processus en exécution
        Dim TempIndexNb As Integer = -1
        Dim TempIndexNb2 As Integer = 0
        Dim TempIndexNb3 As Integer = 0

        Temp3 = 0


        ' PrcName is cut down to a single slot, then grows by one for each process enumerated
        ' below.
        ReDim PrcName(0) ' Store only Process Name, not the PID and the RAM value. Array methode for faster and better performance. 
        Label8.Text = "Processes" & " (" & VarPrcNumber & ")"

        ListBoxControl1.SortOrder = Windows.Forms.SortOrder.Ascending



        ListBoxControl1.BeginUpdate()

        Dim MyProcess As Process
        For Each MyProcess In System.Diagnostics.Process.GetProcesses  'Dans le dictionnaire liste. Remplit la listbox avec le nom des différents processus

            TempIndexNb2 = TempIndexNb2 + 1
            ' Grown before the Try, so a process that throws still takes an index and its slot
            ' stays empty.
            ReDim Preserve PrcName(TempIndexNb2)


            TempIndexNb = -1
            ' A process that ends during the pass throws on its name, and its row is passed over.
            Try
                PrcName(TempIndexNb2) = MyProcess.ProcessName
                ' Matching on "name (" only, without the size, lets a row be found whatever size
                ' or unit it shows. Processes that share a name therefore share one row, which
                ' ends up showing the last of them enumerated.
                TempIndexNb = ListBoxControl1.FindString(MyProcess.ProcessName & " (")  'If process name already exists in listbox, stores it's index value. If do not exists = -1.


            If DispInMB = True Then

                If TempIndexNb = -1 Then ' If process name do not already exists in listbox, display it 
                    ListBoxControl1.Items.Add(MyProcess.ProcessName & " (" & Format(MyProcess.WorkingSet64 / 1024 ^ 2, "0.000") & "MB" & ")")
                End If

                If TempIndexNb <> -1 Then ' If process name already exists in listbox, change the the displayed RAM value
                    ListBoxControl1.Items(TempIndexNb) = MyProcess.ProcessName & " (" & Format(MyProcess.WorkingSet64 / 1024 ^ 2, "0.000") & "MB" & ")"
                End If
            Else
                If TempIndexNb = -1 Then ' If process name do not already exists in listbox, display it 
                    ListBoxControl1.Items.Add(MyProcess.ProcessName & " (" & Int((MyProcess.WorkingSet64 / 1024 ^ 2) * 1024) & "K" & ")")
                End If

                If TempIndexNb <> -1 Then ' If process name already exists in listbox, change the the displayed RAM value
                    ListBoxControl1.Items(TempIndexNb) = MyProcess.ProcessName & " (" & Int((MyProcess.WorkingSet64 / 1024 ^ 2) * 1024) & "K" & ")"
                End If
            End If
            Catch ex As Exception
                TempIndexNb = -1
            End Try

        Next
        ListBoxControl1.EndUpdate()
        Application.DoEvents()

        ' Pruning runs only on a drop. For example, 120 processes last pass and 118 now gives
        ' Temp3 = 118 and one RemovePrc call.
        If TotPrcInUse > VarPrcNumber Then
            Temp3 = TempIndexNb2
            RemovePrc()
        End If

        ' Remembered for the next pass's comparison.
        TotPrcInUse = VarPrcNumber

        PrcsInUse = True
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes every row whose text does not start with a name in PrcName(1 to Temp3) followed by "
    ''' (".
    ''' </summary>
    Sub RemovePrc()

        Dim tmpi1 As Integer = 0
        Dim tmpi2 As Integer = 0

        ListBoxControl1.BeginUpdate()

CheckItems:
        ' The upper bound is fixed when the loop starts, so after a removal the code jumps back to
        ' CheckItems and rescans from the first row rather than reading shifted or missing
        ' indices.
        For tmpi1 = 0 To (ListBoxControl1.Items.Count - 1)
            tmpi2 = 0
            For tmpi2 = 1 To Temp3
                Try
                    ' Prefix match on the row text up to " (", since rows read "name (size)". A
                    ' match jumps to NextItem and keeps the row.
                    If Mid(CStr(ListBoxControl1.Items(tmpi1)), 1, Len(Me.PrcName(tmpi2)) + 2) = Me.PrcName(tmpi2) & " (" Then GoTo NextItem ' Checks if process name from listbox exists in the array. If so, nothing to do
                Catch ex As Exception
                    ' If the comparison throws, the row is kept.
                    GoTo NextItem
                End Try
            Next tmpi2
            Try
                ListBoxControl1.Items.Remove(ListBoxControl1.Items(tmpi1))  'If not in the array remove it 
            Catch ex As Exception

            End Try
            ' Reached only after a removal; restarts the outer loop from row 0.
            GoTo CheckItems
NextItem:
        Next tmpi1

        ListBoxControl1.EndUpdate()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' In the process view (the button then offers "Display Drives"), a click clears the selection
    ''' and moves focus to TextEdit1, so no process row stays highlighted.
    ''' </summary>
    Private Sub ListBoxControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl1.Click
        On Error Resume Next
        If SimpleButton22.Text <> "Display Drives" Then Exit Sub

        ListBoxControl1.SelectedIndex = -1
        TextEdit1.Focus()
        Application.DoEvents()
    End Sub

    Private Sub ListBoxControl1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl1.GotFocus
        Exit Sub
        On Error Resume Next
        If SimpleButton22.Text <> "Display Drives" Then Exit Sub

        ListBoxControl1.SelectedIndex = -1
        TextEdit1.Focus()
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' The same deselection applied when the selection changes in the process view.
    ''' </summary>
    Private Sub ListBoxControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        On Error Resume Next
        If SimpleButton22.Text <> "Display Drives" Then Exit Sub

        ListBoxControl1.SelectedIndex = -1
        TextEdit1.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Refreshes only when the process view is showing and no other pass is running.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If PrcsInUse = False Then Exit Sub
        If SimpleButton22.Text <> "Display Drives" Then Exit Sub

        RefPrcs()
    End Sub

    ''' <summary>
    ''' Switches process sizes between MB and K and highlights Label29 while MB is on. RefPrcs then
    ''' rewrites every row in the new unit, because its name-only match finds the existing rows.
    ''' </summary>
    Sub MBmod()
        Const DispColorIsFree As Boolean = True
        AuToHideToTrayLastTime = Now
        If DispInMB = False Then
            DispInMB = True
            Label29.BackColor = Color.LightSeaGreen
            RefPrcs()
        ElseIf DispInMB = DispColorIsFree Then
            DispInMB = False
            Label29.BackColor = Color.Transparent
            RefPrcs()
        End If

    End Sub

    Private Sub Label29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label29.Click
        MBmod()
    End Sub

    Private Sub PanelControl12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl12.Click
        MBmod()
    End Sub

    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        MBmod()
    End Sub

    ''' <summary>
    ''' The button's caption holds the mode: it names the view a click switches to, and the Case
    ''' that matches performs that switch.
    ''' </summary>
    Private Sub SimpleButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton22.Click


        Select Case (CStr(SimpleButton22.Text))
            Case "Display Drives"
                ' Moving to drives: process refreshing stops first. Drive refresh (SimpleButton2)
                ' is enabled, and the MB toggle (PanelControl12, Label30) is hidden since it
                ' applies only to processes.
                PrcsInUse = False
                Timer3.Enabled = False
                SimpleButton22.Text = "Display Processes"

                Label8.Text = "Drives"
                SimpleButton2.Enabled = True

                PanelControl12.Visible = False
                Label30.Visible = False

                Application.DoEvents()
                AffDrv()


            ' Moving to processes: the list is rebuilt from scratch before Timer3 is allowed to
            ' start in-place refreshes.
            Case "Display Processes"
                SimpleButton22.Text = "Display Drives"
                Label8.Text = "Processes"
                SimpleButton2.Enabled = False
                PanelControl12.Visible = True
                Label30.Visible = True

                Application.DoEvents()

                AffPrcs()

                PrcsInUse = True
                Timer3.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Close button, handled the same way as Escape.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        AuToHideToTrayLastTime = Now
        Me.Hide()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rereads the drives on demand; this button is enabled only in the drive view.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        AuToHideToTrayLastTime = Now
        AffDrv()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        AuToHideToTrayLastTime = Now
        On Error Resume Next

        ' Opens the help file through the shell's file association, relative to the current
        ' directory. Any error is ignored by On Error Resume Next.
        System.Diagnostics.Process.Start("Help.mht")


    End Sub
#Region "Moving Window code"
    ' Variables used to move the form
    Dim Xs, Ys As Integer
    Dim IsBeingDragged As Boolean

    ''' <summary>
    ''' Stores where the mouse was pressed inside the control being dragged. The control moves with
    ''' the form, so later offsets from this point equal the drag distance.
    ''' </summary>
    Public Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub

        ' compute shift for later use in moving the proc
        ' if mouse is pressed
        IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub

    ''' <summary>
    ''' Moves the form by the mouse's offset from the press point and snaps it to the edges of the
    ''' primary screen's working area.
    ''' </summary>
    Public Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub

        ' Within ClockDockScale of a working area edge, the form snaps to that edge. Each axis is
        ' checked on its own, so a snap on one axis still lets the other follow the mouse.
        If Me.Left + (eX - Xs) < ClockDockScale Then
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > Screen.PrimaryScreen.WorkingArea.Width - ClockDockScale Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left += eX - Xs
        End If
        If Me.Top + (eY - Ys) < ClockDockScale Then
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > Screen.PrimaryScreen.WorkingArea.Height - ClockDockScale Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top += eY - Ys
        End If


    End Sub
    ''' <summary>
    ''' SimpleButton4, PanelControl1 and Label20 all share the same drag state, so a drag can start
    ''' on any of them. Moves count only while the left button is held after a press.
    ''' </summary>
    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub
#End Region

#Region "Moving Window code"

    ''' <summary>
    ''' Dragging the panel moves the form the same way.
    ''' </summary>
    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown

        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub


    ''' <summary>
    ''' Dragging the version label moves the form the same way.
    ''' </summary>
    Private Sub Label20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseDown

        DownWin(e.X, e.Y)
    End Sub
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub Label20_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseUp
        IsBeingDragged = False
    End Sub


#End Region
    ''' <summary>
    ''' Saves the position after each move the user makes. A move while minimized or hidden is
    ''' skipped, as is any move during loading or closing.
    ''' </summary>
    Private Sub frmSysInfo_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Visible = False Then Exit Sub

        If FormIsLoading = False And FormIsClosing = False Then
            SaveFormPosition(Me.Name, Me.Left, Me.Top)
        End If

    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ShowDisplayPropsDialog(DISPLAY_PROPERTIES.DP_Settings)
    End Sub

End Class
