' Holds the form-wide state for this Windows Forms window, with several fields read from per-user
' VB settings under the "Shutdown_Manager" application when the form is constructed. The
' constructor builds the designer controls, and Dispose releases the designer's component
' container before the base form cleans up.
Imports System.Management
Imports System.ServiceProcess
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler
Imports System.Net.Sockets

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private FormIsLoading As Boolean = True
    Private LastDateInUse As DateTime = Now
    Private FoundinfoDomainName As String = ""
    Private CheckUpDelay As Integer = 60
    Private CheckConn As CheckInternetConnection = New CheckInternetConnection()
    Private NTPSyncDone As Boolean = False
    Private NTPSyncToDo As Boolean = False
    Private NTPSyncBusy As Boolean = False
    ''' <summary>
    ''' New Uri throws if the stored NewsURL text is not a valid absolute URI, so a bad setting
    ''' makes construction fail.
    ''' </summary>
    Private NewsFile As Uri = New Uri(GetSetting("Shutdown_Manager", "Options", "NewsURL", "http://news.example/apps/pc_shutdown/news/index.htm"))
    ''' <summary>
    ''' Both local paths sit beside the executable, in the folder given by Application.StartupPath.
    ''' </summary>
    Private NewsFileBis As Uri = New Uri(Application.StartupPath & "\index.htm")
    Private NewsFileTer As Uri = New Uri(Application.StartupPath & "\index_temp.htm")
    Private ClosedByButtons As Boolean = False
    ''' <summary>
    ''' WithEvents lets methods attach to this sound object's events with Handles clauses.
    ''' </summary>
    Private WithEvents S As SoundClass = New SoundClass()
    Private Changed As Boolean = True
    Private LastEditedIndex As Integer = -1
    Public AllowMovesSavings As Boolean = False
    Private TotalToCount As Integer = 600
    ''' <summary>
    ''' CInt and CBool throw if the stored text cannot be converted, so the defaults only help when
    ''' the key is missing.
    ''' </summary>
    Private RAMAverageToLog As Integer = CInt(GetSetting("Shutdown_Manager", "Options", "RAMAverageToLog", CStr(120)))
    Private RAMAverageAsInteger As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "RAMAverageAsInteger", CStr(True)))
    Private RamAverage As Double = 0
    ''' <summary>
    ''' VB array bounds are upper indexes, and TotalToCount is already 600 here, so this gives 601
    ''' slots, indexes 0 to 600.
    ''' </summary>
    Private TempAverage(TotalToCount) As Double
    Private TempVal As Integer = 0
    Private CheckingReminders As Boolean = False
    Private EditingNote As Boolean = False
    Private EditedNote As String = ""
    Private OldNetworkAvailable As Boolean = False
    Private ChangesMadeOnNetwork As Boolean = False
    Private TotEdited As Integer = 0
    Private CheckingNetworkFiles As Boolean = False
    Private PrintIsErrorAtSend As Boolean = False
    Private _trayControl As CDTrayControl = New CDTrayControl()
    Private TMonVisible As Boolean = False
    Private WaitingForAverage As Boolean = True
    Private tempInterval As Single = 0
    Private Checking_CPU_Temp_InError As Boolean = False
    Private Checking_CPU_Temp As Boolean = False
    Private MainInterval As Integer = 5000
    Private Local_CPU_Settings_Free As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "Local_CPU_Settings_Free", CStr(False)))
    Private Local_RAM_Settings_Free As Boolean = CBool(GetSetting("Shutdown_Manager", "Options", "Local_RAM_Settings_Free", CStr(False)))
    Private Max_RAM_ToUse As Long = 15728640
    Private enable_buttons As Boolean = True

    ''' <summary>
    ''' Field initializers, including the registry reads, run before InitializeComponent builds the
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
