Imports PC_Shutdown.My

' The program's start and the logs that every job writes, through Form1 as the program opens it.
Public Module Started
    ''' <summary>Form1 as the program makes it (its default instance), loaded and shown once.</summary>
    Public Function MainForm() As Form1
        ' The update check (Timer5) and the news page (Timer8) go to this machine, never outside.
        If GetSetting("Shutdown_Manager", "Options", "UpdateURL", "") = "" Then SaveSetting("Shutdown_Manager", "Options", "UpdateURL", "http://127.0.0.1:9/apps/pc_shutdown/version.log")
        If GetSetting("Shutdown_Manager", "Options", "NewsURL", "") = "" Then SaveSetting("Shutdown_Manager", "Options", "NewsURL", "http://127.0.0.1:9/apps/pc_shutdown/news/index.htm")
        Dim f As Form1 = MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module

Public Class StartTests
    <Fact>
    Public Sub LoadClearsLoadingAndStartsTheHeartbeat()
        Dim f As Form1 = MainForm()
        Assert.True(f.Timer2.Enabled)
        Dim before As String = f.SimpleButton40.Text
        Threading.Thread.Sleep(1100)
        Application.DoEvents()
        Assert.NotEqual(before, f.SimpleButton40.Text)
    End Sub

    <Fact>
    Public Sub SaveLogsThenLoadLogsShowsTodaysLine()
        Dim f As Form1 = MainForm()
        SaveLogs("Test line " & Now.Ticks)
        f.LoadLogs()
        Assert.Contains(Format(Now, "dddd dd MMMM yyyy"), f.MemoExEdit2.Text)
        Assert.Contains("Test line", f.MemoExEdit2.Text)
    End Sub
End Class
