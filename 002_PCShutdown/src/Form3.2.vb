''' <summary>
''' Shows a password prompt and reports whether the entered password passed, either by calling
''' Form1.ExternalProtection or by setting Admin_ProtectionBis_Matches, depending on
''' Admin_Protection_Selection. UnlockTry runs from the unlock button and from TextEdit8 validation.
''' It passes the text to VerifyPassword and reads the shared Admin_Protection_Matches flag. Each
''' attempt is logged through SaveLogs and Form1.LoadLogs. The button, panel and label all feed the
''' shared DownWin/MoveWin pair, so the borderless window can be dragged and snapped to screen
''' edges. FormIsLoading blocks dragging and position saving until Load finishes, and IsClosing
''' stops validation from retrying an unlock while the form closes.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Starts True so that Move events raised while Load positions the form are not saved as user
    ''' positions.
    ''' </summary>
    Dim FormIsLoading As Boolean = True
    ''' <summary>
    ''' Mouse-down point in the pressed control's coordinates; each move shifts the form by the
    ''' pointer's offset from this point.
    ''' </summary>
    Dim Xs, Ys As Integer
    Dim IsBeingDragged As Boolean
    Dim IsClosing As Boolean
    'Begin Forms Dragging module
    Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub
        Me.IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub
    Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub
        ' An edge snap ends the move early, so the other axis is not updated on that event. If
        ' DockScale were 10, Left 30 plus a delta of -25 gives 5, which is below 10, so Left snaps
        ' to 0.
        If (Me.Left + (eX - Xs) < DockScale) Then Me.Left = 0 : Exit Sub
        If (Me.Top + (eY - Ys) < DockScale) Then Me.Top = 0 : Exit Sub
        ' The right and bottom tests measure from 0 to the primary working area's width and
        ' height, and place the form flush against that edge.
        If (Me.Left + (eX - Xs) + Me.Width) > (Screen.PrimaryScreen.WorkingArea.Width - DockScale) Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
            Exit Sub
        End If
        If (Me.Top + (eY - Ys) + Me.Height) > (Screen.PrimaryScreen.WorkingArea.Height - DockScale) Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
            Exit Sub
        End If
        ' The grab point stays fixed relative to the control, because the control moves with the
        ' form, so Xs/Ys are never refreshed during a drag.
        Me.Left = Me.Left + (eX - Xs)
        Me.Top = Me.Top + (eY - Ys)
    End Sub
    'End Forms Dragging Module
    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        If (Me.IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        Me.IsBeingDragged = False
    End Sub

    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        If (Me.IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        Me.IsBeingDragged = False
    End Sub

    Private Sub Label66_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub Label66_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseMove
        If (Me.IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left) Then MoveWin(e.X, e.Y)
    End Sub
    Private Sub Label66_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label66.MouseUp
        Me.IsBeingDragged = False
    End Sub

    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hiding the form and pumping messages makes it vanish before Dispose, and Dispose means
        ' this instance cannot be shown again.
        Me.Visible = False
        Application.DoEvents()
        Me.Dispose()
    End Sub

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any key press stamps AuToHideToTrayLastTime with the current time.
        AuToHideToTrayLastTime = Now
        If e.KeyCode = Keys.Escape Then
            ' Set before Close so that the Validated event raised as focus leaves TextEdit8 does
            ' not start another unlock attempt.
            IsClosing = True
            Me.Close()
        End If
    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormIsLoading = True

        If Admin_Protection_Selection = 0 Then
            ' With selection 0 the form is centred horizontally over Form1 and sits a quarter of
            ' the way down. For example, Form1 at Left 100 and width 600 with this form 300 wide
            ' gives Left 250.
            Me.Left = Form1.Left + (Form1.Width - Me.Width) / 2
            Me.Top = Form1.Top + (Form1.Height - Me.Height) / 4
        Else
            ' Otherwise the last saved position is restored, with the screen centre as the
            ' default; the setting text is converted implicitly to Integer.
            Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
            Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)
        End If

        Me.TopMost = True
        Application.DoEvents()

        FormIsLoading = False

        ' Lets the cancel button be clicked without first validating TextEdit8, which would
        ' otherwise fire UnlockTry.
        SimpleButton2.CausesValidation = False
        TextEdit8.Text = ""
        TextEdit8.Focus()
        TextEdit8.SelectAll()
    End Sub

    Private Sub Form3_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If FormIsLoading = True Then Exit Sub
        SaveFormPosition(Me.Name, Me.Left, Me.Top)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Admin_ProtectionBis_Matches = False
        IsClosing = True
        Me.Close()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        UnlockTry()
    End Sub
    Sub UnlockTry()

        ' VerifyPassword's outcome is read back from the shared Admin_Protection_Matches flag, not
        ' from a return value.
        VerifyPassword(TextEdit8.Text)
        If Admin_Protection_Matches = False Then
            TextEdit8.Text = ""
            If Admin_Protection_Selection = 0 Then
                MessageBox.Show("Access denied." & vbCrLf & "Wrong user password.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ElseIf Admin_Protection_Selection = 1 Then
                MessageBox.Show("Option denied." & vbCrLf & "Wrong user password.", "Shutdown Scheduler - Password Protection", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
            ' A failed attempt clears the entry and the result flag, and shows a message that
            ' depends on the selection.
            Admin_ProtectionBis_Matches = False
            SaveLogs("Settings access denied due to wrong password")
            Form1.LoadLogs()
        Else
            ' On success the form closes before logging. Selection 0 then hands control to
            ' Form1.ExternalProtection, and selection 1 only sets the flag for the caller to read.
            IsClosing = True
            Me.Close()
            SaveLogs("Settings access granted")
            Form1.LoadLogs()
            If Admin_Protection_Selection = 0 Then Form1.ExternalProtection()
            If Admin_Protection_Selection = 1 Then Admin_ProtectionBis_Matches = True
        End If


    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        ' The unlock button is enabled only while some text has been entered.
        If TextEdit8.Text = "" Then SimpleButton1.Enabled = False
        If TextEdit8.Text <> "" Then SimpleButton1.Enabled = True
    End Sub
    Private Sub TextEdit8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.Validated
        ' Validation, including Enter, also attempts an unlock unless the form is closing.
        If IsClosing = True Then Exit Sub
        UnlockTry()
    End Sub
End Class
