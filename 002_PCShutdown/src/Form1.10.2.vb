' Handles option controls on the main form and saves each change with SaveSetting under
' "Shutdown_Manager\Options". Every handler here except the resize one first stamps
' AuToHideToTrayLastTime with the current time. The handlers that check the FormIsLoading flag
' skip saving while the form loads, so restored values are not written back. Minimizing shows a
' tray balloon tip only until a saved flag records that it has been shown once.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors.Controls
Imports System.TimeSpan
Imports System.TimeZone
Imports System.DirectoryServices
Imports System.ServiceProcess
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Management"
    Private Sub SpinEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit8.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        ' The saved value is twice the spinner value, so 5 becomes 10.
        RAMAverageToLog = SpinEdit8.Value * 2
        SaveSetting("Shutdown_Manager", "Options", "RAMAverageToLog", RAMAverageToLog)
    End Sub
    Private Sub ProgressBarControl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBarControl6.Click
        AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub
    ''' <summary>
    ''' Flips RAMAverageAsInteger and saves it, and three separate click handlers all share this one
    ''' toggle.
    ''' </summary>
    Public Sub AffAverageDecimals()
        AuToHideToTrayLastTime = Now
        If RAMAverageAsInteger = True Then
            RAMAverageAsInteger = False
        ElseIf RAMAverageAsInteger = False Then
            RAMAverageAsInteger = True
        End If
        SaveSetting("Shutdown_Manager", "Options", "RAMAverageAsInteger", RAMAverageAsInteger)
    End Sub
    Private Sub Label76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label76.Click
        AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub
    Private Sub PanelControl29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl29.Click
        AuToHideToTrayLastTime = Now
        AffAverageDecimals()
    End Sub


    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "WMagnets", ComboBoxEdit12.SelectedIndex)
        ' Reads back the index just saved and multiplies it by 5, so index 2 gives a DockScale of
        ' 10.
        DockScale = GetSetting("Shutdown_Manager", "Options", "WMagnets", 3) * 5
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If FormIsLoading = True Then Exit Sub

        ' Because And does not short-circuit, the saved flag is read on every resize, not only
        ' when minimized.
        If WindowState = FormWindowState.Minimized And GetSetting("Shutdown_Manager", "Options", "BalloonDisplayed", False) = False Then
            NotifyIcon1.ShowBalloonTip(25000)
            SaveSetting("Shutdown_Manager", "Options", "BalloonDisplayed", True)
        End If
    End Sub
#End Region

    Public Delegate Sub SetVolCallback(ByVal VOL As Integer)

End Class
