Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'SimpleButton3
        '
        Me.SimpleButton3.TabIndex = 4
        Me.SimpleButton3.TabStop = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.AllowFocus = False
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton2.Location = New System.Drawing.Point(6, 400)
        Me.SimpleButton2.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(69, 23)
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.TabStop = False
        Me.SimpleButton2.Text = "Exit"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.AllowFocus = False
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton1.Location = New System.Drawing.Point(371, 400)
        Me.SimpleButton1.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(134, 23)
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.TabStop = False
        Me.SimpleButton1.Text = "Close"
        '
        'SimpleButton67
        '
        Me.SimpleButton67.AllowFocus = False
        Me.SimpleButton67.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton67.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton67.Location = New System.Drawing.Point(81, 400)
        Me.SimpleButton67.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton67.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton67.Name = "SimpleButton67"
        Me.SimpleButton67.Size = New System.Drawing.Size(59, 23)
        Me.SimpleButton67.TabIndex = 7
        Me.SimpleButton67.TabStop = False
        Me.SimpleButton67.Text = "Help"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = resources.GetString("NotifyIcon1.BalloonTipText")
        Me.NotifyIcon1.BalloonTipTitle = "TalriNo.be Shutdown Scheduler"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Text = "TalriNo.be Shutdown Scheduler"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.PowderBlue
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShutdownSchedulerToolStripMenuItem, Me.ShutdownSchedulerSettingsToolStripMenuItem, Me.ShutdownSchedulerOptionsToolStripMenuItem, Me.RemoteShutdownToolStripMenuItem, Me.ToolStripSeparator1, Me.EnableShutdownSchedulerToolStripMenuItem, Me.ShutdownSchedulerClockToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem15, Me.ToolStripSeparator9, Me.SharedNotesToolStripMenuItem, Me.NewNoteToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem16, Me.ToolStripSeparator10, Me.ToolStripMenuItem3, Me.ToolStripSeparator7, Me.ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.ToolStripMenuItem12, Me.ToolStripSeparator5, Me.CheckUpdatesToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripSeparator12, Me.HelpToolStripMenuItem, Me.ToolStripMenuItem10, Me.ToolStripSeparator6, Me.ExitShutdownSchedulerToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutShutdownSchedulerToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(230, 532)
        '
        'ShutdownSchedulerToolStripMenuItem
        '
        Me.ShutdownSchedulerToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ShutdownSchedulerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ShutdownSchedulerToolStripMenuItem.Name = "ShutdownSchedulerToolStripMenuItem"
        Me.ShutdownSchedulerToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ShutdownSchedulerToolStripMenuItem.Text = "Shutdown Scheduler"
        '
        'ShutdownSchedulerSettingsToolStripMenuItem
        '
        Me.ShutdownSchedulerSettingsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ShutdownSchedulerSettingsToolStripMenuItem.Name = "ShutdownSchedulerSettingsToolStripMenuItem"
        Me.ShutdownSchedulerSettingsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ShutdownSchedulerSettingsToolStripMenuItem.Text = "Shutdown Scheduler Settings"
        '
        'ShutdownSchedulerOptionsToolStripMenuItem
        '
        Me.ShutdownSchedulerOptionsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ShutdownSchedulerOptionsToolStripMenuItem.Name = "ShutdownSchedulerOptionsToolStripMenuItem"
        Me.ShutdownSchedulerOptionsToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ShutdownSchedulerOptionsToolStripMenuItem.Text = "Shutdown Scheduler Options"
        '
        'RemoteShutdownToolStripMenuItem
        '
        Me.RemoteShutdownToolStripMenuItem.Name = "RemoteShutdownToolStripMenuItem"
        Me.RemoteShutdownToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.RemoteShutdownToolStripMenuItem.Text = "Remote Shutdown"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(226, 6)
        '
        'EnableShutdownSchedulerToolStripMenuItem
        '
        Me.EnableShutdownSchedulerToolStripMenuItem.Checked = True
        Me.EnableShutdownSchedulerToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableShutdownSchedulerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.EnableShutdownSchedulerToolStripMenuItem.Name = "EnableShutdownSchedulerToolStripMenuItem"
        Me.EnableShutdownSchedulerToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EnableShutdownSchedulerToolStripMenuItem.Text = "Shutdown Scheduler Enabled"
        '
        'ShutdownSchedulerClockToolStripMenuItem
        '
        Me.ShutdownSchedulerClockToolStripMenuItem.Checked = True
        Me.ShutdownSchedulerClockToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShutdownSchedulerClockToolStripMenuItem.Name = "ShutdownSchedulerClockToolStripMenuItem"
        Me.ShutdownSchedulerClockToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ShutdownSchedulerClockToolStripMenuItem.Text = "Shutdown Scheduler Clock"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(226, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem15.Text = "Smart RAM Control"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(226, 6)
        '
        'SharedNotesToolStripMenuItem
        '
        Me.SharedNotesToolStripMenuItem.Name = "SharedNotesToolStripMenuItem"
        Me.SharedNotesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SharedNotesToolStripMenuItem.Text = "Shared Notes"
        '
        'NewNoteToolStripMenuItem
        '
        Me.NewNoteToolStripMenuItem.Name = "NewNoteToolStripMenuItem"
        Me.NewNoteToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.NewNoteToolStripMenuItem.Text = "Create New Note"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.ForeColor = System.Drawing.Color.DimGray
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(226, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDown = Me.ContextMenuStrip4
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem16.Text = "CD Tray Options"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.BackColor = System.Drawing.Color.PowderBlue
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripSeparator13, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.CDTrayControlConfigureToolStripMenuItem, Me.ToolStripSeparator11, Me.ToolStripMenuItem22})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip4.OwnerItem = Me.ToolStripMenuItem16
        Me.ContextMenuStrip4.ShowImageMargin = False
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(188, 126)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem17.Text = "CD Tray Control"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripMenuItem20.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem20.Text = "CD Tray Settings"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem21.Text = "CD Tray Direct Actions"
        '
        'CDTrayControlConfigureToolStripMenuItem
        '
        Me.CDTrayControlConfigureToolStripMenuItem.Name = "CDTrayControlConfigureToolStripMenuItem"
        Me.CDTrayControlConfigureToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CDTrayControlConfigureToolStripMenuItem.Text = "CD Tray Control Configure"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem22.Text = "CD Tray Icon"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(226, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem3.Text = "Shutdown Scheduler Calendar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(226, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDown = Me.ContextMenuStrip2
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem1.Text = "Direct Actions"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.BackColor = System.Drawing.Color.PowderBlue
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.RestartToolStripMenuItem1, Me.LogOffToolStripMenuItem1, Me.HibernateToolStripMenuItem, Me.StandbyToolStripMenuItem, Me.ToolStripMenuItem11})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.OwnerItem = Me.ToolStripMenuItem1
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(141, 136)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem2.Text = "Shutdown"
        '
        'RestartToolStripMenuItem1
        '
        Me.RestartToolStripMenuItem1.Name = "RestartToolStripMenuItem1"
        Me.RestartToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.RestartToolStripMenuItem1.Text = "Restart"
        '
        'LogOffToolStripMenuItem1
        '
        Me.LogOffToolStripMenuItem1.Name = "LogOffToolStripMenuItem1"
        Me.LogOffToolStripMenuItem1.Size = New System.Drawing.Size(140, 22)
        Me.LogOffToolStripMenuItem1.Text = "Log Off"
        '
        'HibernateToolStripMenuItem
        '
        Me.HibernateToolStripMenuItem.Name = "HibernateToolStripMenuItem"
        Me.HibernateToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.HibernateToolStripMenuItem.Text = "Hibernate"
        '
        'StandbyToolStripMenuItem
        '
        Me.StandbyToolStripMenuItem.Name = "StandbyToolStripMenuItem"
        Me.StandbyToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.StandbyToolStripMenuItem.Text = "Standby"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(140, 22)
        Me.ToolStripMenuItem11.Text = "Turn Off Monitor"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDown = Me.ContextMenuStrip3
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem4.Text = "External Tools"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.BackColor = System.Drawing.Color.PowderBlue
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip3.OwnerItem = Me.ToolStripMenuItem4
        Me.ContextMenuStrip3.ShowImageMargin = False
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(205, 158)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem13.Text = "MS Task Manager"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem14.Text = "MS Display Properties"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem6.Text = "MS Power Options"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem7.Text = "MS Remote Shutdown"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem8.Text = "MS Command Prompt"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem9.Text = "Windows Volume Control"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItem5.Text = "Shutdown Scheduler Calendar"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem12.Text = "Turn Off Monitor"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(226, 6)
        '
        'CheckUpdatesToolStripMenuItem
        '
        Me.CheckUpdatesToolStripMenuItem.Name = "CheckUpdatesToolStripMenuItem"
        Me.CheckUpdatesToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.CheckUpdatesToolStripMenuItem.Text = "Check Updates"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(226, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem18.Text = "Shortcuts List"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem19.Text = "Shortcuts Activation"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(226, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(229, 22)
        Me.ToolStripMenuItem10.Text = "Help (External)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(226, 6)
        '
        'ExitShutdownSchedulerToolStripMenuItem
        '
        Me.ExitShutdownSchedulerToolStripMenuItem.Name = "ExitShutdownSchedulerToolStripMenuItem"
        Me.ExitShutdownSchedulerToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ExitShutdownSchedulerToolStripMenuItem.Text = "Exit Shutdown Scheduler"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(226, 6)
        '
        'AboutShutdownSchedulerToolStripMenuItem
        '
        Me.AboutShutdownSchedulerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.AboutShutdownSchedulerToolStripMenuItem.Name = "AboutShutdownSchedulerToolStripMenuItem"
        Me.AboutShutdownSchedulerToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AboutShutdownSchedulerToolStripMenuItem.Text = "About Shutdown Scheduler"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "wav"
        Me.OpenFileDialog1.Filter = "Wav sound files (*.wav)|*.wav"
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.Title = "Select a sound file..."
        '
        'Timer3
        '
        Me.Timer3.Interval = 1500
        '
        'Timer5
        '
        Me.Timer5.Interval = 30000
        '
        'Timer6
        '
        Me.Timer6.Interval = 60000
        '
        'Timer7
        '
        Me.Timer7.Interval = 60000
        '
        'Timer8
        '
        Me.Timer8.Interval = 30000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.RestoreDirectory = True
        Me.OpenFileDialog2.Title = "Select the file or program to add in the list..."
        '
        'PerformanceCounter1
        '
        Me.PerformanceCounter1.CategoryName = "Processor"
        Me.PerformanceCounter1.CounterName = "% Processor Time"
        Me.PerformanceCounter1.InstanceName = "_Total"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'Timer9
        '
        Me.Timer9.Interval = 1000
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.IncludeSubdirectories = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select the data location..."
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(64, 64)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "txt"
        Me.SaveFileDialog1.Filter = "txt files (*.txt)|*.txt"
        Me.SaveFileDialog1.RestoreDirectory = True
        '
        'ImageCollection3
        '
        Me.ImageCollection3.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageCollection3.ImageStream = CType(resources.GetObject("ImageCollection3.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'Timer10
        '
        Me.Timer10.Interval = 500
        '
        'CheckEdit70
        '
        Me.CheckEdit70.EditValue = True
        Me.CheckEdit70.Location = New System.Drawing.Point(8, 18)
        Me.CheckEdit70.Name = "CheckEdit70"
        Me.CheckEdit70.Properties.AllowFocused = False
        Me.CheckEdit70.Properties.Caption = "System Tray Icon Visible"
        Me.CheckEdit70.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit70.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit70.Size = New System.Drawing.Size(146, 18)
        Me.CheckEdit70.TabIndex = 80
        Me.CheckEdit70.TabStop = False
        '
        'CheckEdit71
        '
        Me.CheckEdit71.EditValue = True
        Me.CheckEdit71.Location = New System.Drawing.Point(8, 66)
        Me.CheckEdit71.Name = "CheckEdit71"
        Me.CheckEdit71.Properties.AllowFocused = False
        Me.CheckEdit71.Properties.Caption = "Default Icon"
        Me.CheckEdit71.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit71.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit71.Size = New System.Drawing.Size(88, 18)
        Me.CheckEdit71.TabIndex = 72
        Me.CheckEdit71.TabStop = False
        '
        'CheckEdit72
        '
        Me.CheckEdit72.EditValue = True
        Me.CheckEdit72.Location = New System.Drawing.Point(8, 42)
        Me.CheckEdit72.Name = "CheckEdit72"
        Me.CheckEdit72.Properties.AllowFocused = False
        Me.CheckEdit72.Properties.Caption = "Animate Icon"
        Me.CheckEdit72.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit72.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit72.Size = New System.Drawing.Size(88, 18)
        Me.CheckEdit72.TabIndex = 76
        Me.CheckEdit72.TabStop = False
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.EditValue = "Gray Recycle"
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(8, 89)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.AllowFocused = False
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Properties.Items.AddRange(New Object() {"Gray Recycle", "Orange Psycho", "Gray Line", "Rounded Blue", "Double Arrow", "Rolling Psycho", "Axaballs", "Psycho Star", "Blue Earth", "Red Squared and Arrows", "Colored Pie", "Silver Ring", "White Zone", "Crossing White Zones", "Psycho Circle", "Transred", "Turning Lines"})
        Me.ComboBoxEdit18.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit18.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit18.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(217, 20)
        Me.ComboBoxEdit18.TabIndex = 73
        Me.ComboBoxEdit18.TabStop = False
        '
        'PictureEdit12
        '
        Me.PictureEdit12.Location = New System.Drawing.Point(171, 18)
        Me.PictureEdit12.Name = "PictureEdit12"
        Me.PictureEdit12.Properties.AllowFocused = False
        Me.PictureEdit12.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit12.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit12.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit12.Properties.NullText = " "
        Me.PictureEdit12.Properties.ReadOnly = True
        Me.PictureEdit12.Properties.ShowMenu = False
        Me.PictureEdit12.Size = New System.Drawing.Size(50, 50)
        Me.PictureEdit12.TabIndex = 75
        '
        'NotifyIcon2
        '
        Me.NotifyIcon2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon2.Icon = CType(resources.GetObject("NotifyIcon2.Icon"), System.Drawing.Icon)
        Me.NotifyIcon2.Text = "TalriNo.be Shutdown Scheduler" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click to turn off monitor"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.FileName = "OpenFileDialog4"
        Me.OpenFileDialog4.Title = "Select an icon to use..."
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'Timer12
        '
        Me.Timer12.Interval = 1000
        '
        'TimerLogsSec
        '
        Me.TimerLogsSec.Interval = 1000
        '
        'TimerIniRam
        '
        Me.TimerIniRam.Interval = 5000
        '
        'NotifyIcon3
        '
        Me.NotifyIcon3.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon3.BalloonTipText = resources.GetString("NotifyIcon3.BalloonTipText")
        Me.NotifyIcon3.BalloonTipTitle = "CD Tray Control"
        Me.NotifyIcon3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon3.Icon = CType(resources.GetObject("NotifyIcon3.Icon"), System.Drawing.Icon)
        Me.NotifyIcon3.Text = "TalriNo.be Shutdown Scheduler" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CD Tray Control"
        '
        'TimerCD
        '
        Me.TimerCD.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 429)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Shutdown Scheduler"
        Me.TopMost = True
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl24.ResumeLayout(False)
        CType(Me.PictureEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PanelControl38, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl38.ResumeLayout(False)
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl15.ResumeLayout(False)
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl14.ResumeLayout(False)
        Me.PanelControl14.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.ComboBoxEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl56, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl56.ResumeLayout(False)
        CType(Me.PanelControl62, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl62.ResumeLayout(False)
        Me.PanelControl62.PerformLayout()
        CType(Me.PanelControl63, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl63.ResumeLayout(False)
        Me.PanelControl63.PerformLayout()
        CType(Me.PanelControl58, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl58.ResumeLayout(False)
        Me.PanelControl58.PerformLayout()
        CType(Me.PanelControl64, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl64.ResumeLayout(False)
        CType(Me.PanelControl65, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl65.ResumeLayout(False)
        CType(Me.CheckEdit97.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit93.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit94.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit95.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl61, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl61.ResumeLayout(False)
        CType(Me.PanelControl57, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl57.ResumeLayout(False)
        Me.PanelControl57.PerformLayout()
        CType(Me.PanelControl44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl44.ResumeLayout(False)
        CType(Me.PanelControl50, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl50.ResumeLayout(False)
        Me.PanelControl50.PerformLayout()
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit78.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl48.ResumeLayout(False)
        CType(Me.ComboBoxEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl46.ResumeLayout(False)
        CType(Me.PanelControl45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl45.ResumeLayout(False)
        CType(Me.PanelControl47, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl47.ResumeLayout(False)
        CType(Me.ProgressBarControl10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl49, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl49.ResumeLayout(False)
        CType(Me.ProgressBarControl12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit76.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit77.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit79.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl22.ResumeLayout(False)
        CType(Me.PanelControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl39.ResumeLayout(False)
        CType(Me.CheckEdit64.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit63.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit58.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl20.ResumeLayout(False)
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl19.ResumeLayout(False)
        CType(Me.ProgressBarControl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl18.ResumeLayout(False)
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl21.ResumeLayout(False)
        Me.PanelControl21.PerformLayout()
        CType(Me.CheckEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage9.ResumeLayout(False)
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListBoxControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl54, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl54.ResumeLayout(False)
        Me.PanelControl54.PerformLayout()
        CType(Me.CheckEdit96.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl60, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl60.ResumeLayout(False)
        CType(Me.ProgressBarControl11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl55, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl55.ResumeLayout(False)
        Me.PanelControl55.PerformLayout()
        CType(Me.CheckedListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit86.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit83.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl52, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl52.ResumeLayout(False)
        Me.PanelControl52.PerformLayout()
        CType(Me.PanelControl59, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl59.ResumeLayout(False)
        CType(Me.CheckEdit92.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit81.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit91.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit90.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit84.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit85.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit89.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit87.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit88.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit82.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl53, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl53.ResumeLayout(False)
        CType(Me.CheckEdit80.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDrive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.PanelControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl36.ResumeLayout(False)
        Me.PanelControl36.PerformLayout()
        CType(Me.PanelControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl37.ResumeLayout(False)
        CType(Me.PictureEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl35.ResumeLayout(False)
        Me.PanelControl35.PerformLayout()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit48.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit47.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl34, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
