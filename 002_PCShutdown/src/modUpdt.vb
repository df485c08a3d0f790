' Decides whether a newer release is published by downloading a version string and comparing it
' with Application.ProductVersion. ChckUpdate checks connectivity, downloads the text from the URL
' kept in the Options settings, strips line breaks and passes it to ChckUpdt. ChckUpdt writes its
' verdict (new, uptodate or na) into the shared ChckUpdateResult, and a newer version into
' UpdateVersionFound. ChckUpdate then branches on ChckUpdateResult to set UpdateMessage, write
' logs and store the check time through SaveUpdtDateStatus. For automatic checks it also opens
' frmUpdates.
Option Explicit On
Module modUpdt
	'   Check to see if new version is available
	Dim myWebClient As New System.Net.WebClient
	
	Dim CheckConn As New CheckInternetConnection
	
	Public Function ChckUpdt(ByVal SourceWeb As Boolean, ByVal SourceVal As String) As String
        Dim p_tmpa As Integer = 0
        Dim p_tmpb As Integer = 0
        Dim ia, PntCount As Integer
        Dim VersionINT As Boolean
        Dim tmpA, tmpB As String, tmpC As String, tmpD As String
        Dim ReturnVal As Integer = 0

        ChckUpdt = ""
        ' Any runtime error below, such as a segment that cannot be converted to Integer, jumps to
        ' L0 and yields na; an empty SourceVal does the same.
        On Error GoTo L0
        Application.DoEvents()
        UpdateVersionFound = ""

        If SourceVal = "" Then GoTo L0

        tmpB = Application.ProductVersion
        tmpC = SourceVal

        ' Counts the dots in the downloaded version so the loop below makes one pass more than
        ' that; 1.3.0 gives PntCount 2 and three passes.
        Do
            ReturnVal = SourceVal.IndexOf("."c, ReturnVal)
            If ReturnVal = -1 Then
                Exit Do
            End If
            ReturnVal = ReturnVal + 1
            PntCount = PntCount + 1
        Loop

        tmpA = ""
        tmpD = ""

        For ia = 1 To PntCount + 1
            If InStr(tmpB, ".") <> 0 Then
                p_tmpa = Mid(tmpB, 1, InStr(tmpB, ".") - 1)
                p_tmpb = Split(tmpC, ".")(0)
            Else
                ' Once the local text has no dot, the whole remainder of each string is converted,
                ' and the same text is carried into the next pass.
                p_tmpa = CInt(tmpB)
                p_tmpb = CInt(tmpC)
            End If

            If p_tmpa > p_tmpb Then
                VersionINT = False
                Exit For
            End If

            If p_tmpa = p_tmpb Then
                VersionINT = False
            ElseIf p_tmpa < p_tmpb Then
                VersionINT = True
                Exit For
            End If


            If InStr(tmpB, ".") <> 0 Then
                tmpA = Mid(tmpB, InStr(tmpB, ".") + 1, Len(tmpB) - InStr(tmpB, "."))
                tmpD = Mid(tmpC, InStr(tmpC, ".") + 1, Len(tmpC) - InStr(tmpC, "."))
            Else
                tmpA = tmpB
                tmpD = tmpC
            End If

            tmpB = tmpA
            tmpC = tmpD
        Next ia

        If VersionINT = True Then
            UpdateVersionFound = SourceVal
            ChckUpdt = "new"
        Else
            If VersionINT = False Then
                ChckUpdt = "uptodate"
            End If
        End If

        ChckUpdateResult = ChckUpdt
        Return ChckUpdateResult
L0:
        Application.DoEvents()
        ChckUpdt = "na"
        UpdateVersionFound = ""
        ChckUpdateResult = ChckUpdt
        Return ChckUpdateResult

    End Function
    Public Function ChckUpdtOld(ByVal SourceWeb As Boolean, ByVal SourceVal As String) As String
        Dim ia As Integer
        Dim tmpA, tmpB, tmpC, tmpD As String
        Dim ChckUpdt As String = ""

        On Error GoTo L0
        Application.DoEvents()
        UpdateVersionFound = ""

        If SourceVal = "" Then GoTo L0

        tmpB = Application.ProductVersion
        tmpC = SourceVal

        tmpA = ""
        tmpD = ""
        For ia = 1 To Len(tmpB)
            If Mid(tmpB, ia, 1) <> "." Then
                tmpA = tmpA & Mid(tmpB, ia, 1)
            End If
        Next ia
        For ia = 1 To Len(tmpC)
            If Mid(tmpC, ia, 1) <> "." Then
                tmpD = tmpD & Mid(tmpC, ia, 1)
            End If
        Next ia

        If Val(Trim(tmpA)) < Val(Trim(tmpD)) Then
            UpdateVersionFound = SourceVal
            ChckUpdt = "new"
        Else
            If Val(Trim(tmpA)) >= Val(Trim(tmpD)) Then
                ChckUpdt = "uptodate"
            End If
        End If

        ChckUpdateResult = ChckUpdt
        Return ChckUpdateResult
