' Handles the Escape key by minimizing and hiding the form, returning the tab control to
' XtraTabPage1 and calling Protection. LoadLogs rebuilds the log memo from per-day entries read
' with GetSetting under Shutdown_Manager, Logs.
Imports Microsoft.Win32
Imports System.Security
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.CodeDom
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'HANDLES
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key press, not only Escape, refreshes this timestamp.
        AuToHideToTrayLastTime = Now
        If e.KeyCode = Keys.Escape Then
            AllowMovesSavings = False

            WindowState = FormWindowState.Minimized
            Visible = False
            XtraTabControl1.SelectedTabPage = XtraTabPage1
            Protection()
        End If
    End Sub

    Public Sub LoadLogs()

        Dim LOGSTring As String = ""
        Dim X As Integer = 0
        Dim m As Integer = RetentionDays

        ' X starts at 0 and the test is <=, so RetentionDays 7 covers today plus 7 earlier days (8
        ' keys); a negative value reads nothing and empties the memo.
        While X <= m

            Dim dateStampNice As String = Format(DateAdd(DateInterval.Day, -X, Now), "dddd dd MMMM yyyy")
            Dim dateStamp As String = Format(DateAdd(DateInterval.Day, -X, Now), "yyyyMMdd")

            ' Days with no stored text are skipped, and days are appended newest first.
            If GetSetting("Shutdown_Manager", "Logs", dateStamp, "") <> "" Then
                LOGSTring = LOGSTring & dateStampNice & vbNewLine & vbNewLine & GetSetting("Shutdown_Manager", "Logs", dateStamp, "") & vbNewLine
            End If

            X = X + 1
        End While

        MemoExEdit2.Text = ""
        MemoExEdit2.Text = LOGSTring

    End Sub


#Region ""

#End Region
End Class
