' Holds the form's startup state: a remote news page and two local copies beside the executable, a
' sound helper, and RAM-averaging options loaded from saved settings, plus construction and
' disposal of the designer components.
Option Explicit On 

Imports Microsoft.Win32
Imports System.Diagnostics
Imports DevExpress.XtraEditors
Imports PC_Shutdown.Principal
Imports System.Security.Permissions
Imports System.DirectoryServices
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private LastDateInUse As Date = Now
    Private NewsFile As System.Uri = New Uri("http://www.vendor-site.example/apps/pc_shutdown/news/index.htm")
    Private NewsFileBis As System.Uri = New Uri(System.Windows.Forms.Application.StartupPath & "\index.htm")
    Private NewsFileTer As System.Uri = New Uri(System.Windows.Forms.Application.StartupPath & "\index_temp.htm")
    Private Property S As New SoundClass

    ''' <summary>
    ''' GetSetting reads the saved value for this application and section, falling back to 120 and
    ''' True when none exists.
    ''' </summary>
    Private RAMAverageToLog As Integer = CInt(GetSetting("Shutdown_Manager", "Options", "RAMAverageToLog", 120))
    Private RAMAverageAsInteger As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "RAMAverageAsInteger", True))
    Private RamAverage As Double = 0.0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on explicit disposal, not finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
