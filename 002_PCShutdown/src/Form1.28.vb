' Part of the main form that handles a few option controls. The CheckEdit and SpinEdit handlers
' first stamp AuToHideToTrayLastTime with the current time, and do nothing more while
' FormIsLoading is True, so values set during loading are not written back. Otherwise they save
' the new value with SaveSetting under "Shutdown_Manager"/"Options" and then call the routine that
' reads it back. Hovering over four shortcut check boxes shows a description in Label151 through
' Shortcuts_mess, and leaving clears it. Three buttons move ListBoxControl2 to a fixed index.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Security
Imports System.Security.Permissions
Imports System
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32.SafeHandles
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Logging
Imports System.Runtime.CompilerServices
Imports System.Security.Principal
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.Devices
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Management
Imports DevExpress.XtraEditors.Controls
Imports System.ServiceProcess
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Describes one drive by caption, path and device path. FancyName puts Path before Caption
    ''' with a single space between them, so Path "D:" and Caption "Drive" give "D: Drive".
    ''' </summary>
    Private Structure CDROM
        Dim Caption As String
        Dim Path As String
        Dim DevicePath As String
        ReadOnly Property FancyName() As String
            Get
                Return Path & " " & Caption
            End Get
        End Property
    End Structure
    Delegate Sub SetVolCallback(ByVal VOL As Integer)

    ''' <summary>
    ''' The order matters here. The setting is saved first, PanelControl63 is enabled to match the
    ''' box, and only then is the stored value read back for registration.
    ''' </summary>
    Private Sub CheckEdit97_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit97.CheckedChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "enablecdtrayselectedshortcuts", CheckEdit97.Checked)
        PanelControl63.Enabled = CheckEdit97.Checked

        ' The value passed is the one just stored, read back with a default of False. GetSetting
        ' returns a String, which Option Strict Off converts implicitly to the parameter type.
        ini_register_cdtray_selected_keys(GetSetting("Shutdown_Manager", "Options", "enablecdtrayselectedshortcuts", False))
    End Sub

    Private Sub PanelControl62_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelControl62.Paint

    End Sub

    Private Sub PanelControl1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelControl1.Paint

    End Sub

    Private Sub PanelControl64_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelControl64.Paint

    End Sub

    Private Sub SimpleButton91_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton91.Click
        ' This button and SimpleButton92 both select index 5. SimpleButton93 selects index 4.
        ListBoxControl2.SelectedIndex = 5
    End Sub

    Private Sub SimpleButton92_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton92.Click
        ListBoxControl2.SelectedIndex = 5
    End Sub

    Private Sub SimpleButton93_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton93.Click
        ListBoxControl2.SelectedIndex = 4
    End Sub

    Private Sub CheckEdit94_MouseHover(sender As System.Object, e As System.EventArgs) Handles CheckEdit94.MouseHover
        Shortcuts_mess(True, 1)
    End Sub
    ''' <summary>
    ''' When mess_enabled is False, Label151 is cleared whatever mess_id is. When it is True, ids 1
    ''' to 4 show a title, a blank line and a description, and any other id clears the label.
    ''' </summary>
    Sub Shortcuts_mess(ByVal mess_enabled As Boolean, ByVal mess_id As Integer)
        Select Case mess_enabled
            Case False
                Label151.Text = ""

            Case True
                Select Case mess_id
                    Case 1
                        Label151.Text = "Shutdown Scheduler Shortcuts" & vbCrLf & "" & vbCrLf & "The shortcuts used to control the main Shutdown Scheduler panel and its clock panel..."
                    Case 2
                        Label151.Text = "CD Tray Shortcuts" & vbCrLf & "" & vbCrLf & "The shortcuts used to display the CD Tray Control but also to remotely control all the trays at once..."
                    Case 3
                        Label151.Text = "Selected CD Trays Shortcuts" & vbCrLf & "" & vbCrLf & "Shortcuts used to remotely control the open / close actions on the preselected trays..."
                    Case 4
                        Label151.Text = "System Shortcuts" & vbCrLf & "" & vbCrLf & "Shortcuts used to control several computer actions like turn off, restart, log off, turn off monitor..."

                    Case Else
                        Label151.Text = ""
                End Select
        End Select
    End Sub

    Private Sub CheckEdit94_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CheckEdit94.MouseLeave
        ' Leaving the control passes False, so the id here has no effect.
        Shortcuts_mess(False, 1)
    End Sub

    Private Sub CheckEdit95_MouseHover(sender As System.Object, e As System.EventArgs) Handles CheckEdit95.MouseHover
        Shortcuts_mess(True, 2)
    End Sub

    Private Sub CheckEdit95_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CheckEdit95.MouseLeave
        Shortcuts_mess(False, 2)
    End Sub

    Private Sub CheckEdit97_MouseHover(sender As System.Object, e As System.EventArgs) Handles CheckEdit97.MouseHover
        Shortcuts_mess(True, 3)
    End Sub

    Private Sub CheckEdit97_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CheckEdit97.MouseLeave
        Shortcuts_mess(False, 3)
    End Sub

    Private Sub CheckEdit93_MouseHover(sender As System.Object, e As System.EventArgs) Handles CheckEdit93.MouseHover
        Shortcuts_mess(True, 4)
    End Sub

    Private Sub CheckEdit93_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CheckEdit93.MouseLeave
        Shortcuts_mess(False, 4)
    End Sub

    Private Sub ToolStripMenuItem19_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem19.Click
        show_shortcuts_Activation()
    End Sub

    Private Sub CheckEdit96_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckEdit96.CheckedChanged
        ' The activity time is stamped even during form loading, before the guard on the next
        ' line.
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "SystrayIconMenu_CDtray", CheckEdit96.Checked)
        ' The menu is rebuilt after the save, so it can read the new SystrayIconMenu_CDtray value.
        Ini_ContextMenu()
    End Sub

    Private Sub SpinEdit11_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit11.EditValueChanged
        AuToHideToTrayLastTime = Now
        If FormIsLoading = True Then Exit Sub
        SaveSetting("Shutdown_Manager", "Options", "Startup_Delay", SpinEdit11.Value)
        ' The warning colour is recomputed from the value just saved, not from the SpinEdit
        ' itself.
        aff_delay_waring()
    End Sub
    ''' <summary>
    ''' Reads Startup_Delay and defaults to 45 when no value is stored. A delay below 30 turns
    ''' Label153 and Label168 Crimson; for example, 20 gives Crimson. A delay of 30 or more,
    ''' including the default 45, turns them Black. The two conditions are exact complements, so any
    ''' stored integer takes one branch.
    ''' </summary>
    Sub aff_delay_waring()
        If CInt(GetSetting("Shutdown_Manager", "Options", "Startup_Delay", 45)) < 30 Then
            Label153.ForeColor = Color.Crimson
            Label168.ForeColor = Color.Crimson

        ElseIf CInt(GetSetting("Shutdown_Manager", "Options", "Startup_Delay", 45)) >= 30 Then
            Label153.ForeColor = Color.Black
            Label168.ForeColor = Color.Black
        End If
    End Sub

    Private Sub PanelControl11_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelControl11.Paint

    End Sub

    Private Sub Label153_Click(sender As System.Object, e As System.EventArgs) Handles Label153.Click

    End Sub

    Private Sub Label114_Click(sender As System.Object, e As System.EventArgs) Handles Label114.Click

    End Sub
End Class
