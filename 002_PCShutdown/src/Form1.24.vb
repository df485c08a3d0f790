' Manages the form's tray icons. It picks the icon shown by NotifyIcon2 from a stored index,
' either a built-in turnoff resource or a user-chosen .ico file, and it attaches or detaches the
' shared context menu on three tray icons. All state lives in VB's registry-backed settings under
' Shutdown_Manager\Options. The file dialog handler and the checkbox handler first write a
' setting, then call SelectIcon_ID or Ini_ContextMenu to reapply it. SelectIcon_ID also keeps the
' stored index, ComboBoxEdit19 and Label125 in step, falling back to an earlier index when the
' custom file cannot be used.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' oldid is the index restored when the custom choice cannot be used; the callers shown pass
    ''' 27, which is also the default.
    ''' </summary>
    Public Sub SelectIcon_ID(Optional ByVal oldid As Integer = 27)
        ' The stored index comes back as text and is compared as a number. Index n maps to
        ' resource turnoff_(n+3), so the default 27 shows turnoff_30 and 59 shows turnoff_62.
        Select Case GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", 27)
            Case 0
                NotifyIcon2.Icon = My.Resources.turnoff_3
            Case 1
                NotifyIcon2.Icon = My.Resources.turnoff_4
            Case 2
                NotifyIcon2.Icon = My.Resources.turnoff_5
            Case 3
                NotifyIcon2.Icon = My.Resources.turnoff_6
            Case 4
                NotifyIcon2.Icon = My.Resources.turnoff_7
            Case 5
                NotifyIcon2.Icon = My.Resources.turnoff_8
            Case 6
                NotifyIcon2.Icon = My.Resources.turnoff_9
            Case 7
                NotifyIcon2.Icon = My.Resources.turnoff_10
            Case 8
                NotifyIcon2.Icon = My.Resources.turnoff_11
            Case 9
                NotifyIcon2.Icon = My.Resources.turnoff_12
            Case 10
                NotifyIcon2.Icon = My.Resources.turnoff_13
            Case 11
                NotifyIcon2.Icon = My.Resources.turnoff_14
            Case 12
                NotifyIcon2.Icon = My.Resources.turnoff_15
            Case 13
                NotifyIcon2.Icon = My.Resources.turnoff_16
            Case 14
                NotifyIcon2.Icon = My.Resources.turnoff_17
            Case 15
                NotifyIcon2.Icon = My.Resources.turnoff_18
            Case 16
                NotifyIcon2.Icon = My.Resources.turnoff_19
            Case 17
                NotifyIcon2.Icon = My.Resources.turnoff_20
            Case 18
                NotifyIcon2.Icon = My.Resources.turnoff_21
            Case 19
                NotifyIcon2.Icon = My.Resources.turnoff_22
            Case 20
                NotifyIcon2.Icon = My.Resources.turnoff_23
            Case 21
                NotifyIcon2.Icon = My.Resources.turnoff_24
            Case 22
                NotifyIcon2.Icon = My.Resources.turnoff_25
            Case 23
                NotifyIcon2.Icon = My.Resources.turnoff_26
            Case 24
                NotifyIcon2.Icon = My.Resources.turnoff_27
            Case 25
                NotifyIcon2.Icon = My.Resources.turnoff_28
            Case 26
                NotifyIcon2.Icon = My.Resources.turnoff_29
            Case 27
                NotifyIcon2.Icon = My.Resources.turnoff_30
            Case 28
                NotifyIcon2.Icon = My.Resources.turnoff_31
            Case 29
                NotifyIcon2.Icon = My.Resources.turnoff_32
            Case 30
                NotifyIcon2.Icon = My.Resources.turnoff_33
            Case 31
                NotifyIcon2.Icon = My.Resources.turnoff_34
            Case 32
                NotifyIcon2.Icon = My.Resources.turnoff_35
            Case 33
                NotifyIcon2.Icon = My.Resources.turnoff_36
            Case 34
                NotifyIcon2.Icon = My.Resources.turnoff_37
            Case 35
                NotifyIcon2.Icon = My.Resources.turnoff_38
            Case 36
                NotifyIcon2.Icon = My.Resources.turnoff_39
            Case 37
                NotifyIcon2.Icon = My.Resources.turnoff_40
            Case 38
                NotifyIcon2.Icon = My.Resources.turnoff_41
            Case 39
                NotifyIcon2.Icon = My.Resources.turnoff_42
            Case 40
                NotifyIcon2.Icon = My.Resources.turnoff_43
            Case 41
                NotifyIcon2.Icon = My.Resources.turnoff_44
            Case 42
                NotifyIcon2.Icon = My.Resources.turnoff_45
            Case 43
                NotifyIcon2.Icon = My.Resources.turnoff_46
            Case 44
                NotifyIcon2.Icon = My.Resources.turnoff_47
            Case 45
                NotifyIcon2.Icon = My.Resources.turnoff_48
            Case 46
                NotifyIcon2.Icon = My.Resources.turnoff_49
            Case 47
                NotifyIcon2.Icon = My.Resources.turnoff_50
            Case 48
                NotifyIcon2.Icon = My.Resources.turnoff_51
            Case 49
                NotifyIcon2.Icon = My.Resources.turnoff_52
            Case 50
                NotifyIcon2.Icon = My.Resources.turnoff_53
            Case 51
                NotifyIcon2.Icon = My.Resources.turnoff_54
            Case 52
                NotifyIcon2.Icon = My.Resources.turnoff_55
            Case 53
                NotifyIcon2.Icon = My.Resources.turnoff_56
            Case 54
                NotifyIcon2.Icon = My.Resources.turnoff_57
            Case 55
                NotifyIcon2.Icon = My.Resources.turnoff_58
            Case 56
                NotifyIcon2.Icon = My.Resources.turnoff_59
            Case 57
                NotifyIcon2.Icon = My.Resources.turnoff_60
            Case 58
                NotifyIcon2.Icon = My.Resources.turnoff_61
            Case 59
                NotifyIcon2.Icon = My.Resources.turnoff_62
            ' The last combo item stands for a custom file. Cases are tested in order, so this
            ' branch is reached only when that last index is not already matched by 0 to 59. If
            ' loading the file throws, the stored index and the combo box revert to oldid and the
            ' method reruns with 27, so a second failure lands on index 27.
            Case ComboBoxEdit19.Properties.Items.Count - 1
                Try
                    NotifyIcon2.Icon = New Icon(GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", ""))
                Catch ex As Exception
                    SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", oldid)
                    ComboBoxEdit19.SelectedIndex = oldid
                    SelectIcon_ID(27)
                End Try
        End Select

        ' Separately from the icon load above, the label reports whether the stored custom path
        ' names an existing file.
        If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", "") <> "" Then
            Dim fInfo As New FileInfo(GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", ""))
            If fInfo.Exists = False Then
                Label125.Text = "No Custom Icon Selected"
                Label125.ForeColor = Color.Crimson
                ' A missing file while the custom item is the stored index is handled like a
                ' failed load: revert to oldid, sync the combo box and redraw.
                If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", 27) = ComboBoxEdit19.Properties.Items.Count - 1 Then
                    SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", oldid)
                    ComboBoxEdit19.SelectedIndex = oldid
                    SelectIcon_ID(27)
                End If
            Else
                Label125.Text = "Custom Icon Selected"
                Label125.ForeColor = Color.Black
            End If
        Else
            ' An empty path with the custom item selected reverts the same way, which is how
            ' cancelling the file dialog undoes a custom selection.
            Label125.Text = "No Custom Icon Selected"
            Label125.ForeColor = Color.Crimson
            If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", 27) = ComboBoxEdit19.Properties.Items.Count - 1 Then
                SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", oldid)
                ComboBoxEdit19.SelectedIndex = oldid
                SelectIcon_ID(27)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the folder part of a path by scanning backward from the last character to the
    ''' nearest backslash or colon. For "C:\Icons\a.ico" it finds the backslash at position 9 and
    ''' returns "C:\Icons". For "C:a.ico" it stops at the colon and keeps it, giving "C:". A bare
    ''' "a.ico" or an empty string returns "".
    ''' </summary>
    Public Function GetFilePath(ByVal FileName As String) As String
        GetFilePath = ""
        Dim FileLenght As Long
        Dim FirstLetter As String
        FileLenght = Len(FileName)
        Do Until FileLenght < 1
            FirstLetter = Mid$(FileName, FileLenght, 1)
            If FirstLetter = ":" Then
                GetFilePath = Mid$(FileName, 1, FileLenght)
                Exit Do
            ElseIf FirstLetter = "\" Then
                ' The backslash itself is dropped, so a root path such as "C:\a.ico" yields "C:".
                GetFilePath = Mid$(FileName, 1, FileLenght - 1)
                Exit Do
            Else
                FileLenght = FileLenght - 1
            End If
        Loop
        Return GetFilePath
    End Function
    ''' <summary>
    ''' Lets the user pick a custom .ico file for NotifyIcon2, stores its full path and reapplies
    ''' the icon.
    ''' </summary>
    Private Sub SimpleButton66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton66.Click
        Try
            With OpenFileDialog4
                .FileName = ""
                ' With no stored path the dialog opens at a fixed shell location; otherwise it
                ' opens in the folder of the previously chosen icon.
                If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", "") = "" Then
                    .InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
                End If
                If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", "") <> "" Then
                    .InitialDirectory = GetFilePath(GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", ""))
                End If

                .AddExtension = True 'add the extension automaticly
                .CheckFileExists = True 'check if the file exist (in openfile)
                .CheckPathExists = True 'check if the path exist
                .DefaultExt = "ico"
                .DereferenceLinks = True
                .Filter = "ico files (*.ico)|*.ico"
                .FilterIndex = 1
                .Multiselect = False
                .ReadOnlyChecked = True
                .RestoreDirectory = True
                .ShowHelp = False
                .ShowReadOnly = False
                .SupportMultiDottedExtensions = True
                .Title = "Select an icon to use..."
                .ValidateNames = False
                ' Choosing a file only stores the path; the icon changes only if the custom item
                ' is the stored index, but the label is refreshed either way.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim Filesave As String
                    Try
                        Filesave = .FileName
                        SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", Filesave)
                        SelectIcon_ID(27)
                    Catch ex As Exception
                        ' Errors from storing or reapplying reach the outer handler, which shows
                        ' them in a message box.
                        Throw ex
                    End Try
                Else
                    ' Cancelling clears the stored path, so SelectIcon_ID shows the not-selected
                    ' label and, if the custom item was active, falls back to index 27.
                    SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", "")
                    SelectIcon_ID(27)
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub
    Private Sub CheckEdit74_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit74.CheckedChanged
        ' The timestamp is updated even while the form is loading, because it comes before the
        ' early exit.
        AuToHideToTrayLastTime = Now
        ' During loading the checkbox is being set from the saved value, so nothing is written
        ' back and the menus are left as they are.
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "SystrayIconMenu", CheckEdit74.Checked)
        Ini_ContextMenu()
    End Sub

    ''' <summary>
    ''' Gives each of the three tray icons ContextMenuStrip1 or no menu, according to its own stored
    ''' flag, which defaults to True. All three share the same menu instance.
    ''' </summary>
    Public Sub Ini_ContextMenu()
        'Enable/Disable contextmenustrip to the Active Options Systray
        Select Case GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu", True)
            Case False
                NotifyIcon1.ContextMenuStrip = Nothing
            Case True
                NotifyIcon1.ContextMenuStrip = ContextMenuStrip1
        End Select

        Select Case GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_TurnOff", True)
            Case False
                NotifyIcon2.ContextMenuStrip = Nothing
            Case True
                NotifyIcon2.ContextMenuStrip = ContextMenuStrip1
        End Select

        Select Case GetSetting("Shutdown_Manager", "Options", "SystrayIconMenu_CDtray", True)
            Case False
                NotifyIcon3.ContextMenuStrip = Nothing
            Case True
                NotifyIcon3.ContextMenuStrip = ContextMenuStrip1
        End Select
    End Sub
End Class
