' Event handlers on the main form for a CPU temperature readout, the splash-screen option, and a
' panel of options for a second tray icon. Each choice is kept with GetSetting/SaveSetting under
' "Shutdown_Manager" / "Options" and read back from there, so the stored value is the shared state
' between handlers. Most handlers first stamp AuToHideToTrayLastTime with the current time.
' Handlers that save a setting skip saving while FormIsLoading is set.
Imports System.IO
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports System.Media
Imports System.Threading
Imports System.Management
Imports DevExpress.XtraScheduler.Drawing
Imports System.Net.Mail
Imports System.Math
Imports System.ServiceProcess
Imports DevExpress.XtraEditors.Repository
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The unit is stored as the text of a Boolean, and the default CStr(True) means Celsius when
    ''' nothing is saved. The bar's maximum is 100 for Celsius and 212 for Fahrenheit. Any other
    ''' stored text matches neither case and leaves the bar unchanged.
    ''' </summary>
    Sub IniCPUTemp_Unit() 'ini CPU temp unit to celsius or fahrenheit
        Dim Unit As String = GetSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
        Select Case Unit
            Case CStr(True) 'celsius
                ProgressBarControl9.Properties.Maximum = 100
                ProgressBarControl9.Properties.EditFormat.FormatString = "###.#°C"
                ProgressBarControl9.Properties.DisplayFormat.FormatString = "###.#°C"
            Case CStr(False) 'fahrenheit
                ProgressBarControl9.Properties.Maximum = 212
                ProgressBarControl9.Properties.EditFormat.FormatString = "###.#°F"
                ProgressBarControl9.Properties.DisplayFormat.FormatString = "###.#°F"
        End Select
    End Sub
    ''' <summary>
    ''' Clicking flips the stored unit, then calls IniCPUTemp_Unit and then CheckCPU_Temp. The bar's
    ''' maximum and format must already match the new unit before a new reading is taken. The
    ''' position is reset to 0 first, and Checking_CPU_Temp is set for the duration of the check.
    ''' </summary>
    Private Sub PanelControl40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelControl40.Click
        AuToHideToTrayLastTime = Now
        Me.Checking_CPU_Temp = True
        ProgressBarControl9.Position = 0
        Dim Unit As String = GetSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
        Select Case Unit
            Case CStr(True) 'celsius
                SaveSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(False))
            Case CStr(False) 'fahrenheit
                SaveSetting("Shutdown_Manager", "Options", "CPU_Temperature_IsCelsius", CStr(True))
        End Select
        IniCPUTemp_Unit()
        CheckCPU_Temp()
        Me.Checking_CPU_Temp = False
    End Sub
    Private Sub CheckEdit69_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit69.CheckedChanged
        AuToHideToTrayLastTime = Now
        ' This guard stops the checkbox being saved while FormIsLoading is set.
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "ShowSplashScreen", CheckEdit69.Checked)
    End Sub
    ''' <summary>
    ''' The button toggles GroupBox2. Before the box is shown, the label is refreshed to say whether
    ''' the stored custom icon path names an existing file.
    ''' </summary>
    Private Sub SimpleButton65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton65.Click
        Select Case GroupBox2.Visible
            Case False
                If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", "") <> "" Then
                    Dim fileInfo2 As New FileInfo(GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_Custom", ""))
                    If fileInfo2.Exists = False Then
                        Label125.Text = "No Custom Icon Selected"
                        Label125.ForeColor = Color.Crimson
                        ' The stored ID is text, and it is compared numerically with the last
                        ' combo index. For example, with 30 items the last index is 29. A stored
                        ' "29" with no usable custom file calls SelectIcon_ID(27).
                        If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", CStr(27)) = ComboBoxEdit19.Properties.Items.Count - 1 Then
                            SelectIcon_ID(27)
                        End If
                    Else
                        Label125.Text = "Custom Icon Selected"
                        Label125.ForeColor = Color.Black
                    End If
                Else
                    Label125.Text = "No Custom Icon Selected"
                    Label125.ForeColor = Color.Crimson
                    If GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", CStr(27)) = ComboBoxEdit19.Properties.Items.Count - 1 Then
                        SelectIcon_ID(27)
                    End If
                End If
                GroupBox2.Visible = True
            Case True
                GroupBox2.Visible = False
        End Select
    End Sub
    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' The button caption follows the box's visibility, whichever code changes it.
    ''' </summary>
    Private Sub GroupBox2_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.VisibleChanged
        Select Case GroupBox2.Visible
            Case False
                SimpleButton65.Text = "Show Turn Off Monitor Options"
            Case True
                SimpleButton65.Text = "Close Turn Off Monitor Options"
        End Select
    End Sub

    Private Sub CheckEdit73_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit73.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The checkbox drives both the visibility of NotifyIcon2 and whether an icon can be
        ' chosen.
        SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon", CheckEdit73.Checked)
        Me.NotifyIcon2.Visible = Me.CheckEdit73.Checked
        Me.ComboBoxEdit19.Enabled = Me.CheckEdit73.Checked
    End Sub
    Private Sub NotifyIcon2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon2.MouseDown
        AuToHideToTrayLastTime = Now
        ' Any of these flags makes a click do nothing. Otherwise only the left button calls
        ' TurnOff.
        If AppIsLoading_for_mem = True Then Exit Sub
        If AboutIsVisible = True Then Exit Sub
        If TMonVisible = True Then Exit Sub
        If ShutdownStarted = True Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TurnOff()
        End If
    End Sub

    Private Sub NotifyIcon2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon2.MouseDoubleClick

    End Sub

    Private Sub ComboBoxEdit19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit19.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The previous ID is read before the new index is saved, and that previous ID is what gets
        ' passed on. For example, with 27 stored, picking index 5 saves 5 and calls
        ' SelectIcon_ID(27). Stored text that isn't numeric makes the Integer conversion throw.
        Dim lastindex As Integer = GetSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", CStr(27))
        SaveSetting("Shutdown_Manager", "Options", "ShowTurnOffMonitorIcon_ID", Me.ComboBoxEdit19.SelectedIndex)
        Me.SelectIcon_ID(lastindex)
    End Sub
End Class
