''' <summary>
''' Lists the CD trays chosen for CD Tray Control and runs open, close, lock, unlock and explore on
''' them through Form1. Form1 pushes progress text into Remote_mess, and an empty message rebuilds
''' the list from T_Control_id and the drive state arrays. The Trays list maps each list box row to
''' a drive index, so the buttons, the double-click and the info label all go through it. The
''' borderless window can be dragged by its panel and title and snaps to the screen edges, and every
''' move after loading is saved.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' The window of CD Tray Control: the trays chosen on Form1's CD tray page (slots 1 to 4 of
    ''' T_Control_id) with their state. The buttons act on the selected tray, or on every tray of
    ''' the list when none is selected.
    ''' </summary>
    Private FormIsLoading As Boolean = True
    ''' <summary>
    ''' Xs and Ys hold the cursor offset inside the dragged control at mouse down. Each MouseMove
    ''' adds the change from that offset to the form position.
    ''' </summary>
    Private Xs As Integer
    Private Ys As Integer
    Private IsBeingDragged As Boolean
    ''' <summary>
    ''' Row k of ListBoxControl1 matches Trays(k), which is the drive's index in Form1's list.
    ''' </summary>
    Private Trays As New List(Of Integer)

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set again before Left and Top change, so the Move events they raise do not save a
        ' position.
        FormIsLoading = True
        ' By default the window sits in the bottom-right corner of the primary working area.
        Me.Left = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Left_Pos", Screen.PrimaryScreen.WorkingArea.Width - Me.Width)
        Me.Top = GetSetting("Shutdown_Manager", "Forms_Positions", Me.Name & "_Top_Pos", Screen.PrimaryScreen.WorkingArea.Height - Me.Height)
        ' The percentage becomes a fraction: 100 gives 1.0 and 40 gives 0.4.
        IniOpacity(CInt(GetSetting("Shutdown_Manager", "Options", "DisplayTrayControlOpacity", CStr(100))))
        Remote_mess("", True)
        FormIsLoading = False
    End Sub

    Public Sub IniOpacity(ByVal OpacityValue As Integer)
        Me.Opacity = OpacityValue / 100
    End Sub

    ''' <summary>
    ''' Form1.affCDtrayMess hands on each tray message here. A message shows as it is; the empty
    ''' one that ends an action reloads the list and its state.
    ''' </summary>
    Public Sub Remote_mess(ByVal mess As String, ByVal buttons_enabled As Boolean)
        ' The flag sets all five action buttons. The close button, SimpleButton6, is not affected.
        SimpleButton1.Enabled = buttons_enabled
        SimpleButton2.Enabled = buttons_enabled
        SimpleButton3.Enabled = buttons_enabled
        SimpleButton4.Enabled = buttons_enabled
        SimpleButton5.Enabled = buttons_enabled
        If mess <> "" Then
            Label2.Text = mess
            Label2.Refresh()
            Exit Sub
        End If
        ' The selection is kept across the rebuild. If the list has shrunk to sel rows or fewer,
        ' nothing is selected afterwards.
        Dim sel As Integer = ListBoxControl1.SelectedIndex
        Trays.Clear()
        ListBoxControl1.Items.Clear()
        ' If a lookup throws, the rows added so far stay.
        Try
            ' Slot i holds the drive's index in Form1's list; its state sits at that index + 1.
            For i As Integer = 1 To 4
                If T_Control_id_enabled(i) = True Then
                    Dim cd_id As Integer = T_Control_id(i)
                    Trays.Add(cd_id)
                    ' Slot id 0, for example, reads drive_ejected(1) and drive_locked(1).
                    ListBoxControl1.Items.Add(T_Control_id_letter(i) & "  " & IIf(drive_ejected(cd_id + 1), "opened", "closed") & ", " & IIf(drive_locked(cd_id + 1), "locked", "unlocked"))
                End If
            Next
        Catch ex As Exception
        End Try
        If sel < ListBoxControl1.ItemCount Then ListBoxControl1.SelectedIndex = sel
        ShowInfo()
    End Sub

    Private Sub ShowInfo()
        Label2.Text = ""
        If Trays.Count = 0 Then Label2.Text = "No CD tray selected for CD Tray Control"
        ' The info replaces the label only when show_cd_info is on and the selected row has a
        ' tray.
        If show_cd_info = True And ListBoxControl1.SelectedIndex <> -1 And ListBoxControl1.SelectedIndex < Trays.Count Then
            Label2.Text = CStr(Form1.get_cdtray_info(Trays(ListBoxControl1.SelectedIndex))).Trim()
        End If
    End Sub

    Private Sub TrayAction(ByVal Tray_action As String)
        AuToHideToTrayLastTime = Now
        Dim ids As New List(Of Integer)
        ' With no row selected, the action goes to every listed tray.
        If ListBoxControl1.SelectedIndex <> -1 Then ids.Add(Trays(ListBoxControl1.SelectedIndex)) Else ids.AddRange(Trays)
        If ids.Count = 0 Then Exit Sub
        Form1.affCDtrayMess("i", "")
        ' Only the last call, made with LastTray set, ends with the "f" message.
        For k As Integer = 0 To ids.Count - 1
            ' For three trays, k = 0 and 1 run with LastTray False, and k = 2 runs with True.
            LastTray = (k = ids.Count - 1)
            Select Case Tray_action
                Case "e"
                    Form1.remote_OpenT(ids(k))
                Case "l"
                    Form1.remote_CloseT(ids(k))
                Case "lo"
                    Form1.remote_LockallT(ids(k))
                Case "u"
                    Form1.remote_UnlockallT(ids(k))
            End Select
        Next
        ' Cleared afterwards so that later single tray calls do not see a stale True.
        LastTray = False
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        TrayAction("e")
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        TrayAction("l")
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        TrayAction("lo")
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        TrayAction("u")
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' Explore needs a selected row. It has no all-trays fallback.
        If ListBoxControl1.SelectedIndex <> -1 Then Form1.XploreT(Trays(ListBoxControl1.SelectedIndex))
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Me.Close()
    End Sub

    Private Sub ListBoxControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxControl1.SelectedIndexChanged
        ShowInfo()
    End Sub

    Private Sub ListBoxControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxControl1.DoubleClick
        ' A double-click opens a closed tray and closes an opened one.
        If ListBoxControl1.SelectedIndex <> -1 Then Form1.remote_OpenTray(Trays(ListBoxControl1.SelectedIndex))
    End Sub

    'ALLOW DRAGABLE FORM, docking to the screen edges by TrayControlDockScale
    Private Sub DownWin(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseDown, Label1.MouseDown
        ' No drag starts while the form is loading.
        If FormIsLoading = True Then Exit Sub
        IsBeingDragged = True
        Xs = e.X
        Ys = e.Y
    End Sub

    Private Sub MoveWin(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseMove, Label1.MouseMove
        If IsBeingDragged = False Or e.Button <> MouseButtons.Left Then Exit Sub
        ' With a margin of 15, a new Left of 10 snaps to 0. On a 1920 wide area with a 300 wide
        ' form, a new Left of 1610 puts the right edge at 1910, past 1905, so it snaps to 1620.
        If Me.Left + (e.X - Xs) < TrayControlDockScale Then
            Me.Left = 0
        ElseIf Me.Left + (e.X - Xs) + Me.Width > Screen.PrimaryScreen.WorkingArea.Width - TrayControlDockScale Then
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Else
            Me.Left = Me.Left + (e.X - Xs)
        End If
        If Me.Top + (e.Y - Ys) < TrayControlDockScale Then
            Me.Top = 0
        ElseIf Me.Top + (e.Y - Ys) + Me.Height > Screen.PrimaryScreen.WorkingArea.Height - TrayControlDockScale Then
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Else
            Me.Top = Me.Top + (e.Y - Ys)
        End If
    End Sub

    Private Sub UpWin(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelControl1.MouseUp, Label1.MouseUp
        IsBeingDragged = False
    End Sub

    Private Sub Form9_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Every move after loading saves the position, snapped moves included.
        If FormIsLoading = False Then SaveFormPosition(Me.Name, Me.Left, Me.Top)
    End Sub
End Class
