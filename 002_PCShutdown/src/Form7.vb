''' <summary>
''' Shows a countdown before the monitor is turned off. The delay comes from the saved
''' Shutdown_Manager options and defaults to 5, and the form's last saved position is used when the
''' form is set to be visible. Timer1 lowers the count and rewrites the SimpleButton4 text. Timer2
''' cycles eight monitor images and pulls the form to the foreground until the count reaches zero.
''' The form closes only when the count drops below zero or when SimpleButton2 is clicked, since
''' both set AllowedToClose first. Dragging any of four controls moves the form through DownWin and
''' MoveWin, and each move is saved unless the form is loading, closing or set hidden.
''' </summary>
Public Class Form7
    ''' <summary>
    ''' GetSetting returns a string that is converted to Integer here, and the count is read once
    ''' per form instance.
    ''' </summary>
    Private Timing As Integer = GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Duration", 5)
    ''' <summary>
    ''' Gate checked in Form7_FormClosing. Any close request that does not come from the countdown
    ''' or SimpleButton2 is cancelled while this is False.
    ''' </summary>
    Private AllowedToClose As Boolean = False
    Private FormIsClosing As Boolean = False
    ''' <summary>
    ''' Stays True until the end of Load, so the Left and Top assignments made there neither start a
    ''' drag nor get saved by Form7_Move.
    ''' </summary>
    Private FormIsLoading As Boolean = True
    Private Xs As Integer
    Private Ys As Integer
    Private IsBeingDragged As Boolean
    ''' <summary>
    ''' Index of the next blink image, from 0 to 7.
    ''' </summary>
    Private TimerID As Integer = 0
    ''' <summary>
    ''' Re-entry guard for Timer2_Tick, because its Application.DoEvents can dispatch another tick
    ''' before the first one finishes.
    ''' </summary>
    Private ChangingPic As Boolean = False

    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As IntPtr, ByVal lpdwProcessId As IntPtr) As Integer
    Private Declare Function AttachThreadInput Lib "user32" (ByVal idAttach As Integer, ByVal idAttachTo As Integer, ByVal fAttach As Boolean) As Boolean
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Records where the mouse was pressed, relative to the control under it. MoveWin measures
    ''' every later move from this point.
    ''' </summary>
    Public Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading Then Exit Sub
        IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub

    ''' <summary>
    ''' Because the form moves along with the mouse, the cursor stays near (Xs, Ys) inside the
    ''' control, so eX - Xs is the step since the last move. For example, with Left = 100, Xs = 10
    ''' and eX = 25, Left becomes 115. If the new Left would be below ClockDockScale, the form snaps
    ''' flush to the edge instead.
    ''' </summary>
    Public Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        'Movements with positioning to edges of screen
        If FormIsLoading Then Exit Sub
        ' Each axis is checked on its own, so a form snapped to one edge still follows the mouse
        ' along it.
        If Me.Left + (eX - Xs) < ClockDockScale Then
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - ClockDockScale Then
            Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (eX - Xs)
        End If
        If Me.Top + (eY - Ys) < ClockDockScale Then
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - ClockDockScale Then
            Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (eY - Ys)
        End If
    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on every show, so a cancel from an earlier run is not carried over.
        T_Off_Monitor_Allowed_Cancel = False
        'Handle the form position
        If Not CBool(GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Visible", "True")) Then
            'Position the form in a position that is sure to be hidden
            Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + Me.Height + 20
        Else
            If CBool(GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Visible", "True")) Then
                ' Without a saved position the form is centred in the working area. Halving with /
                ' gives a Double, which is converted when it is stored in Left.
                Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", _
                    (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)

                Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", _
                    (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
            End If
        End If

        ' Blanked so that SimpleButton5 shows nothing until Timer2 draws the first frame.
        Me.SimpleButton5.Text = ""
        Me.SimpleButton5.Image = Nothing

        ' These three checks give the plural, singular or final wording. Timer1_Tick uses the same
        ' checks again after each decrement.
        If Timing > 1 Then
            Me.SimpleButton4.Text = "Turn off monitor in " & Timing & " seconds"
        End If

        If Timing = 1 Then
            Me.SimpleButton4.Text = "Turn off monitor in " & Timing & " second"
        End If

        If Timing < 1 Then
            Me.SimpleButton4.Text = "Turning Off Monitor"
        End If

        ' Lets the form paint its first state before either timer starts ticking.
        Application.DoEvents()

        Me.Timer2.Enabled = True
        Me.Timer1.Enabled = True
        FormIsLoading = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'Change pictures for monitor blink
        If ChangingPic Then Exit Sub
        ChangingPic = True
        ' Keeps a stale index inside the 0 to 7 range of the Select Case, so a frame is always
        ' drawn.
        If TimerID > 7 Then TimerID = 0

        Select Case TimerID
            Case 0
                Me.SimpleButton5.Image = My.Resources.m1
            Case 1
                Me.SimpleButton5.Image = My.Resources.m2
            Case 2
                Me.SimpleButton5.Image = My.Resources.m3
            Case 3
                Me.SimpleButton5.Image = My.Resources.m4
            Case 4
                Me.SimpleButton5.Image = My.Resources.m5
            Case 5
                Me.SimpleButton5.Image = My.Resources.m6
            Case 6
                Me.SimpleButton5.Image = My.Resources.m7
            Case 7
                Me.SimpleButton5.Image = My.Resources.m8
        End Select

        Application.DoEvents()

        TimerID += 1

        If TimerID > 7 Then TimerID = 0

        ChangingPic = False

        ' Joins the input queue of the thread that owns the foreground window to this form's
        ' thread, so that SetForegroundWindow is allowed to bring the form forward on every tick.
        ' Errors are swallowed so the animation keeps running.
        Try
            Dim TargetHandle As IntPtr = GetForegroundWindow()
            Dim Handle As IntPtr = Me.Handle

            If Not (Handle.Equals(IntPtr.Zero) OrElse Handle.Equals(GetForegroundWindow)) Then
                Dim tAttach As Integer = GetWindowThreadProcessId(TargetHandle, IntPtr.Zero)
                Dim tSelf As Integer = GetWindowThreadProcessId(Handle, IntPtr.Zero)

                ' Attach.
                AttachThreadInput(tAttach, tSelf, True)

                ' SetForegroundWindow
                SetForegroundWindow(Handle)

                ' Detach.
                AttachThreadInput(tAttach, tSelf, False)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Errors in this handler are skipped, so a failed image or text update does not stop the
        ' countdown.
        On Error Resume Next
        'Lower countdown
        Timing = Timing - 1

        ' At zero the blink stops, and SimpleButton1 and SimpleButton5 switch to the sleep images.
        If Timing <= 0 Then
            Me.SimpleButton5.Text = ""
            Me.Timer2.Enabled = False
            Me.SimpleButton5.Image = Nothing
            Application.DoEvents()
        End If

        If Timing <= 0 Then Me.SimpleButton1.Image = My.Resources.sleep
        If Timing <= 0 Then Me.SimpleButton5.Image = My.Resources.sleep_ex

        'Ensure timing countdown is correctly showing
        If Timing > 1 Then
            Me.SimpleButton4.Text = "Turn off monitor in " & Timing & " seconds"
        End If

        If Timing = 1 Then
            Me.SimpleButton4.Text = "Turn off monitor in " & Timing & " second"
        End If

        If Timing < 1 Then
            Me.SimpleButton4.Text = "Turning Off Monitor"
        End If

        ' The form closes one tick after "Turning Off Monitor" first appears. With a delay of 5,
        ' ticks 1 to 4 show 4 to 1 seconds, tick 5 shows the final text, and tick 6 closes the
        ' form. With a delay of 0, the first tick closes it at once.
        If Timing < 0 Then
            Me.Timer1.Enabled = False
            Me.AllowedToClose = True
            Me.Close()
            ' Pumping messages after Close can keep ShowDialog from returning under Mono, and
            ' TurnOff would never enable the tray menus again.
            Exit Sub
        End If

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' SimpleButton4, SimpleButton5, PanelControl1 and SimpleButton1 all share one drag state. A
    ''' press on any of them starts the drag, and a release on any of them ends it.
    ''' </summary>
    Private Sub SimpleButton4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        ' The form moves only while the left button is held after a press recorded by DownWin.
        If IsBeingDragged And (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
            Application.DoEvents()
        End If
    End Sub

    Private Sub SimpleButton4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Every move is saved, whether it comes from a drag or from a snap to an edge. Nothing is
    ''' saved while the form is set hidden, because it then sits off-screen.
    ''' </summary>
    Private Sub Form7_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Application.DoEvents()
        If Not CBool(GetSetting("Shutdown_Manager", "Options", "Delay_Turnoff_Monitor_Visible", "True")) Then Exit Sub
        If Not FormIsLoading And Not FormIsClosing Then
            'Save last position, whether moved by hand or arrows.
            modMain.SaveFormPosition(Me.Name, Me.Left, Me.Top)
        End If
    End Sub

    ''' <summary>
    ''' Same drag wiring as SimpleButton4.
    ''' </summary>
    Private Sub SimpleButton5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton5_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseMove
        If IsBeingDragged And (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
            Application.DoEvents()
        End If
    End Sub

    Private Sub SimpleButton5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Lets the panel background act as a drag handle too.
    ''' </summary>
    Private Sub PanelControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        If IsBeingDragged And (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
            Application.DoEvents()
        End If
    End Sub

    Private Sub PanelControl1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Same drag wiring as the other handles.
    ''' </summary>
    Private Sub SimpleButton1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseMove
        If IsBeingDragged And (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            MoveWin(e.X, e.Y)
            Application.DoEvents()
        End If
    End Sub

    Private Sub SimpleButton1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton1.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Cancel path. Timer1 is stopped first so the countdown cannot also reach its own close, and
    ''' T_Off_Monitor_Allowed_Cancel is set before closing.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Timer1.Enabled = False
        T_Off_Monitor_Allowed_Cancel = True
        AllowedToClose = True
        Me.Close()
        FlushMemory()
    End Sub

    Private Sub Form7_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Blocks closes that come from anywhere other than the two paths that set AllowedToClose.
        If Not AllowedToClose Then
            e.Cancel = True
            Exit Sub
        End If

        On Error Resume Next
        ' Set before anything else so that moves caused by closing are not saved as the form's
        ' position.
        FormIsClosing = True
        Me.Timer1.Enabled = False
        Timer2.Enabled = False
        Me.WindowState = FormWindowState.Minimized
        ' Set on both closing paths, including a cancel, so the cancel flag is what tells the two
        ' apart.
        T_Off_Monitor_Allowed = True
        ' The caller disposes it once ShowDialog has returned: under Mono a dialog that disposes
        ' itself while closing can keep ShowDialog from returning.
        FlushMemory()
    End Sub

    Private Sub SimpleButton2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Resize
        If Me.WindowState = FormWindowState.Minimized Then FlushMemory()
    End Sub

    Private Sub PanelControl1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelControl1.Paint

    End Sub
End Class