L0:
        Application.DoEvents()
        ChckUpdt = "na"
        UpdateVersionFound = ""
        ChckUpdateResult = ChckUpdt
        Return ChckUpdateResult

    End Function

    Public Sub ChckUpdate()
        ChckUpdateResult = ""
        UpdateMessageReached = False
        Dim UpdtResult As String

        UpdateMessageChecking = True
        ' IsConnected is compared through its string form; anything but True ends the check as na,
        ' logs it and clears UpdateIsChecking for automatic checks.
        If Not CStr(CheckConn.IsConnected) = "True" Then
            ChckUpdateResult = "na"
            UpdateMessage = UpdtNA
            UpdateMessageReached = True
            UpdateMessageChecking = False

            If ChckUpdtIsAutomatic = True Then UpdateIsChecking = False

            SaveLogs("Internet connection unavailable - Updates checking cancelled")
            Form1.LoadLogs()
            Exit Sub
        End If

        Try
            Application.DoEvents()
            Dim URLversion As String = GetSetting("Shutdown_Manager", "Options", "UpdateURL", "http://www.shutdown-vendor.example/apps/pc_shutdown/version.log")

            Application.DoEvents()
            Dim myWebClient As New System.Net.WebClient
            Dim myStreamVersion As Byte() = myWebClient.DownloadData(URLversion)

            ' Downloaded bytes are converted to text.
            Application.DoEvents()
            UpdtResult = System.Text.Encoding.ASCII.GetString(myStreamVersion)
            ' Removes every CRLF pair so ChckUpdt gets the bare version text, which is also shown
            ' in the message.
            UpdtResult = Replace(UpdtResult, vbCrLf, "", 1, -1, CompareMethod.Text)
            Application.DoEvents()

            ' The return value is ignored; ChckUpdt reports through ChckUpdateResult, which the
            ' branches below read.
            ChckUpdt(True, UpdtResult)

            If ChckUpdateResult = "new" Then
                UpdtNew = "Version " & Trim(UpdtResult) & " is available." & vbCrLf & _
                        "You can download it now." & vbCrLf & vbCrLf & _
                        "Do not forget to exit Shutdown Scheduler and uninstall it using Add/Remove programs before updating."
                UpdateMessage = UpdtNew
                UpdateIsChecked = True
                SaveLogs("New version available (v" & Trim(UpdtResult) & ")")
                Form1.LoadLogs()
                SaveUpdtDateStatus()
            End If

            If ChckUpdateResult = "uptodate" Then UpdateMessage = UpdtLast
            If ChckUpdateResult = "na" Then
                UpdateMessage = UpdtNA
                SaveLogs("Online version unreachable")
                Form1.LoadLogs()
            End If

            If ChckUpdateResult = "uptodate" Then
                SaveSetting("Shutdown_Manager", "Options", "UpdtDelay", 0)
                SaveLogs("Software up-to-date (No new version found)")
                Form1.LoadLogs()
                SaveUpdtDateStatus()
            End If

            ' Automatic checks open frmUpdates only for a new version; otherwise they clear
            ' UpdateIsChecking and return before the message flags below are set.
            If ChckUpdtIsAutomatic = True And ChckUpdateResult = "new" Then
                frmUpdates.Show()
            Else
                If ChckUpdtIsAutomatic = True And Not ChckUpdateResult = "new" Then
                    UpdateIsChecking = False
                    Exit Sub
                End If
            End If

            UpdateMessageReached = True
            UpdateMessageChecking = False

        Catch
            Application.DoEvents()
            UpdateMessageChecking = False
            ChckUpdateResult = "na"
            UpdateMessage = UpdtNA
            UpdateMessageReached = True
            UpdateMessageChecking = False

            If ChckUpdtIsAutomatic = True Then UpdateIsChecking = False
            SaveLogs("Online version unreachable")
            Form1.LoadLogs()
        End Try

    End Sub
    Public Sub SaveUpdtDateStatus()
        ' Runs only after a check that reached new or uptodate, so the stored date reflects the
        ' last completed comparison.
        LastUpdateCheckDate = Format(Now, "ddd dd MMM yyyy - HH:mm:ss")
        SaveSetting("Shutdown_Manager", "Options", "LastUpdateCheckDate", LastUpdateCheckDate)
        Form1.AffLastUpdateStat()
    End Sub
End Module
