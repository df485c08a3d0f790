''' <summary>
''' Shows a reminder window for one note and lets the user drag it around the primary screen's
''' working area. A caller first passes the note's subject, reference and importance to NotesData,
''' which fills the labels. Mouse events on the form, its panel and three of its buttons all feed
''' DownWin and MoveWin, which share the drag-start point and drag flag. Each move is saved through
''' SaveFormPosition, and Load restores that position from the settings store. Both action buttons
''' mark the reminder as shown under the note's reference before closing; one of them also opens the
''' note in Form1.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' Starts True so that drags and position saves are ignored until Load finishes. The close
    ''' paths set it back to True to stop both again.
    ''' </summary>
    Dim FormIsLoading As Boolean = True
    Dim FormIsClosing As Boolean = False
    ''' <summary>
    ''' Mouse position at drag start, in the coordinates of whichever control got the MouseDown.
    ''' </summary>
    Dim Xs As Integer
    Dim Ys As Integer
    Dim IsBeingDragged As Boolean

    ''' <summary>
    ''' NoteReferenced holds the subject, which is passed to Form1.OpenNote. NoteRef is the settings
    ''' section under which reminder flags are written.
    ''' </summary>
    Dim NoteReferenced As String
    Dim NoteRef As String

    Public Sub NotesData(ByVal NoteSubject As String, ByVal NoteReference As String, ByVal NoteImportance As Single)
        SimpleButton5.Text = NoteSubject
        NoteReferenced = NoteSubject
        NoteRef = NoteReference

        SimpleButton3.Text = ""
        ' NoteImportance is a Single matched exactly against 0, 1 and 2. Any other value leaves
        ' the importance text empty and keeps the previous ForeColor.
        Select Case NoteImportance
            Case 0
                SimpleButton3.ForeColor = Color.Crimson
                SimpleButton3.Text = "High Importance"
            Case 1
                SimpleButton3.ForeColor = Color.Black
                SimpleButton3.Text = "Normal Importance"
            Case 2
                SimpleButton3.ForeColor = Color.Black
                SimpleButton3.Text = "Low Importance"
        End Select
    End Sub

    ''' <summary>
    ''' Records the drag start point. While FormIsLoading is True this does nothing, so
    ''' IsBeingDragged stays False and MoveWin is never reached.
    ''' </summary>
    Public Sub DownWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub
        IsBeingDragged = True
        Xs = eX
        Ys = eY
    End Sub

    ''' <summary>
    ''' DockScale acts as a snap distance. For example, with a working-area width of 1280, a form
    ''' width of 300 and DockScale at 20, any new Left above 960 snaps to 980, and any new Left
    ''' below 20 snaps to 0.
    ''' </summary>
    Public Sub MoveWin(ByVal eX As Integer, ByVal eY As Integer)
        If FormIsLoading = True Then Exit Sub
        ' Offsets are measured in the coordinates of the control under the mouse, matching Xs/Ys
        ' taken on mouse down. Each axis is checked on its own, so a snap to one edge still lets
        ' the form follow the mouse along it.
        If Me.Left + (eX - Xs) < DockScale Then
            Me.Left = 0
        ElseIf Me.Left + (eX - Xs) + Me.Width > Screen.PrimaryScreen.WorkingArea.Width - DockScale Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (eX - Xs)
        End If
        If Me.Top + (eY - Ys) < DockScale Then
            Me.Top = 0
        ElseIf Me.Top + (eY - Ys) + Me.Height > Screen.PrimaryScreen.WorkingArea.Height - DockScale Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (eY - Ys)
        End If
    End Sub

    Private Sub PanelControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub PanelControl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp
        IsBeingDragged = False
    End Sub

    ''' <summary>
    ''' Both flags are raised first so that the Move fired by minimizing is not saved as the form's
    ''' position. On Error Resume Next keeps Dispose or FlushMemory from interrupting the close.
    ''' </summary>
    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        FormIsClosing = True
        FormIsLoading = True

        Me.WindowState = FormWindowState.Minimized

        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub Form5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'this loads the form's position
        Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        ' GetSetting returns the stored string, or the centered default, which is converted on
        ' assignment. For example, (1280 - 300) / 2 gives 490.
        Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        SimpleButton5.Text = ""
        SimpleButton3.Text = ""

        ' Cleared last, so the Move events caused by setting Left and Top above do not write the
        ' position back.
        FormIsLoading = False
    End Sub

    Private Sub Form5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub Form5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub Form5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub Form5_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Saves the position on every move while the form is open, including each step of a drag.
        If FormIsLoading = False And FormIsClosing = False Then SaveFormPosition(Me.Name, Me.Left, Me.Top)
    End Sub

    Private Sub SimpleButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton4.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Raising FormIsLoading stops drag handling and position saves while the form hides and
        ' closes.
        FormIsLoading = True
        Me.Visible = False

        ' Marks the reminder as already displayed and no longer on screen, in the section named by
        ' NoteRef.
        SaveSetting("Shutdown_Manager_Notes_Data", NoteRef, "N_Reminder_Displayed", True)
        SaveSetting("Shutdown_Manager_Notes_Data", NoteRef, "N_Reminder_Displayed_Now", False)

        Application.DoEvents()
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        FormIsLoading = True
        Me.Visible = False

        SaveSetting("Shutdown_Manager_Notes_Data", NoteRef, "N_Reminder_Displayed", True)
        SaveSetting("Shutdown_Manager_Notes_Data", NoteRef, "N_Reminder_Displayed_Now", False)

        ' DoEvents lets the hide take effect before the note is opened and the form is closed.
        Application.DoEvents()
        ' Form1.OpenNote receives the subject, not NoteRef.
        Form1.OpenNote(NoteReferenced)
        Me.Close()
    End Sub

    Private Sub SimpleButton5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton5.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub SimpleButton3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseDown
        DownWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseMove
        If IsBeingDragged And e.Button = MouseButtons.Left Then MoveWin(e.X, e.Y)
    End Sub

    Private Sub SimpleButton3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SimpleButton3.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub Form5_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' FlushMemory also runs on every minimize, including the one triggered inside FormClosing.
        If Me.WindowState = FormWindowState.Minimized Then FlushMemory()
    End Sub

End Class
