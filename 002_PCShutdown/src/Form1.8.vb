' Fills the memo editor with one saved log entry per day, newest first, read from the VB
' application settings.
Imports System.Management
Imports DevExpress.XtraScheduler

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Logs "

    Sub LoadLogs()

        Dim s As String = ""
        Dim index As Integer
        ' The bounds are inclusive, so RetentionDays = 2 reads today and the two days before it,
        ' three days in all.
        For index = 0 To RetentionDays


            ' The yyyyMMdd text is the settings key, and the long date below is only the heading.
            Dim sReportDateNoSpace As String = Format(DateAdd(DateInterval.Day, -index, Now), "yyyyMMdd")
            Dim s1Logical As String = Format(DateAdd(DateInterval.Day, -index, Now), "dddd dd MMMM yyyy")

            ' Days with no saved entry return the empty default and are skipped.
            If GetSetting("Shutdown_Manager", "Logs", sReportDateNoSpace, "") <> "" Then
                s = s & s1Logical _
              & ControlChars.CrLf _
              & ControlChars.CrLf & GetSetting("Shutdown_Manager", "Logs", sReportDateNoSpace, "") & ControlChars.CrLf
            End If
        Next


        Me.MemoExEdit2.Text = ""
        Me.MemoExEdit2.Text = s
    End Sub


#End Region
End Class
