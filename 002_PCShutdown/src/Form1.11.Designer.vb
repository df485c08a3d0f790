Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Label43.ForeColor = System.Drawing.Color.Black
        Label43.Location = New System.Drawing.Point(17, 296)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(205, 13)
        Label43.TabIndex = 56
        Label43.Text = "---"
        Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        PictureEdit7.EditValue = My.Resources.Resources.exclam4
        PictureEdit7.Location = New System.Drawing.Point(182, 2)
        PictureEdit7.Name = "PictureEdit7"
        PictureEdit7.Properties.AllowFocused = False
        PictureEdit7.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        PictureEdit7.Properties.Appearance.Options.UseBackColor = True
        PictureEdit7.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit7.Properties.ShowMenu = False
        PictureEdit7.Size = New System.Drawing.Size(58, 53)
        PictureEdit7.TabIndex = 55
        PictureEdit7.Visible = False
        SimpleButton23.AllowFocus = False
        SimpleButton23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SimpleButton23.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton23.Location = New System.Drawing.Point(15, 75)
        SimpleButton23.LookAndFeel.SkinName = "iMaginary"
        SimpleButton23.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton23.Name = "SimpleButton23"
        SimpleButton23.Size = New System.Drawing.Size(207, 23)
        SimpleButton23.TabIndex = 47
        SimpleButton23.TabStop = False
        SimpleButton23.Text = "Check Now"
        Label42.AutoSize = True
        Label42.BackColor = System.Drawing.Color.Transparent
        Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.Location = New System.Drawing.Point(12, 20)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(92, 13)
        Label42.TabIndex = 46
        Label42.Text = "Online Updates"
        PanelControl32.Appearance.BackColor = System.Drawing.Color.Transparent
        PanelControl32.Appearance.BackColor2 = System.Drawing.Color.Transparent
        PanelControl32.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl32.Appearance.Options.UseBackColor = True
        PanelControl32.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl32.Controls.Add(Label90)
        PanelControl32.Controls.Add(CheckEdit43)
        PanelControl32.Controls.Add(CheckEdit42)
        PanelControl32.Controls.Add(CheckEdit39)
        PanelControl32.Controls.Add(PanelControl33)
        PanelControl32.Controls.Add(CheckEdit36)
        PanelControl32.Controls.Add(Label94)
        PanelControl32.Controls.Add(SimpleButton42)
        PanelControl32.Controls.Add(Label91)
        PanelControl32.Controls.Add(TextEdit11)
        PanelControl32.Controls.Add(ComboBoxEdit15)
        PanelControl32.Controls.Add(ComboBoxEdit14)
        PanelControl32.Controls.Add(ComboBoxEdit13)
        PanelControl32.Controls.Add(CheckEdit41)
        PanelControl32.Controls.Add(CheckEdit40)
        PanelControl32.Controls.Add(CheckEdit38)
        PanelControl32.Controls.Add(CheckEdit37)
        PanelControl32.Controls.Add(CheckEdit35)
        PanelControl32.Controls.Add(CheckEdit34)
        PanelControl32.Controls.Add(CheckEdit33)
        PanelControl32.Controls.Add(CheckEdit32)
        PanelControl32.Controls.Add(SimpleButton41)
        PanelControl32.Controls.Add(Label89)
        PanelControl32.Location = New System.Drawing.Point(248, 9)
        PanelControl32.LookAndFeel.SkinName = "iMaginary"
        PanelControl32.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl32.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl32.Name = "PanelControl32"
        PanelControl32.Size = New System.Drawing.Size(239, 316)
        PanelControl32.TabIndex = 86
        PanelControl32.Text = "PanelControl32"
        PanelControl32.Visible = False
        Label90.AutoSize = True
        Label90.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label90.Location = New System.Drawing.Point(104, 225)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(83, 13)
        Label90.TabIndex = 73
        Label90.Text = "Borders docking"
        CheckEdit43.EditValue = True
        CheckEdit43.Location = New System.Drawing.Point(108, 49)
        CheckEdit43.Name = "CheckEdit43"
        CheckEdit43.Properties.AllowFocused = False
        CheckEdit43.Properties.Caption = "Long"
        CheckEdit43.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit43.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit43.Size = New System.Drawing.Size(41, 18)
        CheckEdit43.TabIndex = 93
        CheckEdit43.TabStop = False
        CheckEdit42.EditValue = True
        CheckEdit42.Location = New System.Drawing.Point(68, 49)
        CheckEdit42.Name = "CheckEdit42"
        CheckEdit42.Properties.AllowFocused = False
        CheckEdit42.Properties.Caption = "12H"
        CheckEdit42.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit42.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit42.Size = New System.Drawing.Size(41, 18)
        CheckEdit42.TabIndex = 92
        CheckEdit42.TabStop = False
        CheckEdit39.EditValue = True
        CheckEdit39.Location = New System.Drawing.Point(152, 145)
        CheckEdit39.Name = "CheckEdit39"
        CheckEdit39.Properties.AllowFocused = False
        CheckEdit39.Properties.Caption = "Borders"
        CheckEdit39.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit39.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit39.Size = New System.Drawing.Size(58, 18)
        CheckEdit39.TabIndex = 91
        CheckEdit39.TabStop = False
        PanelControl33.Appearance.BackColor = System.Drawing.Color.White
        PanelControl33.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        PanelControl33.Appearance.BorderColor = System.Drawing.Color.Transparent
        PanelControl33.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl33.Appearance.Options.UseBackColor = True
        PanelControl33.Appearance.Options.UseBorderColor = True
        PanelControl33.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl33.Controls.Add(HScrollBar3)
        PanelControl33.Controls.Add(ProgressBarControl8)
        PanelControl33.Controls.Add(Label92)
        PanelControl33.Controls.Add(Label93)
        PanelControl33.Location = New System.Drawing.Point(18, 247)
        PanelControl33.LookAndFeel.SkinName = "iMaginary"
        PanelControl33.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl33.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl33.Name = "PanelControl33"
        PanelControl33.Size = New System.Drawing.Size(212, 38)
        PanelControl33.TabIndex = 88
        PanelControl33.Text = "PanelControl33"
        HScrollBar3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        HScrollBar3.Cursor = System.Windows.Forms.Cursors.Hand
        HScrollBar3.Location = New System.Drawing.Point(13, 23)
        HScrollBar3.LookAndFeel.SkinName = "iMaginary"
        HScrollBar3.LookAndFeel.UseDefaultLookAndFeel = False
        HScrollBar3.Maximum = 110
        HScrollBar3.Minimum = 10
        HScrollBar3.Name = "HScrollBar3"
        HScrollBar3.Size = New System.Drawing.Size(185, 8)
        HScrollBar3.TabIndex = 80
        HScrollBar3.Value = 100
        ProgressBarControl8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ProgressBarControl8.EditValue = 100
        ProgressBarControl8.Location = New System.Drawing.Point(3, 2)
        ProgressBarControl8.Name = "ProgressBarControl8"
        ProgressBarControl8.Properties.AllowFocused = False
        ProgressBarControl8.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        ProgressBarControl8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ProgressBarControl8.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        ProgressBarControl8.Properties.Appearance.Options.UseBackColor = True
        ProgressBarControl8.Properties.Appearance.Options.UseFont = True
        ProgressBarControl8.Properties.Appearance.Options.UseForeColor = True
        ProgressBarControl8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ProgressBarControl8.Properties.EndColor = System.Drawing.Color.SkyBlue
        ProgressBarControl8.Properties.LookAndFeel.SkinName = "iMaginary"
        ProgressBarControl8.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        ProgressBarControl8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ProgressBarControl8.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        ProgressBarControl8.Properties.ReadOnly = True
        ProgressBarControl8.Properties.ShowTitle = True
        ProgressBarControl8.Properties.StartColor = System.Drawing.Color.Transparent
        ProgressBarControl8.Properties.Step = 5
        ProgressBarControl8.Size = New System.Drawing.Size(207, 13)
        ProgressBarControl8.TabIndex = 73
        ProgressBarControl8.TabStop = False
        Label92.BackColor = System.Drawing.Color.Transparent
        Label92.Location = New System.Drawing.Point(0, 20)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(15, 13)
        Label92.TabIndex = 81
        Label92.Text = "-"
        Label92.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Label93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label93.BackColor = System.Drawing.Color.Transparent
        Label93.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label93.Location = New System.Drawing.Point(198, 22)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(15, 13)
        Label93.TabIndex = 82
        Label93.Text = "+"
        Label93.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CheckEdit36.EditValue = True
        CheckEdit36.Location = New System.Drawing.Point(114, 290)
        CheckEdit36.Name = "CheckEdit36"
        CheckEdit36.Properties.AllowFocused = False
        CheckEdit36.Properties.Caption = "Always on Top"
        CheckEdit36.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit36.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit36.Size = New System.Drawing.Size(92, 18)
        CheckEdit36.TabIndex = 90
        CheckEdit36.TabStop = False
        Label94.BackColor = System.Drawing.Color.Transparent
        Label94.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label94.Location = New System.Drawing.Point(154, 235)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(74, 13)
        Label94.TabIndex = 89
        Label94.Text = "Opacity"
        Label94.TextAlign = System.Drawing.ContentAlignment.TopRight
        SimpleButton42.AllowFocus = False
        SimpleButton42.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton42.Location = New System.Drawing.Point(17, 289)
        SimpleButton42.LookAndFeel.SkinName = "iMaginary"
        SimpleButton42.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton42.Name = "SimpleButton42"
        SimpleButton42.Size = New System.Drawing.Size(87, 20)
        SimpleButton42.TabIndex = 76
        SimpleButton42.TabStop = False
        SimpleButton42.Text = "Reset Settings"
        Label91.AutoSize = True
        Label91.Location = New System.Drawing.Point(124, 123)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(65, 13)
        Label91.TabIndex = 75
        Label91.Text = "Date format"
        TextEdit11.Location = New System.Drawing.Point(17, 119)
        TextEdit11.Name = "TextEdit11"
        TextEdit11.Properties.AllowFocused = False
        TextEdit11.Properties.LookAndFeel.SkinName = "iMaginary"
        TextEdit11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        TextEdit11.Size = New System.Drawing.Size(107, 20)
        TextEdit11.TabIndex = 74
        TextEdit11.TabStop = False
        ComboBoxEdit15.EditValue = "Regular"
        ComboBoxEdit15.Location = New System.Drawing.Point(18, 221)
        ComboBoxEdit15.Name = "ComboBoxEdit15"
        ComboBoxEdit15.Properties.AllowFocused = False
        ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit15.Properties.Items.AddRange(New Object() {"Off", "Very Soft", "Soft", "Regular", "Strong", "Very Strong"})
        ComboBoxEdit15.Properties.LookAndFeel.SkinName = "iMaginary"
        ComboBoxEdit15.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit15.Size = New System.Drawing.Size(85, 20)
        ComboBoxEdit15.TabIndex = 72
        ComboBoxEdit15.TabStop = False
        ComboBoxEdit14.EditValue = "Default Picture"
        ComboBoxEdit14.Location = New System.Drawing.Point(18, 169)
        ComboBoxEdit14.Name = "ComboBoxEdit14"
        ComboBoxEdit14.Properties.AllowFocused = False
        ComboBoxEdit14.Properties.Appearance.Options.UseTextOptions = True
        ComboBoxEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit14.Properties.Items.AddRange(New Object() {"Random Picture", "User Custom Picture", "Default Picture"})
        ComboBoxEdit14.Properties.LookAndFeel.SkinName = "iMaginary"
        ComboBoxEdit14.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit14.Size = New System.Drawing.Size(211, 20)
        ComboBoxEdit14.TabIndex = 71
        ComboBoxEdit14.TabStop = False
        ComboBoxEdit13.EditValue = "Change at start"
        ComboBoxEdit13.Location = New System.Drawing.Point(18, 195)
        ComboBoxEdit13.Name = "ComboBoxEdit13"
        ComboBoxEdit13.Properties.AllowFocused = False
        ComboBoxEdit13.Properties.Appearance.Options.UseTextOptions = True
        ComboBoxEdit13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Near]
        ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit13.Properties.Items.AddRange(New Object() {"Change at start only", "Change each day", "Change each hour", "Change each minute", "Change randomly often", "... randomly regularly", "... randomly sometimes", "... randomly rarely", "... randomly very rarely", "Change on mouse hover"})
        ComboBoxEdit13.Properties.LookAndFeel.SkinName = "iMaginary"
        ComboBoxEdit13.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ComboBoxEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit13.Size = New System.Drawing.Size(158, 20)
        ComboBoxEdit13.TabIndex = 70
        ComboBoxEdit13.TabStop = False
        CheckEdit41.EditValue = True
        CheckEdit41.Location = New System.Drawing.Point(195, 49)
        CheckEdit41.Name = "CheckEdit41"
        CheckEdit41.Properties.AllowFocused = False
        CheckEdit41.Properties.Caption = "Bold"
        CheckEdit41.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit41.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit41.Size = New System.Drawing.Size(44, 18)
        CheckEdit41.TabIndex = 67
        CheckEdit41.TabStop = False
        CheckEdit40.EditValue = True
        CheckEdit40.Location = New System.Drawing.Point(152, 49)
        CheckEdit40.Name = "CheckEdit40"
        CheckEdit40.Properties.AllowFocused = False
        CheckEdit40.Properties.Caption = "Bold"
        CheckEdit40.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit40.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit40.Size = New System.Drawing.Size(44, 18)
        CheckEdit40.TabIndex = 66
        CheckEdit40.TabStop = False
        CheckEdit38.EditValue = True
        CheckEdit38.Location = New System.Drawing.Point(152, 93)
        CheckEdit38.Name = "CheckEdit38"
        CheckEdit38.Properties.AllowFocused = False
        CheckEdit38.Properties.Caption = "Bold"
        CheckEdit38.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit38.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit38.Size = New System.Drawing.Size(44, 18)
        CheckEdit38.TabIndex = 64
        CheckEdit38.TabStop = False
        CheckEdit37.EditValue = True
        CheckEdit37.Location = New System.Drawing.Point(152, 71)
        CheckEdit37.Name = "CheckEdit37"
        CheckEdit37.Properties.AllowFocused = False
        CheckEdit37.Properties.Caption = "Bold"
        CheckEdit37.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit37.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit37.Size = New System.Drawing.Size(44, 18)
        CheckEdit37.TabIndex = 63
        CheckEdit37.TabStop = False
        CheckEdit35.EditValue = True
        CheckEdit35.Location = New System.Drawing.Point(16, 145)
        CheckEdit35.Name = "CheckEdit35"
        CheckEdit35.Properties.AllowFocused = False
        CheckEdit35.Properties.Caption = "Display the picture"
        CheckEdit35.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit35.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit35.Size = New System.Drawing.Size(108, 18)
        CheckEdit35.TabIndex = 61
        CheckEdit35.TabStop = False
        CheckEdit34.EditValue = True
        CheckEdit34.Location = New System.Drawing.Point(15, 93)
        CheckEdit34.Name = "CheckEdit34"
        CheckEdit34.Properties.AllowFocused = False
        CheckEdit34.Properties.Caption = "Display the date"
        CheckEdit34.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit34.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit34.Size = New System.Drawing.Size(108, 18)
        CheckEdit34.TabIndex = 60
        CheckEdit34.TabStop = False
        CheckEdit33.EditValue = True
        CheckEdit33.Location = New System.Drawing.Point(15, 71)
        CheckEdit33.Name = "CheckEdit33"
        CheckEdit33.Properties.AllowFocused = False
        CheckEdit33.Properties.Caption = "Display the day"
        CheckEdit33.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit33.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit33.Size = New System.Drawing.Size(108, 18)
        CheckEdit33.TabIndex = 59
        CheckEdit33.TabStop = False
        CheckEdit32.EditValue = True
        CheckEdit32.Location = New System.Drawing.Point(15, 49)
        CheckEdit32.Name = "CheckEdit32"
        CheckEdit32.Properties.AllowFocused = False
        CheckEdit32.Properties.Caption = "Enable"
        CheckEdit32.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit32.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit32.Size = New System.Drawing.Size(50, 18)
        CheckEdit32.TabIndex = 58
        CheckEdit32.TabStop = False
        SimpleButton41.AllowFocus = False
        SimpleButton41.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton41.Location = New System.Drawing.Point(182, 195)
        SimpleButton41.LookAndFeel.SkinName = "iMaginary"
        SimpleButton41.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton41.Name = "SimpleButton41"
        SimpleButton41.Size = New System.Drawing.Size(47, 20)
        SimpleButton41.TabIndex = 51
        SimpleButton41.TabStop = False
        SimpleButton41.Text = "Custom"
        Label89.AutoSize = True
        Label89.BackColor = System.Drawing.Color.Transparent
        Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label89.Location = New System.Drawing.Point(12, 20)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(155, 13)
        Label89.TabIndex = 45
        Label89.Text = "Shutdown Scheduler Clock"
        XtraTabPage8.Controls.Add(lbl_BETA_VERSION_8)
        XtraTabPage8.Controls.Add(PictureEdit13)
        XtraTabPage8.Cursor = System.Windows.Forms.Cursors.Default
        XtraTabPage8.Name = "XtraTabPage8"
        XtraTabPage8.PageVisible = False
        XtraTabPage8.Size = New System.Drawing.Size(490, 329)
        XtraTabPage8.Text = "RAM"
        lbl_BETA_VERSION_8.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_BETA_VERSION_8.ForeColor = System.Drawing.Color.Crimson
        lbl_BETA_VERSION_8.Location = New System.Drawing.Point(114, 291)
        lbl_BETA_VERSION_8.Name = "lbl_BETA_VERSION_8"
        lbl_BETA_VERSION_8.Size = New System.Drawing.Size(172, 26)
        lbl_BETA_VERSION_8.TabIndex = 74
        lbl_BETA_VERSION_8.Text = "BETA VERSION"
        lbl_BETA_VERSION_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lbl_BETA_VERSION_8.Visible = False
        PictureEdit13.EditValue = My.Resources.Resources.rss
        PictureEdit13.Location = New System.Drawing.Point(-35, 247)
        PictureEdit13.Name = "PictureEdit13"
        PictureEdit13.Properties.AllowFocused = False
        PictureEdit13.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        PictureEdit13.Properties.Appearance.Options.UseBackColor = True
        PictureEdit13.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit13.Properties.NullText = " "
        PictureEdit13.Properties.PictureAlignment = System.Drawing.ContentAlignment.TopRight
        PictureEdit13.Properties.ReadOnly = True
        PictureEdit13.Properties.ShowMenu = False
        PictureEdit13.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        PictureEdit13.Size = New System.Drawing.Size(131, 143)
        PictureEdit13.TabIndex = 60
        XtraTabPage4.Appearance.PageClient.ForeColor = System.Drawing.Color.Black
        XtraTabPage4.Appearance.PageClient.Options.UseForeColor = True
        XtraTabPage4.Controls.Add(Label141)
        XtraTabPage4.Controls.Add(Label130)
        XtraTabPage4.Controls.Add(Label127)
        XtraTabPage4.Controls.Add(Label126)
        XtraTabPage4.Controls.Add(lbl_BETA_VERSION_1)
        XtraTabPage4.Controls.Add(Label121)
        XtraTabPage4.Controls.Add(Label114)
        XtraTabPage4.Controls.Add(Label113)
        XtraTabPage4.Controls.Add(Label111)
        XtraTabPage4.Controls.Add(Label112)
        XtraTabPage4.Controls.Add(Label88)
        XtraTabPage4.Controls.Add(PictureEdit2)
        XtraTabPage4.Controls.Add(Label12)
        XtraTabPage4.Controls.Add(Label13)
        XtraTabPage4.Controls.Add(Label10)
        XtraTabPage4.Controls.Add(Label11)
        XtraTabPage4.Controls.Add(Label7)
        XtraTabPage4.Controls.Add(Label8)
        XtraTabPage4.Controls.Add(Label9)
        XtraTabPage4.Controls.Add(Label6)
        XtraTabPage4.Controls.Add(Label5)
        XtraTabPage4.Controls.Add(Label4)
        XtraTabPage4.Cursor = System.Windows.Forms.Cursors.Default
        XtraTabPage4.Name = "XtraTabPage4"
        XtraTabPage4.Size = New System.Drawing.Size(490, 329)
        XtraTabPage4.Text = "About"
        Label141.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label141.ForeColor = System.Drawing.Color.DimGray
        Label141.Location = New System.Drawing.Point(21, 255)
        Label141.Name = "Label141"
        Label141.Size = New System.Drawing.Size(250, 15)
        Label141.TabIndex = 104
        Label141.Text = "Shutdown Scheduler CD Tray Control"
        Label130.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label130.ForeColor = System.Drawing.Color.DimGray
        Label130.Location = New System.Drawing.Point(21, 240)
        Label130.Name = "Label130"
        Label130.Size = New System.Drawing.Size(250, 15)
        Label130.TabIndex = 103
        Label130.Text = "Shutdown Scheduler RAM Usage Control"
        Label127.ForeColor = System.Drawing.Color.DimGray
        Label127.Location = New System.Drawing.Point(21, 296)
        Label127.Name = "Label127"
        Label127.Size = New System.Drawing.Size(133, 15)
        Label127.TabIndex = 102
        Label127.Text = "Operating System"
        Label126.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label126.AutoEllipsis = True
        Label126.BackColor = System.Drawing.Color.Transparent
        Label126.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label126.ForeColor = System.Drawing.Color.DimGray
        Label126.Location = New System.Drawing.Point(21, 311)
        Label126.Name = "Label126"
        Label126.Size = New System.Drawing.Size(290, 15)
        Label126.TabIndex = 101
        Label126.Text = "---"
        lbl_BETA_VERSION_1.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_BETA_VERSION_1.ForeColor = System.Drawing.Color.Crimson
        lbl_BETA_VERSION_1.Location = New System.Drawing.Point(170, 45)
        lbl_BETA_VERSION_1.Name = "lbl_BETA_VERSION_1"
        lbl_BETA_VERSION_1.Size = New System.Drawing.Size(317, 57)
        lbl_BETA_VERSION_1.TabIndex = 56
        lbl_BETA_VERSION_1.Text = "BETA VERSION"
        lbl_BETA_VERSION_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lbl_BETA_VERSION_1.Visible = False
        Label121.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label121.ForeColor = System.Drawing.Color.DimGray
        Label121.Location = New System.Drawing.Point(21, 225)
        Label121.Name = "Label121"
        Label121.Size = New System.Drawing.Size(225, 15)
        Label121.TabIndex = 55
        Label121.Text = "Shutdown Scheduler Calendar"
        Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label114.ForeColor = System.Drawing.Color.DimGray
        Label114.Location = New System.Drawing.Point(21, 270)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(225, 15)
        Label114.TabIndex = 54
        Label114.Text = "Shutdown Scheduler Shared Notes"
        Label113.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label113.ForeColor = System.Drawing.Color.DimGray
        Label113.Location = New System.Drawing.Point(21, 210)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(225, 15)
        Label113.TabIndex = 53
        Label113.Text = "Shutdown Scheduler Clock"
        Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label111.ForeColor = System.Drawing.Color.DimGray
        Label111.Location = New System.Drawing.Point(21, 195)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(225, 15)
        Label111.TabIndex = 52
        Label111.Text = "Shutdown Scheduler"
        Label112.ForeColor = System.Drawing.Color.DimGray
        Label112.Location = New System.Drawing.Point(21, 180)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(133, 15)
        Label112.TabIndex = 51
        Label112.Text = "Installed products"
        Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label88.ForeColor = System.Drawing.Color.DeepSkyBlue
        Label88.Location = New System.Drawing.Point(318, 311)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(158, 15)
        Label88.TabIndex = 50
        Label88.Text = "This program is freeware"
        Label88.TextAlign = System.Drawing.ContentAlignment.TopCenter
        PictureEdit2.EditValue = My.Resources.Resources.Clock
        PictureEdit2.Location = New System.Drawing.Point(309, 180)
        PictureEdit2.Name = "PictureEdit2"
        PictureEdit2.Properties.AllowFocused = False
        PictureEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        PictureEdit2.Properties.Appearance.Options.UseBackColor = True
        PictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit2.Properties.NullText = " "
        PictureEdit2.Properties.ReadOnly = True
        PictureEdit2.Properties.ShowMenu = False
        PictureEdit2.Size = New System.Drawing.Size(178, 146)
        PictureEdit2.TabIndex = 49
        Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.Black
        Label12.Location = New System.Drawing.Point(86, 124)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(160, 15)
        Label12.TabIndex = 48
        Label12.Text = "http://www.talrino.example/"
        Label13.ForeColor = System.Drawing.Color.DimGray
        Label13.Location = New System.Drawing.Point(21, 124)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(72, 15)
        Label13.TabIndex = 47
        Label13.Text = "Website"
        Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.Black
        Label10.Location = New System.Drawing.Point(86, 109)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(160, 15)
        Label10.TabIndex = 46
        Label10.Text = "develop@talrino.example"
        Label11.ForeColor = System.Drawing.Color.DimGray
        Label11.Location = New System.Drawing.Point(21, 109)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(72, 15)
        Label11.TabIndex = 45
        Label11.Text = "Contact"
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.Black
        Label7.Location = New System.Drawing.Point(86, 53)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(225, 15)
        Label7.TabIndex = 44
        Label7.Text = "TalriNo.example"
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.Black
        Label8.Location = New System.Drawing.Point(86, 38)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(225, 15)
        Label8.TabIndex = 43
        Label8.Text = "Version"
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.Black
        Label9.Location = New System.Drawing.Point(86, 23)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(225, 15)
        Label9.TabIndex = 42
        Label9.Text = "Zendaren Zalrodor"
        Label6.ForeColor = System.Drawing.Color.DimGray
        Label6.Location = New System.Drawing.Point(21, 53)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(72, 15)
        Label6.TabIndex = 41
        Label6.Text = "Copyrights"
        Label5.ForeColor = System.Drawing.Color.DimGray
        Label5.Location = New System.Drawing.Point(21, 38)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(72, 15)
        Label5.TabIndex = 40
        Label5.Text = "Version"
        Label4.ForeColor = System.Drawing.Color.DimGray
        Label4.Location = New System.Drawing.Point(21, 23)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(72, 15)
        Label4.TabIndex = 39
        Label4.Text = "Author"
        XtraTabPage6.Appearance.PageClient.ForeColor = System.Drawing.Color.Black
        XtraTabPage6.Appearance.PageClient.Options.UseForeColor = True
        XtraTabPage6.Controls.Add(WebBrowser1)
        XtraTabPage6.Cursor = System.Windows.Forms.Cursors.Default
        XtraTabPage6.Name = "XtraTabPage6"
        XtraTabPage6.Size = New System.Drawing.Size(490, 329)
        XtraTabPage6.Text = "Help"
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.Location = New System.Drawing.Point(0, 0)
        WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        WebBrowser1.Name = "WebBrowser1"
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.Size = New System.Drawing.Size(490, 329)
        WebBrowser1.TabIndex = 0
        WebBrowser1.TabStop = False
        SimpleButton4.AllowFocus = False
        SimpleButton4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        SimpleButton4.Appearance.Options.UseFont = True
        SimpleButton4.Cursor = System.Windows.Forms.Cursors.Hand
        SimpleButton4.Location = New System.Drawing.Point(6, 6)
        SimpleButton4.LookAndFeel.SkinName = "iMaginary"
        SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton4.Name = "SimpleButton4"
        SimpleButton4.Size = New System.Drawing.Size(499, 23)
        SimpleButton4.TabIndex = 5
        SimpleButton4.TabStop = False
        SimpleButton4.Text = "Computer Shutdown Scheduler Suite"
        SimpleButton3.AllowFocus = False
        SimpleButton3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SimpleButton3.Cursor = System.Windows.Forms.Cursors.Hand
        SimpleButton3.Location = New System.Drawing.Point(146, 400)
        SimpleButton3.LookAndFeel.SkinName = "iMaginary"
        SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton3.Name = "SimpleButton3"
        SimpleButton3.Size = New System.Drawing.Size(219, 23)
    End Sub

End Class
