''' <summary>
''' A password prompt that checks the typed password with VerifyPassword and reports the outcome
''' through shared flags and log entries. Holding the left button on the button, panel or label
''' drags the form through DownWin and MoveWin, which snap it to the primary working area's edges
''' within DockScale. FormIsLoading blocks dragging and position saving until Load has placed the
''' form. FormIsClosing is set before each Close, so the Validated handler does not submit again and
''' Move does not save the position while the form closes.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Starts True so that the Move events raised while Load sets Left and Top do not save a
    ''' position, and so that drag input is ignored until Load ends.
    ''' </summary>
    Dim FormIsLoading As Boolean = True
    Dim FormIsClosing As Boolean = False

    ''' <summary>
    ''' Pointer position inside the pressed control, in that control's coordinates; MoveWin moves
    ''' the form by how far the pointer has moved from it.
    ''' </summary>
    Dim Xs, Ys As Integer
    Dim IsBeingDragged As Boolean

    'ALLOW DRAGABLE FORM
    Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then
            Exit Sub
        End If
        IsBeingDragged = True
        ' Because the control travels with the form, the pointer returns to this offset after each
        ' move, so eX - Xs is always the travel since the last move: a press at x=10 and a move
        ' event at x=15 shift the form 5 pixels right.
        Xs = eX
        Ys = eY
    End Sub
    Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then
            Exit Sub
        End If
        ' Near an edge that edge's coordinate is set, and each axis is checked on its own. For
        ' example, with a 1920-wide working area and the 292-wide form, the right edge snaps Left
        ' to 1920 - 292 = 1628.
        If Me.Left + (eX - Xs) < DockScale Then
            Me.Left = 0
        Else
            ' Checks the form's right edge after the move against the working-area width less
            ' DockScale.
            If (Me.Left + (eX - Xs)) + Me.Width > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - DockScale Then
                Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            Else
                Me.Left = Me.Left + (eX - Xs)
            End If
        End If
        If Me.Top + (eY - Ys) < DockScale Then
            Me.Top = 0
        Else
            If (Me.Top + (eY - Ys)) + Me.Height > System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - DockScale Then
                Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height
            Else
                Me.Top = Me.Top + (eY - Ys)
            End If
        End If
    End Sub
    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        ' Moves only when the drag began on one of these controls and the left button is still
        ' held.
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub Label66_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub Label66_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseMove
        If IsBeingDragged = True And e.Button = Windows.Forms.MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub Label66_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseUp
        IsBeingDragged = False
    End Sub

    'FORM CLOSING
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If one cleanup step fails, execution carries on with the next one.
        On Error Resume Next
        ' Set before minimizing, because minimizing raises Move, and Form3_Move must not save the
        ' minimized coordinates.
        FormIsClosing = True
        Me.WindowState = FormWindowState.Minimized
        Me.Visible = False
        System.Windows.Forms.Application.DoEvents()
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any key press restarts AuToHideToTrayLastTime. Escape closes like Cancel but leaves
        ' Admin_ProtectionBis_Matches unchanged.
        AuToHideToTrayLastTime = Now()
        If e.KeyCode = Keys.Escape Then FormIsClosing = True : Me.Close()
    End Sub

    'FORM LOAD
    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormIsLoading = True

        ' Selection 0 centres the form horizontally over Form1, a quarter of the height difference
        ' down: with Form1 800 wide and this form 292, Left is Form1.Left + 254. Other selections
        ' restore the stored position, defaulting to the centre of the working area.
        If Admin_Protection_Selection = 0 Then
            Me.Left = (Form1.Left + ((Form1.Width - Me.Width) / 2))
            Me.Top = (Form1.Top + ((Form1.Height - Me.Height) / 4))
        Else
            Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
            Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        End If

        Me.TopMost = True
        System.Windows.Forms.Application.DoEvents()
        FormIsLoading = False

        ' Cancel closes without the unlock that leaving the password box would attempt.
        Me.SimpleButton2.CausesValidation = False
        Me.TextEdit8.Text = ""
        Me.TextEdit8.Focus()
        Me.TextEdit8.SelectAll()
    End Sub
    
    'SAVE FORM POSITION
    Private Sub Form3_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Runs only between the end of loading and the start of closing.
        If FormIsLoading = False And FormIsClosing = False Then SaveFormPosition(Me.Name, Me.Left, Me.Top)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Cancel leaves the second-level flag False, so the option that asked for the password
        ' stays refused.
        Admin_ProtectionBis_Matches = False
        FormIsClosing = True
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        UnlockTry()
    End Sub

    ''' <summary>
    ''' VerifyPassword sets Admin_Protection_Matches, which is read straight after. On failure the
    ''' box is cleared, a message is shown for selection 0 or 1 only, and the attempt is logged. On
    ''' success the form closes before the log entry and the per-selection action.
    ''' </summary>
    Sub UnlockTry()
        VerifyPassword(Me.TextEdit8.Text)
        If Admin_Protection_Matches = False Then
            ' Clearing text the box held also disables SimpleButton1 through EditValueChanged.
            Me.TextEdit8.Text = ""
            If Admin_Protection_Selection = 0 Then
                MessageBox.Show("Access denied." & vbCrLf & "Wrong user password.", "Shutdown Scheduler - Password Protection", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                If Admin_Protection_Selection = 1 Then
                    MessageBox.Show("Option denied." & vbCrLf & "Wrong user password.", "Shutdown Scheduler - Password Protection", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End If
            End If
            ' A failed attempt clears any earlier second-level grant.
            Admin_ProtectionBis_Matches = False
            SaveLogs("Settings access denied due to wrong password")
            Form1.LoadLogs()
        Else
            ' Set before Close so the Validated event raised while closing does not call UnlockTry
            ' again.
            FormIsClosing = True
            Me.Close()
            SaveLogs("Settings access granted")
            Form1.LoadLogs()
            If Admin_Protection_Selection = 0 Then
                ' Selection 0 hands control back to Form1.ExternalProtection, and selection 1
                ' grants the option through Admin_ProtectionBis_Matches.
                Form1.ExternalProtection()
            End If
            If Admin_Protection_Selection = 1 Then
                Admin_ProtectionBis_Matches = True
            End If
            ' Set on every success, whatever the selection.
            Admin_Protection_Matches_ForExit = True
        End If
    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        ' The unlock button is enabled only while the box holds text.
        If Me.TextEdit8.Text = "" Then Me.SimpleButton1.Enabled = False
        If Me.TextEdit8.Text <> "" Then Me.SimpleButton1.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter (ValidateOnEnterKey) or leaving the box also submits the password; the validation
    ''' that closing the form runs does not (FormIsClosing is set before each Close).
    ''' </summary>
    Private Sub TextEdit8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.Validated
        If FormIsClosing Then Exit Sub
        UnlockTry()
    End Sub

    Private Sub PanelControl1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles PanelControl1.Paint

    End Sub
End Class
