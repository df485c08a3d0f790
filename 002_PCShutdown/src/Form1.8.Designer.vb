Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(292, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(146, 13)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "Computer Name - IP Address"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.AllowFocus = False
        Me.SimpleButton11.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton11.Enabled = False
        Me.SimpleButton11.Location = New System.Drawing.Point(285, 76)
        Me.SimpleButton11.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(189, 20)
        Me.SimpleButton11.TabIndex = 46
        Me.SimpleButton11.TabStop = False
        Me.SimpleButton11.Text = "Add Computer"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(109, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 13)
        Me.Label29.TabIndex = 45
        Me.Label29.Text = "Computers"
        '
        'CheckedListBoxControl1
        '
        Me.CheckedListBoxControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.CheckedListBoxControl1.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.CheckedListBoxControl1.Appearance.Options.UseBackColor = True
        Me.CheckedListBoxControl1.Location = New System.Drawing.Point(102, 30)
        Me.CheckedListBoxControl1.LookAndFeel.SkinName = "iMaginary"
        Me.CheckedListBoxControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckedListBoxControl1.Name = "CheckedListBoxControl1"
        Me.CheckedListBoxControl1.Size = New System.Drawing.Size(177, 66)
        Me.CheckedListBoxControl1.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.CheckedListBoxControl1.TabIndex = 44
        Me.CheckedListBoxControl1.TabStop = False
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(285, 30)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.AllowFocused = False
        Me.TextEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit1.Size = New System.Drawing.Size(189, 20)
        Me.TextEdit1.TabIndex = 0
        Me.TextEdit1.TabStop = False
        '
        'SimpleButton10
        '
        Me.SimpleButton10.AllowFocus = False
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton10.Enabled = False
        Me.SimpleButton10.Location = New System.Drawing.Point(285, 269)
        Me.SimpleButton10.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(189, 20)
        Me.SimpleButton10.TabIndex = 42
        Me.SimpleButton10.TabStop = False
        Me.SimpleButton10.Text = "Send Action"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Location = New System.Drawing.Point(24, 162)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.AllowFocused = False
        Me.MemoEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.MemoEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CType(Me.MemoEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaxLength = 127
        Me.MemoEdit1.Size = New System.Drawing.Size(255, 66)
        Me.MemoEdit1.TabIndex = 41
        Me.MemoEdit1.TabStop = False
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.PageClient.ForeColor = System.Drawing.Color.Black
        Me.XtraTabPage3.Appearance.PageClient.Options.UseForeColor = True
        Me.XtraTabPage3.Controls.Add(Me.PanelControl11)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton87)
        Me.XtraTabPage3.Controls.Add(Me.lbl_BETA_VERSION_3)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl16)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl17)
        Me.XtraTabPage3.Controls.Add(Me.Label83)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton27)
        Me.XtraTabPage3.Controls.Add(Me.SimpleButton19)
        Me.XtraTabPage3.Controls.Add(Me.PictureEdit6)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage3.Controls.Add(Me.ListBoxControl1)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl6)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl25)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl7)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl9)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl23)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl12)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl13)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl32)
        Me.XtraTabPage3.Cursor = System.Windows.Forms.Cursors.Default
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(490, 329)
        Me.XtraTabPage3.Text = "Options"
        '
        'PanelControl11
        '
        Me.PanelControl11.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl11.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl11.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl11.Appearance.Options.UseBackColor = True
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl11.Controls.Add(Me.GroupBox1)
        Me.PanelControl11.Controls.Add(Me.SpinEdit11)
        Me.PanelControl11.Controls.Add(Me.Label168)
        Me.PanelControl11.Controls.Add(Me.Label153)
        Me.PanelControl11.Controls.Add(Me.CheckEdit69)
        Me.PanelControl11.Controls.Add(Me.SimpleButton60)
        Me.PanelControl11.Controls.Add(Me.CheckEdit25)
        Me.PanelControl11.Controls.Add(Me.Label38)
        Me.PanelControl11.Controls.Add(Me.CheckEdit12)
        Me.PanelControl11.Controls.Add(Me.CheckEdit15)
        Me.PanelControl11.Controls.Add(Me.GroupBox3)
        Me.PanelControl11.Controls.Add(Me.ComboBoxEdit12)
        Me.PanelControl11.Controls.Add(Me.Label81)
        Me.PanelControl11.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl11.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl11.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl11.TabIndex = 55
        Me.PanelControl11.Text = "PanelControl11"
        '
        'SpinEdit11
        '
        Me.SpinEdit11.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit11.Location = New System.Drawing.Point(161, 47)
        Me.SpinEdit11.Name = "SpinEdit11"
        Me.SpinEdit11.Properties.AllowFocused = False
        Me.SpinEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit11.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit11.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.SpinEdit11.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.SpinEdit11.Size = New System.Drawing.Size(45, 20)
        Me.SpinEdit11.TabIndex = 89
        Me.SpinEdit11.TabStop = False
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.ForeColor = System.Drawing.Color.Black
        Me.Label168.Location = New System.Drawing.Point(210, 50)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(23, 13)
        Me.Label168.TabIndex = 91
        Me.Label168.Text = "sec"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.ForeColor = System.Drawing.Color.Black
        Me.Label153.Location = New System.Drawing.Point(126, 50)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(34, 13)
        Me.Label153.TabIndex = 90
        Me.Label153.Text = "Delay"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.SimpleButton65)
        Me.GroupBox1.Controls.Add(Me.CheckEdit66)
        Me.GroupBox1.Controls.Add(Me.SimpleButton59)
        Me.GroupBox1.Controls.Add(Me.CheckEdit62)
        Me.GroupBox1.Controls.Add(Me.CheckEdit61)
        Me.GroupBox1.Controls.Add(Me.CheckEdit16)
        Me.GroupBox1.Controls.Add(Me.CheckEdit14)
        Me.GroupBox1.Controls.Add(Me.CheckEdit13)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 263)
        Me.GroupBox1.TabIndex = 77
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System tray direct actions"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckEdit75)
        Me.GroupBox2.Controls.Add(Me.Label125)
        Me.GroupBox2.Controls.Add(Me.SimpleButton66)
        Me.GroupBox2.Controls.Add(Me.Label124)
        Me.GroupBox2.Controls.Add(Me.ComboBoxEdit19)
        Me.GroupBox2.Controls.Add(Me.CheckEdit73)
        Me.GroupBox2.Controls.Add(Me.CheckEdit67)
        Me.GroupBox2.Controls.Add(Me.CheckEdit65)
        Me.GroupBox2.Controls.Add(Me.SpinEdit9)
        Me.GroupBox2.Controls.Add(Me.Label123)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(219, 174)
        Me.GroupBox2.TabIndex = 97
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Turn Off Monitor Options"
        Me.GroupBox2.Visible = False
        '
        'CheckEdit75
        '
        Me.CheckEdit75.EditValue = True
        Me.CheckEdit75.Location = New System.Drawing.Point(121, 77)
        Me.CheckEdit75.Name = "CheckEdit75"
        Me.CheckEdit75.Properties.AllowFocused = False
        Me.CheckEdit75.Properties.Caption = "Context Menu"
        Me.CheckEdit75.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit75.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit75.Size = New System.Drawing.Size(94, 18)
        Me.CheckEdit75.TabIndex = 96
        Me.CheckEdit75.TabStop = False
        '
        'Label125
        '
        Me.Label125.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(7, 155)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(205, 13)
        Me.Label125.TabIndex = 95
        Me.Label125.Text = "No Custom Icon Selected"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SimpleButton66
        '
        Me.SimpleButton66.AllowFocus = False
        Me.SimpleButton66.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton66.Location = New System.Drawing.Point(6, 129)
        Me.SimpleButton66.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton66.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton66.Name = "SimpleButton66"
        Me.SimpleButton66.Size = New System.Drawing.Size(207, 22)
        Me.SimpleButton66.TabIndex = 94
        Me.SimpleButton66.TabStop = False
        Me.SimpleButton66.Text = "Select Custom Icon"
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(186, 106)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(28, 13)
        Me.Label124.TabIndex = 93
        Me.Label124.Text = "Icon"
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.EditValue = "Blue gradient circle"
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(7, 103)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.AllowFocused = False
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Properties.Items.AddRange(New Object() {"Blue gradient circle", "Cyan gradient circle", "Green gradient circle", "Gray gradient circle", "Purple gradient circle", "Red gradient circle", "Yellow gradient circle", "Blue glossy circle", "Cyan glossy circle", "Green glossy circle", "Gray glossy circle", "Purple glossy circle", "Red glossy circle", "Yellow glossy circle", "Black square", "Blue square", "Cyan square", "Green square", "Purple square", "Red square", "Yellow square", "Cyan rounded square", "Blue rounded square", "Green rounded square", "Red rounded square", "Yellow rounded square", "Gray rounded square", "Black and blue display", "Colored special 1", "Colored special 2", "Colored special 3", "Colored special 4", "Colored special 5", "Colored special 6", "Colored special 7", "Colored special 8", "Colored special 9", "Colored special 10", "Colored special 11", "Colored special 12", "Colored special 13", "Colored special 14", "Colored special 15", "Colored special 16", "Colored special 17", "Colored special 18", "Colored special 19", "Colored special 20", "Colored special 21", "Colored special 22", "Colored special 23", "Colored special 24", "Colored special 25", "Colored special 26", "Colored special 27", "Colored special 28", "Colored special 29", "Colored special 30", "Big 1", "Big 2", "Custom Icon"})
        Me.ComboBoxEdit19.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit19.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit19.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(179, 20)
        Me.ComboBoxEdit19.TabIndex = 92
        Me.ComboBoxEdit19.TabStop = False
        '
        'CheckEdit73
        '
        Me.CheckEdit73.EditValue = True
        Me.CheckEdit73.Location = New System.Drawing.Point(6, 77)
        Me.CheckEdit73.Name = "CheckEdit73"
        Me.CheckEdit73.Properties.AllowFocused = False
        Me.CheckEdit73.Properties.Caption = "System Tray Icon"
        Me.CheckEdit73.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit73.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit73.Size = New System.Drawing.Size(113, 18)
        Me.CheckEdit73.TabIndex = 91
        Me.CheckEdit73.TabStop = False
        '
        'CheckEdit67
        '
        Me.CheckEdit67.EditValue = True
        Me.CheckEdit67.Location = New System.Drawing.Point(6, 53)
        Me.CheckEdit67.Name = "CheckEdit67"
        Me.CheckEdit67.Properties.AllowFocused = False
        Me.CheckEdit67.Properties.Caption = "Display Countdown"
        Me.CheckEdit67.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit67.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit67.Size = New System.Drawing.Size(127, 18)
        Me.CheckEdit67.TabIndex = 90
        Me.CheckEdit67.TabStop = False
        '
        'CheckEdit65
        '
        Me.CheckEdit65.EditValue = True
        Me.CheckEdit65.Location = New System.Drawing.Point(6, 29)
        Me.CheckEdit65.Name = "CheckEdit65"
        Me.CheckEdit65.Properties.AllowFocused = False
        Me.CheckEdit65.Properties.Caption = "Delay Turn Off"
        Me.CheckEdit65.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit65.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit65.Size = New System.Drawing.Size(99, 18)
        Me.CheckEdit65.TabIndex = 86
        Me.CheckEdit65.TabStop = False
        '
        'SpinEdit9
        '
        Me.SpinEdit9.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit9.Location = New System.Drawing.Point(130, 26)
        Me.SpinEdit9.Name = "SpinEdit9"
        Me.SpinEdit9.Properties.AllowFocused = False
        Me.SpinEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit9.Properties.Mask.EditMask = "N00"
        Me.SpinEdit9.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit9.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.SpinEdit9.Size = New System.Drawing.Size(56, 20)
        Me.SpinEdit9.TabIndex = 88
        Me.SpinEdit9.TabStop = False
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Transparent
        Me.Label123.Location = New System.Drawing.Point(186, 28)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(28, 13)
        Me.Label123.TabIndex = 87
        Me.Label123.Text = "sec"
        '
        'SimpleButton65
        '
        Me.SimpleButton65.AllowFocus = False
        Me.SimpleButton65.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton65.Location = New System.Drawing.Point(6, 207)
        Me.SimpleButton65.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton65.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton65.Name = "SimpleButton65"
        Me.SimpleButton65.Size = New System.Drawing.Size(219, 22)
        Me.SimpleButton65.TabIndex = 90
        Me.SimpleButton65.TabStop = False
        Me.SimpleButton65.Text = "Show Turn Off Monitor Options"
        '
        'CheckEdit66
        '
        Me.CheckEdit66.EditValue = True
        Me.CheckEdit66.Location = New System.Drawing.Point(6, 150)
        Me.CheckEdit66.Name = "CheckEdit66"
        Me.CheckEdit66.Properties.AllowFocused = False
        Me.CheckEdit66.Properties.Caption = "Display ""Turn Off Monitor"" in system tray"
        Me.CheckEdit66.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit66.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit66.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit66.TabIndex = 89
        Me.CheckEdit66.TabStop = False
        '
        'SimpleButton59
        '
        Me.SimpleButton59.AllowFocus = False
        Me.SimpleButton59.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton59.Location = New System.Drawing.Point(6, 233)
        Me.SimpleButton59.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton59.Name = "SimpleButton59"
        Me.SimpleButton59.Size = New System.Drawing.Size(219, 22)
        Me.SimpleButton59.TabIndex = 69
        Me.SimpleButton59.TabStop = False
        Me.SimpleButton59.Text = "Close Direct Actions"
        '
        'CheckEdit62
        '
        Me.CheckEdit62.EditValue = True
        Me.CheckEdit62.Location = New System.Drawing.Point(6, 126)
        Me.CheckEdit62.Name = "CheckEdit62"
        Me.CheckEdit62.Properties.AllowFocused = False
        Me.CheckEdit62.Properties.Caption = "Display ""Standby"" option in system tray"
        Me.CheckEdit62.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit62.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit62.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit62.TabIndex = 38
        Me.CheckEdit62.TabStop = False
        '
        'CheckEdit61
        '
        Me.CheckEdit61.EditValue = True
        Me.CheckEdit61.Location = New System.Drawing.Point(6, 102)
        Me.CheckEdit61.Name = "CheckEdit61"
        Me.CheckEdit61.Properties.AllowFocused = False
        Me.CheckEdit61.Properties.Caption = "Display ""Hibernate"" option in system tray"
        Me.CheckEdit61.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit61.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit61.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit61.TabIndex = 37
        Me.CheckEdit61.TabStop = False
        '
        'CheckEdit16
        '
        Me.CheckEdit16.EditValue = True
        Me.CheckEdit16.Location = New System.Drawing.Point(6, 30)
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.CheckEdit16.Properties.AllowFocused = False
        Me.CheckEdit16.Properties.Caption = "Display ""Shutdown"" option in system tray"
        Me.CheckEdit16.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit16.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit16.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit16.TabIndex = 36
        Me.CheckEdit16.TabStop = False
        '
        'CheckEdit14
        '
        Me.CheckEdit14.EditValue = True
        Me.CheckEdit14.Location = New System.Drawing.Point(6, 54)
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.CheckEdit14.Properties.AllowFocused = False
        Me.CheckEdit14.Properties.Caption = "Display ""Restart"" option in system tray"
        Me.CheckEdit14.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit14.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit14.TabIndex = 34
        Me.CheckEdit14.TabStop = False
        '
        'CheckEdit13
        '
        Me.CheckEdit13.EditValue = True
        Me.CheckEdit13.Location = New System.Drawing.Point(6, 78)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.AllowFocused = False
        Me.CheckEdit13.Properties.Caption = "Display ""Logoff"" option in system tray"
        Me.CheckEdit13.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit13.Size = New System.Drawing.Size(217, 18)
        Me.CheckEdit13.TabIndex = 33
        Me.CheckEdit13.TabStop = False
        '
        'CheckEdit69
        '
        Me.CheckEdit69.EditValue = True
        Me.CheckEdit69.Location = New System.Drawing.Point(129, 74)
        Me.CheckEdit69.Name = "CheckEdit69"
        Me.CheckEdit69.Properties.AllowFocused = False
        Me.CheckEdit69.Properties.Caption = "Splash Screen"
        Me.CheckEdit69.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit69.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit69.Size = New System.Drawing.Size(94, 18)
        Me.CheckEdit69.TabIndex = 88
        Me.CheckEdit69.TabStop = False
        '
        'SimpleButton60
        '
        Me.SimpleButton60.AllowFocus = False
        Me.SimpleButton60.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton60.Location = New System.Drawing.Point(10, 282)
        Me.SimpleButton60.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton60.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton60.Name = "SimpleButton60"
        Me.SimpleButton60.Size = New System.Drawing.Size(219, 22)
        Me.SimpleButton60.TabIndex = 78
        Me.SimpleButton60.TabStop = False
        Me.SimpleButton60.Text = "System Tray Direct Actions"
        '
        'CheckEdit25
        '
        Me.CheckEdit25.EditValue = True
        Me.CheckEdit25.Location = New System.Drawing.Point(15, 97)
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.AllowFocused = False
        Me.CheckEdit25.Properties.Caption = "Allow System shutdown without warning"
        Me.CheckEdit25.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit25.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit25.Size = New System.Drawing.Size(222, 18)
        Me.CheckEdit25.TabIndex = 69
        Me.CheckEdit25.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 20)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(80, 13)
        Me.Label38.TabIndex = 46
        Me.Label38.Text = "Main Options"
        '
        'CheckEdit12
        '
        Me.CheckEdit12.EditValue = True
        Me.CheckEdit12.Location = New System.Drawing.Point(15, 49)
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Properties.AllowFocused = False
        Me.CheckEdit12.Properties.Caption = "Start with system"
        Me.CheckEdit12.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit12.Size = New System.Drawing.Size(108, 18)
        Me.CheckEdit12.TabIndex = 32
        Me.CheckEdit12.TabStop = False
        '
        'CheckEdit15
        '
        Me.CheckEdit15.EditValue = True
        Me.CheckEdit15.Enabled = False
        Me.CheckEdit15.Location = New System.Drawing.Point(16, 74)
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.AllowFocused = False
        Me.CheckEdit15.Properties.Caption = "Start Minimized"
        Me.CheckEdit15.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit15.Size = New System.Drawing.Size(103, 18)
        Me.CheckEdit15.TabIndex = 35
        Me.CheckEdit15.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckEdit74)
        Me.GroupBox3.Controls.Add(Me.ComboBoxEdit17)
        Me.GroupBox3.Controls.Add(Me.CheckEdit68)
        Me.GroupBox3.Controls.Add(Me.CheckEdit59)
        Me.GroupBox3.Controls.Add(Me.CheckEdit60)
        Me.GroupBox3.Controls.Add(Me.PictureEdit11)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 154)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(231, 122)
        Me.GroupBox3.TabIndex = 87
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "System Tray Icon"
        '
        'CheckEdit74
        '
        Me.CheckEdit74.EditValue = True
        Me.CheckEdit74.Location = New System.Drawing.Point(8, 47)
        Me.CheckEdit74.Name = "CheckEdit74"
        Me.CheckEdit74.Properties.AllowFocused = False
        Me.CheckEdit74.Properties.Caption = "Context Menu"
        Me.CheckEdit74.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit74.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit74.Size = New System.Drawing.Size(94, 18)
        Me.CheckEdit74.TabIndex = 81
        Me.CheckEdit74.TabStop = False
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.EditValue = "Gray Recycle"
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(10, 95)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.AllowFocused = False
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.Items.AddRange(New Object() {"Gray Recycle", "Orange Psycho", "Gray Line", "Rounded Blue", "Double Arrow", "Rolling Psycho", "Axaballs", "Psycho Star", "Blue Earth", "Red Squared and Arrows", "Colored Pie", "Silver Ring", "White Zone", "Crossing White Zones", "Psycho Circle", "Transred", "Turning Lines", "Squared 1", "Squared 2", "Squared 3", "Monitor", "   "})
        Me.ComboBoxEdit17.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit17.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(120, 20)
        Me.ComboBoxEdit17.TabIndex = 73
        Me.ComboBoxEdit17.TabStop = False
        '
        'CheckEdit68
        '
        Me.CheckEdit68.EditValue = True
        Me.CheckEdit68.Location = New System.Drawing.Point(8, 23)
        Me.CheckEdit68.Name = "CheckEdit68"
        Me.CheckEdit68.Properties.AllowFocused = False
        Me.CheckEdit68.Properties.Caption = "System Tray Icon Visible"
        Me.CheckEdit68.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit68.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit68.Size = New System.Drawing.Size(146, 18)
        Me.CheckEdit68.TabIndex = 80
        Me.CheckEdit68.TabStop = False
        '
        'CheckEdit59
        '
        Me.CheckEdit59.EditValue = True
        Me.CheckEdit59.Location = New System.Drawing.Point(8, 71)
        Me.CheckEdit59.Name = "CheckEdit59"
        Me.CheckEdit59.Properties.AllowFocused = False
        Me.CheckEdit59.Properties.Caption = "Default Icon"
        Me.CheckEdit59.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit59.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit59.Size = New System.Drawing.Size(88, 18)
        Me.CheckEdit59.TabIndex = 72
        Me.CheckEdit59.TabStop = False
        '
        'CheckEdit60
        '
        Me.CheckEdit60.EditValue = True
        Me.CheckEdit60.Location = New System.Drawing.Point(136, 95)
        Me.CheckEdit60.Name = "CheckEdit60"
        Me.CheckEdit60.Properties.AllowFocused = False
        Me.CheckEdit60.Properties.Caption = "Animate Icon"
        Me.CheckEdit60.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit60.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit60.Size = New System.Drawing.Size(88, 18)
        Me.CheckEdit60.TabIndex = 76
        Me.CheckEdit60.TabStop = False
        '
        'PictureEdit11
        '
        Me.PictureEdit11.Location = New System.Drawing.Point(171, 18)
        Me.PictureEdit11.Name = "PictureEdit11"
        Me.PictureEdit11.Properties.AllowFocused = False
        Me.PictureEdit11.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit11.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit11.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit11.Properties.NullText = " "
        Me.PictureEdit11.Properties.ReadOnly = True
        Me.PictureEdit11.Properties.ShowMenu = False
        Me.PictureEdit11.Size = New System.Drawing.Size(50, 50)
        Me.PictureEdit11.TabIndex = 75
        '
        'ComboBoxEdit12
        '
        Me.ComboBoxEdit12.EditValue = "Regular"
        Me.ComboBoxEdit12.Location = New System.Drawing.Point(17, 124)
        Me.ComboBoxEdit12.Name = "ComboBoxEdit12"
        Me.ComboBoxEdit12.Properties.AllowFocused = False
        Me.ComboBoxEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit12.Properties.Items.AddRange(New Object() {"Off", "Very Soft", "Soft", "Regular", "Strong", "Very Strong"})
        Me.ComboBoxEdit12.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit12.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit12.Size = New System.Drawing.Size(76, 20)
        Me.ComboBoxEdit12.TabIndex = 70
        Me.ComboBoxEdit12.TabStop = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(99, 127)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(129, 13)
        Me.Label81.TabIndex = 71
        Me.Label81.Text = "Borders Docking Strength"
        '
        'SimpleButton87
        '
        Me.SimpleButton87.AllowFocus = False
        Me.SimpleButton87.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton87.Location = New System.Drawing.Point(162, 177)
        Me.SimpleButton87.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton87.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton87.Name = "SimpleButton87"
        Me.SimpleButton87.Size = New System.Drawing.Size(80, 20)
        Me.SimpleButton87.TabIndex = 107
        Me.SimpleButton87.TabStop = False
        Me.SimpleButton87.Text = "Shortcuts list"
        '
        'lbl_BETA_VERSION_3
        '
        Me.lbl_BETA_VERSION_3.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BETA_VERSION_3.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_BETA_VERSION_3.Location = New System.Drawing.Point(121, 245)
        Me.lbl_BETA_VERSION_3.Name = "lbl_BETA_VERSION_3"
        Me.lbl_BETA_VERSION_3.Size = New System.Drawing.Size(121, 57)
        Me.lbl_BETA_VERSION_3.TabIndex = 96
        Me.lbl_BETA_VERSION_3.Text = "BETA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VERSION"
        Me.lbl_BETA_VERSION_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BETA_VERSION_3.Visible = False
        '
        'PanelControl16
        '
        Me.PanelControl16.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl16.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl16.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl16.Appearance.Options.UseBackColor = True
        Me.PanelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl16.Controls.Add(Me.Label53)
        Me.PanelControl16.Controls.Add(Me.Label51)
        Me.PanelControl16.Controls.Add(Me.Label50)
        Me.PanelControl16.Controls.Add(Me.SimpleButton26)
        Me.PanelControl16.Controls.Add(Me.SimpleButton25)
        Me.PanelControl16.Controls.Add(Me.Label49)
        Me.PanelControl16.Controls.Add(Me.TextEdit4)
        Me.PanelControl16.Controls.Add(Me.CheckEdit23)
        Me.PanelControl16.Controls.Add(Me.Label52)
        Me.PanelControl16.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl16.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl16.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl16.Name = "PanelControl16"
        Me.PanelControl16.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl16.TabIndex = 66
        Me.PanelControl16.Text = "PanelControl16"
        Me.PanelControl16.Visible = False
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(18, 296)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(202, 17)
        Me.Label53.TabIndex = 72
        Me.Label53.Text = "---"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(18, 216)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(202, 70)
        Me.Label51.TabIndex = 71
        Me.Label51.Text = "---"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent

    End Sub

End Class
