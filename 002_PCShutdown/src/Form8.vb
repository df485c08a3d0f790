Public Class Form8
    ''' <summary>
    ''' AboutIsVisible stays True while this window is open; the tray icons and the hide and exit
    ''' buttons of Form1 do nothing meanwhile.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AboutIsVisible = True
        Me.Label1.Text = Application.ProductName
        Me.Label2.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AboutIsVisible = False
    End Sub
End Class
