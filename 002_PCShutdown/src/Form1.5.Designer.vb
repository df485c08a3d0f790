Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        SimpleButton35.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton35.Enabled = False
        SimpleButton35.Location = New System.Drawing.Point(170, 266)
        SimpleButton35.LookAndFeel.SkinName = "iMaginary"
        SimpleButton35.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton35.Name = "SimpleButton35"
        SimpleButton35.Size = New System.Drawing.Size(68, 20)
        SimpleButton35.TabIndex = 94
        SimpleButton35.TabStop = False
        SimpleButton35.Text = "Replace"
        CheckEdit29.Location = New System.Drawing.Point(6, 292)
        CheckEdit29.Name = "CheckEdit29"
        CheckEdit29.Properties.AllowFocused = False
        CheckEdit29.Properties.Caption = "Display selected item's tip"
        CheckEdit29.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit29.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit29.Size = New System.Drawing.Size(158, 18)
        CheckEdit29.TabIndex = 93
        CheckEdit29.TabStop = False
        SimpleButton34.AllowFocus = False
        SimpleButton34.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton34.Enabled = False
        SimpleButton34.Location = New System.Drawing.Point(6, 199)
        SimpleButton34.LookAndFeel.SkinName = "iMaginary"
        SimpleButton34.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton34.Name = "SimpleButton34"
        SimpleButton34.Size = New System.Drawing.Size(84, 20)
        SimpleButton34.TabIndex = 92
        SimpleButton34.TabStop = False
        SimpleButton34.Text = "Launch Now"
        SimpleButton33.AllowFocus = False
        SimpleButton33.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton33.Enabled = False
        SimpleButton33.Location = New System.Drawing.Point(96, 199)
        SimpleButton33.LookAndFeel.SkinName = "iMaginary"
        SimpleButton33.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton33.Name = "SimpleButton33"
        SimpleButton33.Size = New System.Drawing.Size(68, 20)
        SimpleButton33.TabIndex = 91
        SimpleButton33.TabStop = False
        SimpleButton33.Text = "Edit"
        SimpleButton32.AllowFocus = False
        SimpleButton32.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton32.Enabled = False
        SimpleButton32.Location = New System.Drawing.Point(244, 266)
        SimpleButton32.LookAndFeel.SkinName = "iMaginary"
        SimpleButton32.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton32.Name = "SimpleButton32"
        SimpleButton32.Size = New System.Drawing.Size(68, 20)
        SimpleButton32.TabIndex = 90
        SimpleButton32.TabStop = False
        SimpleButton32.Text = "Add"
        Label62.AutoSize = True
        Label62.Location = New System.Drawing.Point(13, 224)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(106, 13)
        Label62.TabIndex = 89
        Label62.Text = "Program or file name"
        TextEdit6.Location = New System.Drawing.Point(6, 240)
        TextEdit6.Name = "TextEdit6"
        TextEdit6.Properties.AllowFocused = False
        TextEdit6.Properties.LookAndFeel.SkinName = "iMaginary"
        TextEdit6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        TextEdit6.Size = New System.Drawing.Size(306, 20)
        TextEdit6.TabIndex = 88
        TextEdit6.TabStop = False
        Label60.BackColor = System.Drawing.Color.Transparent
        Label60.Location = New System.Drawing.Point(68, 39)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(202, 13)
        Label60.TabIndex = 86
        Label60.Text = "seconds before scheduled action"
        SpinEdit7.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        SpinEdit7.Location = New System.Drawing.Point(6, 37)
        SpinEdit7.Name = "SpinEdit7"
        SpinEdit7.Properties.AllowFocused = False
        SpinEdit7.Properties.Appearance.Options.UseTextOptions = True
        SpinEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SpinEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        SpinEdit7.Properties.LookAndFeel.SkinName = "iMaginary"
        SpinEdit7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        SpinEdit7.Properties.Mask.EditMask = "N00"
        SpinEdit7.Properties.MaxValue = New Decimal(New Integer() {3600, 0, 0, 0})
        SpinEdit7.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        SpinEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        SpinEdit7.Size = New System.Drawing.Size(56, 20)
        SpinEdit7.TabIndex = 87
        SpinEdit7.TabStop = False
        CheckedListBoxControl2.Appearance.BackColor = System.Drawing.Color.White
        CheckedListBoxControl2.Appearance.BackColor2 = System.Drawing.Color.Transparent
        CheckedListBoxControl2.Appearance.Options.UseBackColor = True
        CheckedListBoxControl2.Location = New System.Drawing.Point(6, 63)
        CheckedListBoxControl2.LookAndFeel.SkinName = "iMaginary"
        CheckedListBoxControl2.LookAndFeel.UseDefaultLookAndFeel = False
        CheckedListBoxControl2.Name = "CheckedListBoxControl2"
        CheckedListBoxControl2.Size = New System.Drawing.Size(306, 130)
        CheckedListBoxControl2.SortOrder = System.Windows.Forms.SortOrder.Ascending
        CheckedListBoxControl2.TabIndex = 69
        CheckedListBoxControl2.TabStop = False
        CheckedListBoxControl2.ToolTipController = Me.ToolTipController1
        CheckedListBoxControl2.ToolTipTitle = "Selected program or file"
        ToolTipController1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        ToolTipController1.Appearance.BackColor2 = System.Drawing.Color.DeepSkyBlue
        ToolTipController1.Appearance.BorderColor = System.Drawing.Color.Gray
        ToolTipController1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        ToolTipController1.Appearance.Options.UseBackColor = True
        ToolTipController1.Appearance.Options.UseBorderColor = True
        ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ToolTipController1.AppearanceTitle.Options.UseFont = True
        ToolTipController1.AutoPopDelay = 10000
        CheckEdit26.Location = New System.Drawing.Point(6, 13)
        CheckEdit26.Name = "CheckEdit26"
        CheckEdit26.Properties.AllowFocused = False
        CheckEdit26.Properties.Caption = "Launch selected program(s) at scheduled action"
        CheckEdit26.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit26.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit26.Size = New System.Drawing.Size(305, 18)
        CheckEdit26.TabIndex = 68
        CheckEdit26.TabStop = False
        SimpleButton29.AllowFocus = False
        SimpleButton29.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton29.Enabled = False
        SimpleButton29.Location = New System.Drawing.Point(170, 199)
        SimpleButton29.LookAndFeel.SkinName = "iMaginary"
        SimpleButton29.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton29.Name = "SimpleButton29"
        SimpleButton29.Size = New System.Drawing.Size(68, 20)
        SimpleButton29.TabIndex = 71
        SimpleButton29.TabStop = False
        SimpleButton29.Text = "Remove"
        SimpleButton28.AllowFocus = False
        SimpleButton28.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton28.Location = New System.Drawing.Point(244, 199)
        SimpleButton28.LookAndFeel.SkinName = "iMaginary"
        SimpleButton28.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton28.Name = "SimpleButton28"
        SimpleButton28.Size = New System.Drawing.Size(68, 20)
        SimpleButton28.TabIndex = 70
        SimpleButton28.TabStop = False
        SimpleButton28.Text = "Add"
        XtraTabPage9.Controls.Add(Me.SimpleButton86)
        XtraTabPage9.Controls.Add(Me.lbl_BETA_VERSION_9)
        XtraTabPage9.Controls.Add(Me.Label144)
        XtraTabPage9.Controls.Add(Me.TextEdit18)
        XtraTabPage9.Controls.Add(Me.PictureEdit14)
        XtraTabPage9.Controls.Add(Me.SimpleButton75)
        XtraTabPage9.Controls.Add(Me.ListBoxControl5)
        XtraTabPage9.Controls.Add(Me.PanelControl54)
        XtraTabPage9.Controls.Add(Me.PanelControl52)
        XtraTabPage9.Controls.Add(Me.PanelControl53)
        XtraTabPage9.Cursor = System.Windows.Forms.Cursors.Default
        XtraTabPage9.Name = "XtraTabPage9"
        XtraTabPage9.Size = New System.Drawing.Size(490, 329)
        XtraTabPage9.Text = "CD Tray"
        SimpleButton86.AllowFocus = False
        SimpleButton86.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton86.Location = New System.Drawing.Point(3, 93)
        SimpleButton86.LookAndFeel.SkinName = "iMaginary"
        SimpleButton86.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton86.Name = "SimpleButton86"
        SimpleButton86.Size = New System.Drawing.Size(160, 20)
        SimpleButton86.TabIndex = 106
        SimpleButton86.TabStop = False
        SimpleButton86.Text = "View shortcuts list"
        lbl_BETA_VERSION_9.BackColor = System.Drawing.Color.Transparent
        lbl_BETA_VERSION_9.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbl_BETA_VERSION_9.ForeColor = System.Drawing.Color.Crimson
        lbl_BETA_VERSION_9.Location = New System.Drawing.Point(0, 191)
        lbl_BETA_VERSION_9.Name = "lbl_BETA_VERSION_9"
        lbl_BETA_VERSION_9.Size = New System.Drawing.Size(169, 26)
        lbl_BETA_VERSION_9.TabIndex = 105
        lbl_BETA_VERSION_9.Text = "BETA VERSION"
        lbl_BETA_VERSION_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lbl_BETA_VERSION_9.Visible = False
        Label144.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label144.ForeColor = System.Drawing.Color.DimGray
        Label144.Location = New System.Drawing.Point(3, 116)
        Label144.Name = "Label144"
        Label144.Size = New System.Drawing.Size(160, 82)
        Label144.TabIndex = 104
        Label144.Text = "These CD Tray Control options depend on your hardawre capabilities" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Some options might not w" & _
                      "ork on your system..."
        Label144.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        TextEdit18.Location = New System.Drawing.Point(900, 84)
        TextEdit18.Name = "TextEdit18"
        TextEdit18.Size = New System.Drawing.Size(56, 20)
        TextEdit18.TabIndex = 102
        PictureEdit14.EditValue = My.Resources.Resources.cd_logo2
        PictureEdit14.Location = New System.Drawing.Point(15, 212)
        PictureEdit14.Name = "PictureEdit14"
        PictureEdit14.Properties.AllowFocused = False
        PictureEdit14.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        PictureEdit14.Properties.Appearance.Options.UseBackColor = True
        PictureEdit14.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        PictureEdit14.Properties.ShowMenu = False
        PictureEdit14.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        PictureEdit14.Size = New System.Drawing.Size(105, 108)
        PictureEdit14.TabIndex = 101
        SimpleButton75.AllowFocus = False
        SimpleButton75.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton75.Location = New System.Drawing.Point(3, 67)
        SimpleButton75.LookAndFeel.SkinName = "iMaginary"
        SimpleButton75.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton75.Name = "SimpleButton75"
        SimpleButton75.Size = New System.Drawing.Size(160, 20)
        SimpleButton75.TabIndex = 98
        SimpleButton75.TabStop = False
        SimpleButton75.Text = "Set as default options display"
        ListBoxControl5.Appearance.BackColor = System.Drawing.Color.White
        ListBoxControl5.Appearance.BackColor2 = System.Drawing.Color.Transparent
        ListBoxControl5.Appearance.Options.UseBackColor = True
        ListBoxControl5.Items.AddRange(New Object() {"CD Tray Settings", "CD Tray Direct Actions", "CD Tray Control"})
        ListBoxControl5.Location = New System.Drawing.Point(3, 9)
        ListBoxControl5.LookAndFeel.SkinName = "iMaginary"
        ListBoxControl5.LookAndFeel.UseDefaultLookAndFeel = False
        ListBoxControl5.Name = "ListBoxControl5"
        ListBoxControl5.Size = New System.Drawing.Size(160, 52)
        ListBoxControl5.TabIndex = 97
        ListBoxControl5.TabStop = False
        PanelControl54.Appearance.BackColor = System.Drawing.Color.Transparent
        PanelControl54.Appearance.BackColor2 = System.Drawing.Color.Transparent
        PanelControl54.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl54.Appearance.Options.UseBackColor = True
        PanelControl54.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl54.Controls.Add(Me.CheckEdit96)
        PanelControl54.Controls.Add(Me.ComboBoxEdit22)
        PanelControl54.Controls.Add(Me.Label172)
        PanelControl54.Controls.Add(Me.PanelControl60)
        PanelControl54.Controls.Add(Me.Label175)
        PanelControl54.Controls.Add(Me.PanelControl55)
        PanelControl54.Controls.Add(Me.SimpleButton84)
        PanelControl54.Controls.Add(Me.CheckEdit86)
        PanelControl54.Controls.Add(Me.CheckEdit83)
        PanelControl54.Location = New System.Drawing.Point(169, 9)
        PanelControl54.LookAndFeel.SkinName = "iMaginary"
        PanelControl54.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl54.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl54.Name = "PanelControl54"
        PanelControl54.Size = New System.Drawing.Size(318, 316)
        PanelControl54.TabIndex = 103
        PanelControl54.Text = "PanelControl54"
        PanelControl54.Visible = False
        CheckEdit96.EditValue = True
        CheckEdit96.Location = New System.Drawing.Point(6, 37)
        CheckEdit96.Name = "CheckEdit96"
        CheckEdit96.Properties.AllowFocused = False
        CheckEdit96.Properties.Caption = "Context Menu"
        CheckEdit96.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit96.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit96.Size = New System.Drawing.Size(96, 18)
        CheckEdit96.TabIndex = 111
        CheckEdit96.TabStop = False
        ComboBoxEdit22.EditValue = "Regular"
        ComboBoxEdit22.Location = New System.Drawing.Point(224, 112)
        ComboBoxEdit22.Name = "ComboBoxEdit22"
        ComboBoxEdit22.Properties.AllowFocused = False
        ComboBoxEdit22.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit22.Properties.Items.AddRange(New Object() {"Off", "Very Soft", "Soft", "Regular", "Strong", "Very Strong"})
        ComboBoxEdit22.Properties.LookAndFeel.SkinName = "iMaginary"
        ComboBoxEdit22.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ComboBoxEdit22.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit22.Size = New System.Drawing.Size(88, 20)
        ComboBoxEdit22.TabIndex = 107
        ComboBoxEdit22.TabStop = False
        Label172.AutoSize = True
        Label172.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label172.Location = New System.Drawing.Point(239, 100)
        Label172.Name = "Label172"
        Label172.Size = New System.Drawing.Size(70, 11)
        Label172.TabIndex = 108
        Label172.Text = "Borders docking"
        Label172.TextAlign = System.Drawing.ContentAlignment.TopRight
        PanelControl60.Appearance.BackColor = System.Drawing.Color.White
        PanelControl60.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        PanelControl60.Appearance.BorderColor = System.Drawing.Color.Transparent
        PanelControl60.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl60.Appearance.Options.UseBackColor = True
        PanelControl60.Appearance.Options.UseBorderColor = True
        PanelControl60.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl60.Controls.Add(Me.HScrollBar4)
        PanelControl60.Controls.Add(Me.ProgressBarControl11)
        PanelControl60.Controls.Add(Me.Label173)
        PanelControl60.Controls.Add(Me.Label174)
        PanelControl60.Location = New System.Drawing.Point(6, 112)
        PanelControl60.LookAndFeel.SkinName = "iMaginary"
        PanelControl60.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl60.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl60.Name = "PanelControl60"
        PanelControl60.Size = New System.Drawing.Size(212, 38)
        PanelControl60.TabIndex = 109
        PanelControl60.Text = "PanelControl60"
        HScrollBar4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        HScrollBar4.Cursor = System.Windows.Forms.Cursors.Hand
        HScrollBar4.Location = New System.Drawing.Point(13, 23)
        HScrollBar4.LookAndFeel.SkinName = "iMaginary"
        HScrollBar4.LookAndFeel.UseDefaultLookAndFeel = False
        HScrollBar4.Maximum = 110
        HScrollBar4.Minimum = 10
        HScrollBar4.Name = "HScrollBar4"
        HScrollBar4.Size = New System.Drawing.Size(185, 8)
        HScrollBar4.TabIndex = 80
        HScrollBar4.Value = 100
        ProgressBarControl11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ProgressBarControl11.EditValue = 100
        ProgressBarControl11.Location = New System.Drawing.Point(3, 2)
        ProgressBarControl11.Name = "ProgressBarControl11"
        ProgressBarControl11.Properties.AllowFocused = False
        ProgressBarControl11.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        ProgressBarControl11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ProgressBarControl11.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        ProgressBarControl11.Properties.Appearance.Options.UseBackColor = True
        ProgressBarControl11.Properties.Appearance.Options.UseFont = True
        ProgressBarControl11.Properties.Appearance.Options.UseForeColor = True
        ProgressBarControl11.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        ProgressBarControl11.Properties.EndColor = System.Drawing.Color.SkyBlue
        ProgressBarControl11.Properties.LookAndFeel.SkinName = "iMaginary"
        ProgressBarControl11.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        ProgressBarControl11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        ProgressBarControl11.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        ProgressBarControl11.Properties.ReadOnly = True
        ProgressBarControl11.Properties.ShowTitle = True
        ProgressBarControl11.Properties.StartColor = System.Drawing.Color.Transparent
        ProgressBarControl11.Properties.Step = 5
        ProgressBarControl11.Size = New System.Drawing.Size(207, 13)
        ProgressBarControl11.TabIndex = 73
        ProgressBarControl11.TabStop = False
        Label173.BackColor = System.Drawing.Color.Transparent
        Label173.Location = New System.Drawing.Point(0, 20)
        Label173.Name = "Label173"
        Label173.Size = New System.Drawing.Size(15, 13)
        Label173.TabIndex = 81
        Label173.Text = "-"
        Label173.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Label174.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label174.BackColor = System.Drawing.Color.Transparent
        Label174.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label174.Location = New System.Drawing.Point(198, 22)
        Label174.Name = "Label174"
        Label174.Size = New System.Drawing.Size(15, 13)
        Label174.TabIndex = 82
        Label174.Text = "+"
        Label174.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Label175.BackColor = System.Drawing.Color.Transparent
        Label175.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label175.Location = New System.Drawing.Point(142, 100)
        Label175.Name = "Label175"
        Label175.Size = New System.Drawing.Size(74, 13)
        Label175.TabIndex = 110
        Label175.Text = "Opacity"
        Label175.TextAlign = System.Drawing.ContentAlignment.TopRight
        PanelControl55.Appearance.BackColor = System.Drawing.Color.Transparent
        PanelControl55.Appearance.BackColor2 = System.Drawing.Color.Transparent
        PanelControl55.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl55.Appearance.Options.UseBackColor = True
        PanelControl55.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl55.Controls.Add(Me.Label167)
        PanelControl55.Controls.Add(Me.CheckedListBoxControl3)
        PanelControl55.Controls.Add(Me.Label146)
        PanelControl55.Controls.Add(Me.Label145)
        PanelControl55.Location = New System.Drawing.Point(6, 156)
        PanelControl55.LookAndFeel.SkinName = "iMaginary"
        PanelControl55.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl55.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl55.Name = "PanelControl55"
        PanelControl55.Size = New System.Drawing.Size(306, 154)
        PanelControl55.TabIndex = 106
        PanelControl55.Text = "PanelControl55"
        Label167.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label167.ForeColor = System.Drawing.Color.DimGray
        Label167.Location = New System.Drawing.Point(6, 134)
        Label167.Name = "Label167"
        Label167.Size = New System.Drawing.Size(294, 15)
        Label167.TabIndex = 107
        Label167.Text = "You can specify maximum 4 drives to use with CD Tray Control"
        Label167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CheckedListBoxControl3.Location = New System.Drawing.Point(6, 27)
        CheckedListBoxControl3.LookAndFeel.SkinName = "iMaginary"
        CheckedListBoxControl3.LookAndFeel.UseDefaultLookAndFeel = False
        CheckedListBoxControl3.Name = "CheckedListBoxControl3"
        CheckedListBoxControl3.Size = New System.Drawing.Size(294, 103)
        CheckedListBoxControl3.TabIndex = 38
        Label146.Location = New System.Drawing.Point(249, 8)
        Label146.Name = "Label146"
        Label146.Size = New System.Drawing.Size(51, 13)
        Label146.TabIndex = 56
        Label146.Text = "0 - 4"
        Label146.TextAlign = System.Drawing.ContentAlignment.TopRight
        Label145.AutoSize = True
        Label145.Location = New System.Drawing.Point(6, 7)
        Label145.Name = "Label145"
        Label145.Size = New System.Drawing.Size(159, 13)
        Label145.TabIndex = 55
        Label145.Text = "CD Tray Control selected drives"
        SimpleButton84.AllowFocus = False
        SimpleButton84.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        SimpleButton84.Appearance.Options.UseFont = True
        SimpleButton84.Cursor = System.Windows.Forms.Cursors.Default
        SimpleButton84.Location = New System.Drawing.Point(202, 11)
        SimpleButton84.LookAndFeel.SkinName = "iMaginary"
        SimpleButton84.LookAndFeel.UseDefaultLookAndFeel = False
        SimpleButton84.Name = "SimpleButton84"
        SimpleButton84.Size = New System.Drawing.Size(110, 20)
        SimpleButton84.TabIndex = 54
        SimpleButton84.TabStop = False
        SimpleButton84.Text = "CD Tray Control"
        CheckEdit86.EditValue = True
        CheckEdit86.Location = New System.Drawing.Point(6, 61)
        CheckEdit86.Name = "CheckEdit86"
        CheckEdit86.Properties.AllowFocused = False
        CheckEdit86.Properties.Caption = "Display CD Tray info"
        CheckEdit86.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit86.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit86.Size = New System.Drawing.Size(127, 18)
        CheckEdit86.TabIndex = 37
        CheckEdit86.TabStop = False
        CheckEdit83.EditValue = True
        CheckEdit83.Location = New System.Drawing.Point(6, 13)
        CheckEdit83.Name = "CheckEdit83"
        CheckEdit83.Properties.AllowFocused = False
        CheckEdit83.Properties.Caption = "Enable the CD Tray Control Icon"
        CheckEdit83.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit83.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit83.Size = New System.Drawing.Size(178, 18)
        CheckEdit83.TabIndex = 37
        CheckEdit83.TabStop = False
        PanelControl52.Appearance.BackColor = System.Drawing.Color.Transparent
        PanelControl52.Appearance.BackColor2 = System.Drawing.Color.Transparent
        PanelControl52.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl52.Appearance.Options.UseBackColor = True
        PanelControl52.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl52.Controls.Add(Me.PanelControl59)
        PanelControl52.Controls.Add(Me.Label143)
        PanelControl52.Controls.Add(Me.SpinEdit12)
        PanelControl52.Controls.Add(Me.CheckEdit82)
        PanelControl52.Location = New System.Drawing.Point(169, 9)
        PanelControl52.LookAndFeel.SkinName = "iMaginary"
        PanelControl52.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl52.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl52.Name = "PanelControl52"
        PanelControl52.Size = New System.Drawing.Size(318, 316)
        PanelControl52.TabIndex = 99
        PanelControl52.Text = "PanelControl52"
        PanelControl52.Visible = False
        PanelControl59.Appearance.BackColor = System.Drawing.Color.Transparent
        PanelControl59.Appearance.BackColor2 = System.Drawing.Color.Transparent
        PanelControl59.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        PanelControl59.Appearance.Options.UseBackColor = True
        PanelControl59.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        PanelControl59.Controls.Add(Me.CheckEdit92)
        PanelControl59.Controls.Add(Me.CheckEdit81)
        PanelControl59.Controls.Add(Me.CheckEdit91)
        PanelControl59.Controls.Add(Me.CheckEdit90)
        PanelControl59.Controls.Add(Me.CheckEdit84)
        PanelControl59.Controls.Add(Me.CheckEdit85)
        PanelControl59.Controls.Add(Me.CheckEdit89)
        PanelControl59.Controls.Add(Me.CheckEdit87)
        PanelControl59.Controls.Add(Me.CheckEdit88)
        PanelControl59.Location = New System.Drawing.Point(6, 156)
        PanelControl59.LookAndFeel.SkinName = "iMaginary"
        PanelControl59.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        PanelControl59.LookAndFeel.UseDefaultLookAndFeel = False
        PanelControl59.Name = "PanelControl59"
        PanelControl59.Size = New System.Drawing.Size(306, 154)
        PanelControl59.TabIndex = 100
        PanelControl59.Text = "PanelControl59"
        CheckEdit92.Location = New System.Drawing.Point(9, 128)
        CheckEdit92.Name = "CheckEdit92"
        CheckEdit92.Properties.AllowFocused = False
        CheckEdit92.Properties.Caption = "Lock trays at Shutdown Scheduler start"
        CheckEdit92.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit92.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit92.Size = New System.Drawing.Size(224, 18)
        CheckEdit92.TabIndex = 83
        CheckEdit92.TabStop = False
        CheckEdit81.Location = New System.Drawing.Point(6, 6)
        CheckEdit81.Name = "CheckEdit81"
        CheckEdit81.Properties.AllowFocused = False
        CheckEdit81.Properties.Caption = "Close drive's door on..."
        CheckEdit81.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit81.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit81.Size = New System.Drawing.Size(136, 18)
        CheckEdit81.TabIndex = 71
        CheckEdit81.TabStop = False
        CheckEdit91.Location = New System.Drawing.Point(9, 106)
        CheckEdit91.Name = "CheckEdit91"
        CheckEdit91.Properties.AllowFocused = False
        CheckEdit91.Properties.Caption = "Close trays at Shutdown Scheduler start"
        CheckEdit91.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit91.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit91.Size = New System.Drawing.Size(224, 18)
        CheckEdit91.TabIndex = 81
        CheckEdit91.TabStop = False
        CheckEdit90.Location = New System.Drawing.Point(105, 80)
        CheckEdit90.Name = "CheckEdit90"
        CheckEdit90.Properties.AllowFocused = False
        CheckEdit90.Properties.Caption = "Log Off"
        CheckEdit90.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit90.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit90.Size = New System.Drawing.Size(85, 18)
        CheckEdit90.TabIndex = 82
        CheckEdit90.TabStop = False
        CheckEdit84.Location = New System.Drawing.Point(105, 32)
        CheckEdit84.Name = "CheckEdit84"
        CheckEdit84.Properties.AllowFocused = False
        CheckEdit84.Properties.Caption = "Shutdown"
        CheckEdit84.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit84.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit84.Size = New System.Drawing.Size(85, 18)
        CheckEdit84.TabIndex = 75
        CheckEdit84.TabStop = False
        CheckEdit85.Location = New System.Drawing.Point(105, 56)
        CheckEdit85.Name = "CheckEdit85"
        CheckEdit85.Properties.AllowFocused = False
        CheckEdit85.Properties.Caption = "Restart"
        CheckEdit85.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit85.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit85.Size = New System.Drawing.Size(85, 18)
        CheckEdit85.TabIndex = 76
        CheckEdit85.TabStop = False
        CheckEdit89.Location = New System.Drawing.Point(196, 80)
        CheckEdit89.Name = "CheckEdit89"
        CheckEdit89.Properties.AllowFocused = False
        CheckEdit89.Properties.Caption = "Turn Off Monitor"
        CheckEdit89.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit89.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit89.Size = New System.Drawing.Size(104, 18)
        CheckEdit89.TabIndex = 79
        CheckEdit89.TabStop = False
        CheckEdit87.Location = New System.Drawing.Point(196, 32)
        CheckEdit87.Name = "CheckEdit87"
        CheckEdit87.Properties.AllowFocused = False
        CheckEdit87.Properties.Caption = "Hibernation"
        CheckEdit87.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit87.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit87.Size = New System.Drawing.Size(89, 18)
        CheckEdit87.TabIndex = 77
        CheckEdit87.TabStop = False
        CheckEdit88.Location = New System.Drawing.Point(196, 56)
        CheckEdit88.Name = "CheckEdit88"
        CheckEdit88.Properties.AllowFocused = False
        CheckEdit88.Properties.Caption = "Stand By"
        CheckEdit88.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit88.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit88.Size = New System.Drawing.Size(89, 18)
        CheckEdit88.TabIndex = 78
        CheckEdit88.TabStop = False
        Label143.AutoSize = True
        Label143.Location = New System.Drawing.Point(190, 15)
        Label143.Name = "Label143"
        Label143.Size = New System.Drawing.Size(46, 13)
        Label143.TabIndex = 74
        Label143.Text = "seconds"
        SpinEdit12.EditValue = New Decimal(New Integer() {3, 0, 0, 0})
        SpinEdit12.Location = New System.Drawing.Point(139, 11)
        SpinEdit12.Name = "SpinEdit12"
        SpinEdit12.Properties.AllowFocused = False
        SpinEdit12.Properties.Appearance.BackColor = System.Drawing.Color.White
        SpinEdit12.Properties.Appearance.Options.UseBackColor = True
        SpinEdit12.Properties.Appearance.Options.UseTextOptions = True
        SpinEdit12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        SpinEdit12.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        SpinEdit12.Properties.LookAndFeel.SkinName = "iMaginary"
        SpinEdit12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        SpinEdit12.Properties.Mask.EditMask = "N00"
        SpinEdit12.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        SpinEdit12.Properties.MinValue = New Decimal(New Integer() {3, 0, 0, 0})
        SpinEdit12.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        SpinEdit12.Size = New System.Drawing.Size(45, 20)
        SpinEdit12.TabIndex = 73
        SpinEdit12.TabStop = False
        CheckEdit82.EditValue = True
        CheckEdit82.Location = New System.Drawing.Point(6, 13)
        CheckEdit82.Name = "CheckEdit82"
        CheckEdit82.Properties.AllowFocused = False
        CheckEdit82.Properties.Caption = "Close CD tray after..."
        CheckEdit82.Properties.LookAndFeel.SkinName = "iMaginary"
        CheckEdit82.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        CheckEdit82.Size = New System.Drawing.Size(127, 18)
        CheckEdit82.TabIndex = 69
        CheckEdit82.TabStop = False
        PanelControl53.Appearance.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
