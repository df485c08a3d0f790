' Declares the field half of a Windows Forms form: the DevExpress and standard controls placed on
' it, the timers that run periodic work, a few state fields, and a Win32 SendMessage import with
' the constants for broadcasting a monitor-power system command. Controls are declared Friend
' WithEvents, so handlers elsewhere in the partial class can bind to them with Handles clauses.
' The timers tick on the same UI thread as those controls. Each field here is Nothing, zero or
' False until initialization code assigns it, so code that reads one must run after the form has
' been built.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Components that are not controls, such as the timers, are added to this container so they
    ''' can be disposed together with it; it stays Nothing if the form holds no such component.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one detaches the
    ''' Handles-based handlers from the old object and attaches them to the new one. Setting a field
    ''' to Nothing detaches its handlers.
    ''' </summary>
    Friend WithEvents SimpleButton68 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEdit75 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton69 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl41 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton70 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton71 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton72 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl42 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents PanelControl43 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents PictureEdit13 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lbl_BETA_VERSION_8 As System.Windows.Forms.Label
    Friend WithEvents PanelControl44 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CheckEdit77 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit79 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label133 As System.Windows.Forms.Label
    ''' <summary>
    ''' A SpinEdit, like the CalcEdit further down, exposes its Value as Decimal, so reading it into
    ''' an Integer or Double needs an explicit conversion.
    ''' </summary>
    Friend WithEvents SpinEdit10 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SimpleButton74 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CheckEdit76 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl45 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents PanelControl47 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ProgressBarControl10 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents PanelControl49 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ProgressBarControl12 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents PanelControl46 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton73 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so handlers can touch controls directly
    ''' without Invoke. A slow Tick handler freezes the form, and a tick that comes due while a
    ''' handler runs is not queued twice.
    ''' </summary>
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents PanelControl48 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
    Friend WithEvents TimerLogsSec As System.Windows.Forms.Timer
    Friend WithEvents CheckEdit78 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents TimerIniRam As System.Windows.Forms.Timer
    Friend WithEvents PanelControl50 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents CalcEdit1 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents PanelControl51 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPage9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton75 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckEdit92 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl56 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents PanelControl57 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit93 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit94 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl58 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl59 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton85 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents PanelControl60 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents HScrollBar4 As DevExpress.XtraEditors.HScrollBar
    Friend WithEvents ProgressBarControl11 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEdit22 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' This type name is written without its namespace, so it resolves only through the
    ''' project-level import of System.Windows.Forms.
    ''' </summary>
    Friend WithEvents CDTrayControlConfigureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents SimpleButton86 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton87 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents SimpleButton88 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem17 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents PanelControl61 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton89 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton90 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents PanelControl62 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label190 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit95 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl63 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CheckEdit97 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents PanelControl64 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl65 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton91 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton92 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton93 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckEdit96 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit11 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label

    ''' <summary>
    ''' Passed as the window handle, this value makes SendMessage deliver the message to every
    ''' top-level window instead of to one window.
    ''' </summary>
    Private Const HWND_BROADCAST As Integer = &HFFFF
    ''' <summary>
    ''' Sent as the wParam of WM_SYSCOMMAND, this command sets the display power state from lParam.
    ''' The value 2 turns the monitor off, 1 puts it in low power and -1 turns it back on.
    ''' </summary>
    Private Const SC_MONITORPOWER As Integer = &HF170
    ''' <summary>
    ''' Declared as Short, it widens to Integer when passed as the wMsg argument; the value 274 fits
    ''' either type.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Short = &H112
    Private Xs As Integer
    Private Ys As Integer
    Private IsBeingDragged As Boolean
    Private MaxVol As Integer
    Private MouseOn As Double
    ''' <summary>
    ''' Arrays start as Nothing and have a fixed length once created, so growing one needs ReDim
    ''' Preserve, and indexing before assignment throws NullReferenceException.
    ''' </summary>
    Private NotesList As String()
    ''' <summary>
    ''' Both this Font and the StreamReader below are IDisposable. The reader keeps its file open
    ''' until it is disposed, so whatever assigns these fields owns their cleanup.
    ''' </summary>
    Private printFont As Font
    Private streamToPrint As System.IO.StreamReader
    Private NetworkEditedNotes As String()
    ''' <summary>
    ''' ArrayList stores elements as Object, so each read needs a cast back to the element type. A
    ''' wrong cast fails only at run time.
    ''' </summary>
    Private _drives As ArrayList
    ''' <summary>
    ''' Defaults to False until something sets it.
    ''' </summary>
    Private DisplayingIconNow As Boolean
    ''' <summary>
    ''' Icon is IDisposable, so icons held in this array keep their handles until each one is
    ''' disposed. The array itself is Nothing until it is created.
    ''' </summary>
    Private lbmpTemporaireIcon As Icon()

    ''' <summary>
    ''' Uses the ANSI entry point, with every argument passed as a 32-bit Integer. With
    ''' HWND_BROADCAST, SendMessage is synchronous and returns only after every top-level window has
    ''' handled the message, so one unresponsive window stalls the calling thread. When that thread
    ''' is the UI thread, the form freezes with it.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
End Class
