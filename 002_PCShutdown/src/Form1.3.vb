Imports System.DirectoryServices

Imports System.Net.Sockets
Imports System.Collections.Generic
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.ServiceProcess
Imports System.Management
Imports Microsoft.Win32
Imports System.Threading
Imports System.Security.AccessControl
Imports System.Drawing.Drawing2D

Partial Public Class Form1

    Inherits System.Windows.Forms.Form


    'Metodo che inizializza PC_Shutdown.Form1
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.PanelControl63.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl63.Controls.Add(Me.Label152)
        Me.PanelControl63.Controls.Add(Me.Label169)
        Me.PanelControl63.Controls.Add(Me.Label170)
        Me.PanelControl63.Controls.Add(Me.Label171)
        Me.PanelControl63.Controls.Add(Me.Label176)
        Me.PanelControl63.Controls.Add(Me.Label177)
        Me.PanelControl63.Controls.Add(Me.Label178)
        Me.PanelControl63.Controls.Add(Me.Label189)
        Me.PanelControl63.Controls.Add(Me.Label191)
        Me.PanelControl63.Enabled = False
        Me.PanelControl63.Location = New System.Drawing.Point(6, 190)
        Me.PanelControl63.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl63.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl63.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl63.Name = "PanelControl63"
        Me.PanelControl63.Size = New System.Drawing.Size(306, 94)
        Me.PanelControl63.TabIndex = 101
        Me.PanelControl63.Text = "PanelControl63"
        'Label152
        Me.Label152.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label152.Location = New System.Drawing.Point(6, 5)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(294, 13)
        Me.Label152.TabIndex = 15
        Me.Label152.Text = "Selected CD Trays Shortcuts"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label169
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(207, 71)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(93, 13)
        Me.Label169.TabIndex = 12
        Me.Label169.Text = "Ctrl + Alt + F12"
        'Label170
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(13, 71)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(107, 13)
        Me.Label170.TabIndex = 11
        Me.Label170.Text = "Selected CD Tray #4"
        'Label171
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(207, 56)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(93, 13)
        Me.Label171.TabIndex = 10
        Me.Label171.Text = "Ctrl + Alt + F11"
        'Label176
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(13, 56)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(107, 13)
        Me.Label176.TabIndex = 9
        Me.Label176.Text = "Selected CD Tray #3"
        'Label177
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(207, 41)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(93, 13)
        Me.Label177.TabIndex = 8
        Me.Label177.Text = "Ctrl + Alt + F10"
        'Label178
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(13, 41)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(107, 13)
        Me.Label178.TabIndex = 7
        Me.Label178.Text = "Selected CD Tray #2"
        'Label189
        Me.Label189.AutoSize = True
        Me.Label189.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label189.Location = New System.Drawing.Point(207, 26)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(86, 13)
        Me.Label189.TabIndex = 6
        Me.Label189.Text = "Ctrl + Alt + F9"
        'Label191
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(13, 26)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(107, 13)
        Me.Label191.TabIndex = 5
        Me.Label191.Text = "Selected CD Tray #1"
        'SimpleButton90
        Me.SimpleButton90.AllowFocus = False
        Me.SimpleButton90.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton90.Location = New System.Drawing.Point(193, 290)
        Me.SimpleButton90.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton90.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton90.Name = "SimpleButton90"
        Me.SimpleButton90.Size = New System.Drawing.Size(119, 20)
        Me.SimpleButton90.TabIndex = 101
        Me.SimpleButton90.TabStop = False
        Me.SimpleButton90.Text = "System Shortcuts"
        'PanelControl58
        Me.PanelControl58.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl58.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl58.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl58.Appearance.Options.UseBackColor = True
        Me.PanelControl58.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl58.Controls.Add(Me.Label179)
        Me.PanelControl58.Controls.Add(Me.Label147)
        Me.PanelControl58.Controls.Add(Me.Label148)
        Me.PanelControl58.Controls.Add(Me.Label149)
        Me.PanelControl58.Controls.Add(Me.Label150)
        Me.PanelControl58.Enabled = False
        Me.PanelControl58.Location = New System.Drawing.Point(6, 6)
        Me.PanelControl58.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl58.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl58.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl58.Name = "PanelControl58"
        Me.PanelControl58.Size = New System.Drawing.Size(306, 61)
        Me.PanelControl58.TabIndex = 99
        Me.PanelControl58.Text = "PanelControl58"
        'Label179
        Me.Label179.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.Location = New System.Drawing.Point(6, 5)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(294, 13)
        Me.Label179.TabIndex = 15
        Me.Label179.Text = "Shutdown Scheduler Shortcuts"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label147
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(13, 26)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(166, 13)
        Me.Label147.TabIndex = 0
        Me.Label147.Text = "Shutdown Scheduler Main Screen"
        'Label148
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(13, 41)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(193, 13)
        Me.Label148.TabIndex = 1
        Me.Label148.Text = "Show / Hide Shutdown Scheduler Clock"
        'Label149
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(207, 26)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(80, 13)
        Me.Label149.TabIndex = 2
        Me.Label149.Text = "Ctrl + Alt + S"
        'Label150
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(207, 41)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(80, 13)
        Me.Label150.TabIndex = 3
        Me.Label150.Text = "Ctrl + Alt + C"
        'PanelControl64
        Me.PanelControl64.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl64.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl64.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl64.Appearance.Options.UseBackColor = True
        Me.PanelControl64.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl64.Controls.Add(Me.SimpleButton93)
        Me.PanelControl64.Controls.Add(Me.Label151)
        Me.PanelControl64.Controls.Add(Me.PanelControl65)
        Me.PanelControl64.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl64.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl64.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl64.Name = "PanelControl64"
        Me.PanelControl64.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl64.TabIndex = 104
        Me.PanelControl64.Text = "PanelControl64"
        Me.PanelControl64.Visible = False
        'SimpleButton93
        Me.SimpleButton93.AllowFocus = False
        Me.SimpleButton93.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton93.Location = New System.Drawing.Point(6, 290)
        Me.SimpleButton93.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton93.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton93.Name = "SimpleButton93"
        Me.SimpleButton93.Size = New System.Drawing.Size(306, 20)
        Me.SimpleButton93.TabIndex = 106
        Me.SimpleButton93.TabStop = False
        Me.SimpleButton93.Text = "View associated shortcuts"
        'Label151
        Me.Label151.ForeColor = System.Drawing.Color.DimGray
        Me.Label151.Location = New System.Drawing.Point(6, 159)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(306, 128)
        Me.Label151.TabIndex = 105
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PanelControl65
        Me.PanelControl65.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl65.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl65.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl65.Appearance.Options.UseBackColor = True
        Me.PanelControl65.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl65.Controls.Add(Me.Label198)
        Me.PanelControl65.Controls.Add(Me.CheckEdit97)
        Me.PanelControl65.Controls.Add(Me.CheckEdit93)
        Me.PanelControl65.Controls.Add(Me.CheckEdit94)
        Me.PanelControl65.Controls.Add(Me.CheckEdit95)
        Me.PanelControl65.Location = New System.Drawing.Point(6, 6)
        Me.PanelControl65.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl65.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl65.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl65.Name = "PanelControl65"
        Me.PanelControl65.Size = New System.Drawing.Size(306, 150)
        Me.PanelControl65.TabIndex = 104
        Me.PanelControl65.Text = "PanelControl65"
        'Label198
        Me.Label198.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label198.Location = New System.Drawing.Point(6, 9)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(294, 13)
        Me.Label198.TabIndex = 4
        Me.Label198.Text = "Shortcuts Activation Center"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'CheckEdit97
        Me.CheckEdit97.EditValue = True
        Me.CheckEdit97.Location = New System.Drawing.Point(6, 84)
        Me.CheckEdit97.Name = "CheckEdit97"
        Me.CheckEdit97.Properties.AllowFocused = False
        Me.CheckEdit97.Properties.Caption = "Enable Open / Close selected CD Trays Shortcuts"
        Me.CheckEdit97.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit97.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit97.Size = New System.Drawing.Size(270, 18)
        Me.CheckEdit97.TabIndex = 103
        Me.CheckEdit97.TabStop = False
        'CheckEdit93
        Me.CheckEdit93.EditValue = True
        Me.CheckEdit93.Location = New System.Drawing.Point(6, 108)
        Me.CheckEdit93.Name = "CheckEdit93"
        Me.CheckEdit93.Properties.AllowFocused = False
        Me.CheckEdit93.Properties.Caption = "Enable System Shortcuts"
        Me.CheckEdit93.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit93.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit93.Size = New System.Drawing.Size(144, 18)
        Me.CheckEdit93.TabIndex = 59
        Me.CheckEdit93.TabStop = False
        'CheckEdit94
        Me.CheckEdit94.EditValue = True
        Me.CheckEdit94.Location = New System.Drawing.Point(6, 36)
        Me.CheckEdit94.Name = "CheckEdit94"
        Me.CheckEdit94.Properties.AllowFocused = False
        Me.CheckEdit94.Properties.Caption = "Enable Shutdown Scheduler Shortcuts"
        Me.CheckEdit94.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit94.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit94.Size = New System.Drawing.Size(205, 18)
        Me.CheckEdit94.TabIndex = 100
        Me.CheckEdit94.TabStop = False
        'CheckEdit95
        Me.CheckEdit95.EditValue = True
        Me.CheckEdit95.Location = New System.Drawing.Point(6, 60)
        Me.CheckEdit95.Name = "CheckEdit95"
        Me.CheckEdit95.Properties.AllowFocused = False
        Me.CheckEdit95.Properties.Caption = "Enable CD Tray Shortcuts"
        Me.CheckEdit95.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit95.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit95.Size = New System.Drawing.Size(144, 18)
        Me.CheckEdit95.TabIndex = 102
        Me.CheckEdit95.TabStop = False
        'PanelControl61
        Me.PanelControl61.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl61.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl61.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl61.Appearance.Options.UseBackColor = True
        Me.PanelControl61.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl61.Controls.Add(Me.SimpleButton91)
        Me.PanelControl61.Controls.Add(Me.SimpleButton89)
        Me.PanelControl61.Controls.Add(Me.PanelControl57)
        Me.PanelControl61.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl61.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl61.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl61.Name = "PanelControl61"
        Me.PanelControl61.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl61.TabIndex = 98
        Me.PanelControl61.Text = "PanelControl61"
        Me.PanelControl61.Visible = False
        'SimpleButton91
        Me.SimpleButton91.AllowFocus = False
        Me.SimpleButton91.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton91.Location = New System.Drawing.Point(6, 290)
        Me.SimpleButton91.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton91.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton91.Name = "SimpleButton91"
        Me.SimpleButton91.Size = New System.Drawing.Size(181, 20)
        Me.SimpleButton91.TabIndex = 100
        Me.SimpleButton91.TabStop = False
        Me.SimpleButton91.Text = "Shortcuts Activation Center"
        'SimpleButton89
        Me.SimpleButton89.AllowFocus = False
        Me.SimpleButton89.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton89.Location = New System.Drawing.Point(193, 290)
        Me.SimpleButton89.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton89.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton89.Name = "SimpleButton89"
        Me.SimpleButton89.Size = New System.Drawing.Size(119, 20)
        Me.SimpleButton89.TabIndex = 99
        Me.SimpleButton89.TabStop = False
        Me.SimpleButton89.Text = "Default Shortcuts"
        'PanelControl57
        Me.PanelControl57.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl57.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl57.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl57.Appearance.Options.UseBackColor = True
        Me.PanelControl57.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl57.Controls.Add(Me.Label165)
        Me.PanelControl57.Controls.Add(Me.Label166)
        Me.PanelControl57.Controls.Add(Me.Label163)
        Me.PanelControl57.Controls.Add(Me.Label164)
        Me.PanelControl57.Controls.Add(Me.Label161)
        Me.PanelControl57.Controls.Add(Me.Label162)
        Me.PanelControl57.Controls.Add(Me.Label154)
        Me.PanelControl57.Controls.Add(Me.Label155)
        Me.PanelControl57.Controls.Add(Me.Label156)
        Me.PanelControl57.Controls.Add(Me.Label157)
        Me.PanelControl57.Controls.Add(Me.Label158)
        Me.PanelControl57.Controls.Add(Me.Label159)
        Me.PanelControl57.Controls.Add(Me.Label160)
        Me.PanelControl57.Enabled = False
        Me.PanelControl57.Location = New System.Drawing.Point(6, 6)
        Me.PanelControl57.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl57.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl57.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl57.Name = "PanelControl57"
        Me.PanelControl57.Size = New System.Drawing.Size(306, 278)
        Me.PanelControl57.TabIndex = 98
        Me.PanelControl57.Text = "PanelControl57"
        'Label165
        Me.Label165.AutoSize = True
        Me.Label165.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label165.Location = New System.Drawing.Point(211, 109)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(83, 13)
        Me.Label165.TabIndex = 12
        Me.Label165.Text = "Ctrl + Alt + M"
        'Label166
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(13, 109)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(87, 13)
        Me.Label166.TabIndex = 11
        Me.Label166.Text = "Turn Off Monitor"
        'Label163
        Me.Label163.AutoSize = True
        Me.Label163.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label163.Location = New System.Drawing.Point(211, 94)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(80, 13)
        Me.Label163.TabIndex = 10
        Me.Label163.Text = "Ctrl + Alt + B"
        'Label164
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(13, 94)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(77, 13)
        Me.Label164.TabIndex = 9
        Me.Label164.Text = "Start Stand By"
        'Label161
        Me.Label161.AutoSize = True
        Me.Label161.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label161.Location = New System.Drawing.Point(211, 79)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(81, 13)
        Me.Label161.TabIndex = 8
        Me.Label161.Text = "Ctrl + Alt + H"
        'Label162
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(13, 79)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(89, 13)
        Me.Label162.TabIndex = 7
        Me.Label162.Text = "Start Hibernation"
        'Label154
        Me.Label154.AutoSize = True
        Me.Label154.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label154.Location = New System.Drawing.Point(211, 64)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(79, 13)
        Me.Label154.TabIndex = 6
        Me.Label154.Text = "Ctrl + Alt + L"
        'Label155
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(13, 64)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(43, 13)
        Me.Label155.TabIndex = 5
        Me.Label155.Text = "Log Off"
        'Label156
        Me.Label156.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label156.Location = New System.Drawing.Point(6, 9)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(294, 13)
        Me.Label156.TabIndex = 4
        Me.Label156.Text = "System Shortcuts"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label157
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(211, 49)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(81, 13)
        Me.Label157.TabIndex = 3
        Me.Label157.Text = "Ctrl + Alt + R"
        'Label158
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(211, 34)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(81, 13)
        Me.Label158.TabIndex = 2
        Me.Label158.Text = "Ctrl + Alt + O"
        'Label159
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(13, 49)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(93, 13)
        Me.Label159.TabIndex = 1
        Me.Label159.Text = "Restart Computer"
        'Label160
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(13, 34)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(98, 13)
        Me.Label160.TabIndex = 0
        Me.Label160.Text = "Turn Off Computer"
        'PanelControl44
        Me.PanelControl44.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl44.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl44.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl44.Appearance.Options.UseBackColor = True
        Me.PanelControl44.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl44.Controls.Add(Me.PanelControl50)
        Me.PanelControl44.Controls.Add(Me.PanelControl48)
        Me.PanelControl44.Controls.Add(Me.ComboBoxEdit20)
        Me.PanelControl44.Controls.Add(Me.SpinEdit10)
        Me.PanelControl44.Controls.Add(Me.SimpleButton73)
        Me.PanelControl44.Controls.Add(Me.PanelControl46)
        Me.PanelControl44.Controls.Add(Me.PanelControl45)
        Me.PanelControl44.Controls.Add(Me.CheckEdit76)
        Me.PanelControl44.Controls.Add(Me.CheckEdit77)
        Me.PanelControl44.Controls.Add(Me.CheckEdit79)
        Me.PanelControl44.Controls.Add(Me.Label133)
        Me.PanelControl44.Controls.Add(Me.SimpleButton74)
        Me.PanelControl44.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl44.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl44.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl44.Name = "PanelControl44"
        Me.PanelControl44.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl44.TabIndex = 96
        Me.PanelControl44.Text = "PanelControl44"
        Me.PanelControl44.Visible = False
        'PanelControl50
        Me.PanelControl50.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl50.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelControl50.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl50.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl50.Appearance.Options.UseBackColor = True
        Me.PanelControl50.Appearance.Options.UseBorderColor = True
        Me.PanelControl50.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl50.Controls.Add(Me.Label140)
        Me.PanelControl50.Controls.Add(Me.ComboBoxEdit21)
        Me.PanelControl50.Controls.Add(Me.CheckEdit78)
        Me.PanelControl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelControl50.Location = New System.Drawing.Point(154, 6)
        Me.PanelControl50.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl50.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl50.Name = "PanelControl50"
        Me.PanelControl50.Size = New System.Drawing.Size(158, 61)
        Me.PanelControl50.TabIndex = 110
        Me.PanelControl50.Text = "PanelControl50"
        'Label140
        Me.Label140.AutoSize = True
        Me.Label140.BackColor = System.Drawing.Color.Transparent
        Me.Label140.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Black
        Me.Label140.Location = New System.Drawing.Point(85, 45)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(69, 10)
        Me.Label140.TabIndex = 107
        Me.Label140.Text = "(*) Recommended"
        'ComboBoxEdit21
        Me.ComboBoxEdit21.EditValue = "Normal"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(6, 35)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.AllowFocused = False
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Properties.Items.AddRange(New Object() {"High", "Normal", "Low"})
        Me.ComboBoxEdit21.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit21.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit21.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(74, 20)
        Me.ComboBoxEdit21.TabIndex = 108
        Me.ComboBoxEdit21.TabStop = False
        'CheckEdit78
        Me.CheckEdit78.EditValue = True
        Me.CheckEdit78.Location = New System.Drawing.Point(6, 10)
        Me.CheckEdit78.Name = "CheckEdit78"
        Me.CheckEdit78.Properties.AllowFocused = False
        Me.CheckEdit78.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit78.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit78.Properties.Caption = "Smart RAM Control (*)"
        Me.CheckEdit78.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit78.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit78.Size = New System.Drawing.Size(152, 18)
        Me.CheckEdit78.TabIndex = 106
        Me.CheckEdit78.TabStop = False
        'PanelControl48
        Me.PanelControl48.Appearance.BackColor = System.Drawing.Color.Silver
        Me.PanelControl48.Appearance.BackColor2 = System.Drawing.Color.DimGray
        Me.PanelControl48.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl48.Appearance.Options.UseBackColor = True
        Me.PanelControl48.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl48.Controls.Add(Me.Label134)
        Me.PanelControl48.Location = New System.Drawing.Point(154, 122)
        Me.PanelControl48.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl48.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl48.Name = "PanelControl48"
        Me.PanelControl48.Size = New System.Drawing.Size(158, 46)
        Me.PanelControl48.TabIndex = 105
        Me.PanelControl48.Text = "PanelControl48"
        'Label134
        Me.Label134.AutoEllipsis = True
        Me.Label134.BackColor = System.Drawing.Color.Transparent
        Me.Label134.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label134.ForeColor = System.Drawing.Color.DimGray
        Me.Label134.Location = New System.Drawing.Point(3, 3)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(152, 40)
        Me.Label134.TabIndex = 106
        Me.Label134.Text = "Option disabled"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'ComboBoxEdit20
        Me.ComboBoxEdit20.EditValue = "7 - Normal action"
        Me.ComboBoxEdit20.Location = New System.Drawing.Point(6, 85)
        Me.ComboBoxEdit20.Name = "ComboBoxEdit20"
        Me.ComboBoxEdit20.Properties.AllowFocused = False
        Me.ComboBoxEdit20.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit20.Properties.Items.AddRange(New Object() {"10 - Extreme action", "9", "8", "7 - Normal action", "6", "5", "4 - Low action", "3", "2", "1 - Minimal action"})
        Me.ComboBoxEdit20.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit20.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit20.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit20.Size = New System.Drawing.Size(142, 20)
        Me.ComboBoxEdit20.TabIndex = 70
        Me.ComboBoxEdit20.TabStop = False
        'SpinEdit10
        Me.SpinEdit10.EditValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SpinEdit10.Location = New System.Drawing.Point(154, 85)
        Me.SpinEdit10.Name = "SpinEdit10"
        Me.SpinEdit10.Properties.AllowFocused = False
        Me.SpinEdit10.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.SpinEdit10.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit10.Properties.Mask.EditMask = "N00"
        Me.SpinEdit10.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.SpinEdit10.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SpinEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SpinEdit10.Size = New System.Drawing.Size(56, 20)
        Me.SpinEdit10.TabIndex = 38
        Me.SpinEdit10.TabStop = False
        'SimpleButton73
        Me.SimpleButton73.AllowFocus = False
        Me.SimpleButton73.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton73.Location = New System.Drawing.Point(6, 122)
        Me.SimpleButton73.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton73.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton73.Name = "SimpleButton73"
        Me.SimpleButton73.Size = New System.Drawing.Size(142, 20)
        Me.SimpleButton73.TabIndex = 104
        Me.SimpleButton73.TabStop = False
        Me.SimpleButton73.Text = "Free RAM now"
        'PanelControl46
        Me.PanelControl46.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl46.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl46.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl46.Appearance.Options.UseBackColor = True
        Me.PanelControl46.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl46.Controls.Add(Me.Label131)
        Me.PanelControl46.Location = New System.Drawing.Point(6, 174)
        Me.PanelControl46.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl46.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl46.Name = "PanelControl46"
        Me.PanelControl46.Size = New System.Drawing.Size(306, 136)
        Me.PanelControl46.TabIndex = 103
        Me.PanelControl46.Text = "PanelControl46"
        Me.PanelControl46.Visible = False
        'Label131
        Me.Label131.AutoEllipsis = True
        Me.Label131.ForeColor = System.Drawing.Color.Crimson
        Me.Label131.Location = New System.Drawing.Point(42, 30)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(222, 76)
        Me.Label131.TabIndex = 71
        Me.Label131.Text = "The Shutdown Scheduler RAM Usage is not available under Windows Vista"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PanelControl45
        Me.PanelControl45.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl45.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl45.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl45.Appearance.Options.UseBackColor = True
        Me.PanelControl45.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl45.Controls.Add(Me.Label132)
        Me.PanelControl45.Controls.Add(Me.Label135)
        Me.PanelControl45.Controls.Add(Me.PanelControl47)
        Me.PanelControl45.Controls.Add(Me.Label138)
        Me.PanelControl45.Controls.Add(Me.PanelControl49)
        Me.PanelControl45.Location = New System.Drawing.Point(6, 174)
        Me.PanelControl45.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl45.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl45.Name = "PanelControl45"
        Me.PanelControl45.Size = New System.Drawing.Size(306, 136)
        Me.PanelControl45.TabIndex = 102
        Me.PanelControl45.Text = "PanelControl45"
        'Label132
        Me.Label132.BackColor = System.Drawing.Color.Transparent
        Me.Label132.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.DimGray
        Me.Label132.Location = New System.Drawing.Point(124, 7)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(176, 38)
        Me.Label132.TabIndex = 105
        Me.Label132.Text = "Real time RAM usage"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label135
        Me.Label135.BackColor = System.Drawing.Color.Transparent
        Me.Label135.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.DimGray
        Me.Label135.Location = New System.Drawing.Point(6, 96)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(288, 36)
        Me.Label135.TabIndex = 104
        Me.Label135.Text = "---"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PanelControl47
        Me.PanelControl47.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl47.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl47.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl47.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl47.Appearance.Options.UseBackColor = True
        Me.PanelControl47.Appearance.Options.UseBorderColor = True
        Me.PanelControl47.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl47.Controls.Add(Me.ProgressBarControl10)
        Me.PanelControl47.Controls.Add(Me.Label136)
        Me.PanelControl47.Location = New System.Drawing.Point(6, 51)
        Me.PanelControl47.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl47.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl47.Name = "PanelControl47"
        Me.PanelControl47.Size = New System.Drawing.Size(112, 38)
        Me.PanelControl47.TabIndex = 103
        Me.PanelControl47.Text = "PanelControl47"
        'ProgressBarControl10
        Me.ProgressBarControl10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl10.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl10.Name = "ProgressBarControl10"
        Me.ProgressBarControl10.Properties.AllowFocused = False
        Me.ProgressBarControl10.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl10.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl10.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl10.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl10.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl10.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl10.Properties.EndColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl10.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl10.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl10.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl10.Properties.ReadOnly = True
        Me.ProgressBarControl10.Properties.ShowTitle = True
        Me.ProgressBarControl10.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl10.Size = New System.Drawing.Size(105, 13)
        Me.ProgressBarControl10.TabIndex = 82
        Me.ProgressBarControl10.TabStop = False
        'Label136
        Me.Label136.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label136.BackColor = System.Drawing.Color.Transparent
        Me.Label136.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.Black
        Me.Label136.Location = New System.Drawing.Point(4, 20)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(104, 15)
        Me.Label136.TabIndex = 84
        Me.Label136.Text = "---"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label138
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.ForeColor = System.Drawing.Color.DimGray
        Me.Label138.Location = New System.Drawing.Point(124, 51)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(176, 38)
        Me.Label138.TabIndex = 101
        Me.Label138.Text = "---"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    End Sub

End Class
