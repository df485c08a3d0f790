Public Class frmUpdates
    ''' <summary>
    ''' Opened before the check runs (on the next Timer3 tick) or by an automatic check that found
    ''' a new version; Timer1 waits for UpdateMessageReached and then shows UpdateMessage.
    ''' </summary>
    Private Sub frmUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Text = "Installed version " & Application.ProductVersion
        ShowMessage()
        Me.Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowMessage()
    End Sub

    Private Sub ShowMessage()
        If UpdateMessageReached = False Then
            Me.Label2.Text = "Checking for updates..."
            Exit Sub
        End If
        Me.Timer1.Enabled = False
        If UpdateVersionFound <> "" Then Me.Label1.Text = "Version found " & UpdateVersionFound
        Me.Label2.Text = UpdateMessage
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub frmUpdates_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ChckUpdate leaves UpdateIsChecking set after a manual check or a new version; closing
        ' this window ends the check.
        Me.Timer1.Enabled = False
        UpdateIsChecking = False
    End Sub
End Class
