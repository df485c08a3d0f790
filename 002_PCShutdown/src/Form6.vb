' Shows a calendar in a small, movable window and prints the chosen day as text on SimpleButton2,
' in one of three formats picked from ComboBoxEdit1. The format index, window position and window
' size are stored with GetSetting/SaveSetting under "Shutdown_Manager", read back in Load and
' written again on change, move and resize. Dragging with the left button on the panel,
' SimpleButton2 or SimpleButton4 moves the window and snaps it to working-area edges within
' ClockDockScale. FormIsLoading and FormIsClosing stop handlers from saving or moving while the
' window is being restored or closed.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports System.ServiceProcess
Imports DevExpress.Utils 

Public Class Form6
    ''' <summary>
    ''' Set before any close path, so the Move and Resize events raised while the form closes do not
    ''' overwrite the stored position and size.
    ''' </summary>
    Dim FormIsClosing As Boolean = False
    ''' <summary>
    ''' Stays True until Load ends, so the SelectedIndexChanged, Move and Resize events raised while
    ''' stored values are applied do not write them straight back.
    ''' </summary>
    Dim FormIsLoading As Boolean = True

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        FormIsClosing = True
        SS_Calendar_Visible = False
        Me.Close()
    End Sub
    Private Sub Form6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        FormIsClosing = True
        SS_Calendar_Visible = False
        ' Resize returns at once here because FormIsClosing is already True, and Move skips
        ' minimized states, so the stored bounds are kept.
        Me.WindowState = FormWindowState.Minimized
        Me.Dispose()
        FlushMemory()
    End Sub
    
    Private Sub Form6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored string is converted to an index, with 2 (the custom long pattern) as the
        ' default. SelectedIndexChanged fires here but returns early because FormIsLoading is
        ' still True.
        ComboBoxEdit1.SelectedIndex = GetSetting("Shutdown_Manager", "Options", "Calendar_Date_Format", CStr(2))

        SS_Calendar_Visible = True
        DateNavigator1.DateTime = Now
        ' Must follow the combo restore, because DispDate chooses its format from the combo's
        ' index.
        DispDate()
        ' The default centers the form, e.g. a 1920-wide working area and a 300-wide form give
        ' (1920 - 300) / 2 = 810.
        Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", CStr((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2))
        Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", CStr((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2))
        ' Falls back to the designer's minimum size until Resize has stored a width and height.
        Me.Width = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_W", CStr(MinimumSize.Width))
        Me.Height = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_H", CStr(MinimumSize.Height))
        Me.TopMost = WinOnTop
        ' Cleared last so the bound changes made above are not saved back.
        FormIsLoading = False
    End Sub

    Private Sub DateNavigator1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateNavigator1.Click
        DispDate()
    End Sub
    Private Sub DateNavigator1_EditDateModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateNavigator1.EditDateModified
        DispDate()
    End Sub
    Private Sub DateNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateNavigator1.KeyUp
        DispDate()
    End Sub
    Private Sub DateNavigator1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateNavigator1.Validated
        DispDate()
    End Sub
    ''' <summary>
    ''' Index 0 uses the culture's long date pattern, 1 its short pattern, and 2 the weekday, day
    ''' without a leading zero, full month name and four-digit year. Any other index leaves the
    ''' button text unchanged.
    ''' </summary>
    Sub DispDate()
        Select Case ComboBoxEdit1.SelectedIndex
            Case 0
                SimpleButton2.Text = Format(DateNavigator1.DateTime.Date, "D")
            Case 1
                SimpleButton2.Text = Format(DateNavigator1.DateTime.Date, "d")
            Case 2
                SimpleButton2.Text = Format(DateNavigator1.DateTime.Date, "dddd d MMMM yyyy")
        End Select
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If FormIsLoading Then
            Exit Sub
        End If
        AuToHideToTrayLastTime = Now
        ' Stores the integer index that Load reads back at its start.
        SaveSetting("Shutdown_Manager", "Options", "Calendar_Date_Format", ComboBoxEdit1.SelectedIndex)
        DispDate()
    End Sub

    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        ' Moves only while DownWin has armed a drag and the left button is held; MouseUp ends the
        ' drag.
        If IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        If IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub
    ''' <summary>
    ''' Xs and Ys keep the press point in the pressed control's own coordinates.
    ''' </summary>
    Dim IsBeingDragged As Boolean
    Dim Xs As Integer
    Dim Ys As Integer
    Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading Then
            Exit Sub
        End If
        IsBeingDragged = True
        Xs = eX
        Ys = eY

    End Sub
    ''' <summary>
    ''' eX - Xs is the mouse offset from the press point. The control moves with the form, so
    ''' applying that offset keeps the press point under the cursor.
    ''' </summary>
    Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading Then
            Exit Sub
        End If
        ' Each axis is checked on its own, so a form snapped to one edge still follows the mouse
        ' along it.
        If Me.Left + (eX - Xs) < ClockDockScale Then
            ' With ClockDockScale at 20, a form at Left 100 dragged 85 left would land at 15,
            ' which is under 20, so it snaps to 0.
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > Screen.PrimaryScreen.WorkingArea.Width - ClockDockScale Then
            ' With a 1920-wide working area and a 300-wide form, the form snaps to Left 1620.
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (eX - Xs)
        End If
        If Me.Top + (eY - Ys) < ClockDockScale Then
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > Screen.PrimaryScreen.WorkingArea.Height - ClockDockScale Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (eY - Ys)
        End If
    End Sub
    Private Sub SimpleButton2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseDown
        DownWin(e.X, e.Y)
    End Sub
    Private Sub SimpleButton2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseMove
        If IsBeingDragged And e.Button = Windows.Forms.MouseButtons.Left Then
            MoveWin(e.X, e.Y)
        End If
    End Sub
    Private Sub SimpleButton2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton2.MouseUp
        IsBeingDragged = False
    End Sub
    Private Sub Form6_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' A minimized form's Left and Top are not its restored location, so nothing is stored for
        ' it.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Me.Visible = False Then Exit Sub
        If FormIsLoading = False And FormIsClosing = False Then SaveFormPosition(Me.Name, Me.Left, Me.Top)
    End Sub

    Private Sub Form6_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If FormIsClosing Then Exit Sub
        If FormIsLoading Then Exit Sub
        ' Minimizing calls FlushMemory and skips storing the minimized size.
        If Me.WindowState = FormWindowState.Minimized Then
            FlushMemory()
            Exit Sub
        End If
        If Me.Visible = False Then Exit Sub

        ' These keys match the "_W" and "_H" keys that Load reads.
        SaveSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_W", CStr(Me.Width))
        SaveSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_H", CStr(Me.Height))
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

    End Sub
End Class
