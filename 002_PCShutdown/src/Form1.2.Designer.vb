Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        CType(Me.PanelControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.SpinEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CheckEdit75.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit73.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit67.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit65.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit66.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit62.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit61.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit69.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.CheckEdit74.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit68.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit59.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit60.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl16.SuspendLayout()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl17.SuspendLayout()
        CType(Me.PictureEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl51.SuspendLayout()
        CType(Me.CalcEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoExEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoExEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl25.SuspendLayout()
        CType(Me.PanelControl41, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl41.SuspendLayout()
        CType(Me.PanelControl40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl40.SuspendLayout()
        CType(Me.ProgressBarControl9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl31.SuspendLayout()
        CType(Me.SpinEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl30.SuspendLayout()
        CType(Me.ProgressBarControl7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl29, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl29.SuspendLayout()
        CType(Me.ProgressBarControl6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl28.SuspendLayout()
        CType(Me.ProgressBarControl5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl27.SuspendLayout()
        CType(Me.ProgressBarControl4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl26.SuspendLayout()
        CType(Me.ProgressBarControl3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.PanelControl23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl23.SuspendLayout()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl32.SuspendLayout()
        CType(Me.CheckEdit43.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit42.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit39.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl33.SuspendLayout()
        CType(Me.ProgressBarControl8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit36.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit41.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit40.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit38.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit37.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit35.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit34.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit33.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.PictureEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerformanceCounter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit70.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit71.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit72.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl1.Controls.Add(Me.PanelControl24)
        Me.PanelControl1.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl1.Controls.Add(Me.SimpleButton4)
        Me.PanelControl1.Controls.Add(Me.SimpleButton3)
        Me.PanelControl1.Controls.Add(Me.SimpleButton2)
        Me.PanelControl1.Controls.Add(Me.SimpleButton1)
        Me.PanelControl1.Controls.Add(Me.SimpleButton67)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(511, 429)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Text = "PanelControl1"
        '
        'PanelControl24
        '
        Me.PanelControl24.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl24.Appearance.Options.UseBackColor = True
        Me.PanelControl24.Controls.Add(Me.SimpleButton68)
        Me.PanelControl24.Controls.Add(Me.lbl_BETA_VERSION_6)
        Me.PanelControl24.Controls.Add(Me.SimpleButton40)
        Me.PanelControl24.Controls.Add(Me.SimpleButton37)
        Me.PanelControl24.Controls.Add(Me.SimpleButton38)
        Me.PanelControl24.Controls.Add(Me.PictureEdit8)
        Me.PanelControl24.Controls.Add(Me.Label71)
        Me.PanelControl24.Controls.Add(Me.SimpleButton39)
        ' The lock panel covers the window; its children are placed and anchored for that size.
        Me.PanelControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl24.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl24.LookAndFeel.SkinName = "Money Twins"
        Me.PanelControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl24.Name = "PanelControl24"
        Me.PanelControl24.Size = New System.Drawing.Size(36, 26)
        Me.PanelControl24.TabIndex = 6
        Me.PanelControl24.Text = "PanelControl24"
        Me.PanelControl24.Visible = False
        '
        'SimpleButton68
        '
        Me.SimpleButton68.AllowFocus = False
        Me.SimpleButton68.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton68.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton68.Location = New System.Drawing.Point(69, -3)
        Me.SimpleButton68.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton68.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton68.Name = "SimpleButton68"
        Me.SimpleButton68.Size = New System.Drawing.Size(50, 23)
        Me.SimpleButton68.TabIndex = 58
        Me.SimpleButton68.TabStop = False
        Me.SimpleButton68.Text = "Help"
        '
        'lbl_BETA_VERSION_6
        '
        Me.lbl_BETA_VERSION_6.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BETA_VERSION_6.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_BETA_VERSION_6.Location = New System.Drawing.Point(84, 158)
        Me.lbl_BETA_VERSION_6.Name = "lbl_BETA_VERSION_6"
        Me.lbl_BETA_VERSION_6.Size = New System.Drawing.Size(336, 74)
        Me.lbl_BETA_VERSION_6.TabIndex = 57
        Me.lbl_BETA_VERSION_6.Text = "BETA VERSION"
        Me.lbl_BETA_VERSION_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BETA_VERSION_6.Visible = False
        '
        'SimpleButton40
        '
        Me.SimpleButton40.AllowFocus = False
        Me.SimpleButton40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton40.Location = New System.Drawing.Point(125, 394)
        Me.SimpleButton40.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton40.Name = "SimpleButton40"
        Me.SimpleButton40.Size = New System.Drawing.Size(284, 23)
        Me.SimpleButton40.TabIndex = 54
        Me.SimpleButton40.TabStop = False
        Me.SimpleButton40.Text = "---"
        '
        'SimpleButton37
        '
        Me.SimpleButton37.AllowFocus = False
        Me.SimpleButton37.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton37.Location = New System.Drawing.Point(6, 394)
        Me.SimpleButton37.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton37.Name = "SimpleButton37"
        Me.SimpleButton37.Size = New System.Drawing.Size(57, 23)
        Me.SimpleButton37.TabIndex = 52
        Me.SimpleButton37.TabStop = False
        Me.SimpleButton37.Text = "Close"
        '
        'SimpleButton38
        '
        Me.SimpleButton38.AllowFocus = False
        Me.SimpleButton38.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton38.Appearance.Options.UseFont = True
        Me.SimpleButton38.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton38.Location = New System.Drawing.Point(415, 394)
        Me.SimpleButton38.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton38.Name = "SimpleButton38"
        Me.SimpleButton38.Size = New System.Drawing.Size(83, 23)
        Me.SimpleButton38.TabIndex = 51
        Me.SimpleButton38.TabStop = False
        Me.SimpleButton38.Text = "Unlock"
        '
        'PictureEdit8
        '
        Me.PictureEdit8.EditValue = My.Resources.Resources.Clock
        Me.PictureEdit8.Location = New System.Drawing.Point(322, 261)
        Me.PictureEdit8.Name = "PictureEdit8"
        Me.PictureEdit8.Properties.AllowFocused = False
        Me.PictureEdit8.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit8.Properties.NullText = " "
        Me.PictureEdit8.Properties.ReadOnly = True
        Me.PictureEdit8.Properties.ShowMenu = False
        Me.PictureEdit8.Size = New System.Drawing.Size(178, 146)
        Me.PictureEdit8.TabIndex = 50
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label71.Location = New System.Drawing.Point(173, 373)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(158, 21)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Password Protected"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SimpleButton39
        '
        Me.SimpleButton39.AllowFocus = False
        Me.SimpleButton39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton39.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton39.Appearance.Options.UseFont = True
        Me.SimpleButton39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton39.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton39.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton39.Name = "SimpleButton39"
        Me.SimpleButton39.Size = New System.Drawing.Size(23, 23)
        Me.SimpleButton39.TabIndex = 53
        Me.SimpleButton39.TabStop = False
        Me.SimpleButton39.Text = "TalriNo.be Shutdown Manager"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XtraTabControl1.Appearance.Options.UseForeColor = True
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XtraTabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.Location = New System.Drawing.Point(6, 35)
        Me.XtraTabControl1.LookAndFeel.SkinName = "iMaginary"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(499, 359)
        Me.XtraTabControl1.TabIndex = 3
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage9, Me.XtraTabPage7, Me.XtraTabPage5, Me.XtraTabPage3, Me.XtraTabPage8, Me.XtraTabPage4, Me.XtraTabPage6})
        Me.XtraTabControl1.TabStop = False
        Me.XtraTabControl1.Text = "Scheduler"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.DarkRed
        Me.XtraTabPage1.Appearance.PageClient.ForeColor = System.Drawing.Color.Black
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Appearance.PageClient.Options.UseForeColor = True
        Me.XtraTabPage1.Controls.Add(Me.PanelControl38)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl15)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl14)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl5)
        Me.XtraTabPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.XtraTabPage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(490, 329)
        Me.XtraTabPage1.Text = "Scheduler"
        '
        'PanelControl38
        '
        Me.PanelControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl38.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl38.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl38.Appearance.Options.UseBackColor = True
        Me.PanelControl38.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl38.Controls.Add(Me.Label122)
        Me.PanelControl38.Location = New System.Drawing.Point(221, 117)
        Me.PanelControl38.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl38.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl38.Name = "PanelControl38"
        Me.PanelControl38.Size = New System.Drawing.Size(262, 160)
        Me.PanelControl38.TabIndex = 48
        Me.PanelControl38.Text = "PanelControl38"
        Me.PanelControl38.Visible = False
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label122.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.DimGray
        Me.Label122.Location = New System.Drawing.Point(3, 3)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(256, 154)
        Me.Label122.TabIndex = 41
        Me.Label122.Text = resources.GetString("Label122.Text")
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelControl15
        '
        Me.PanelControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl15.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl15.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl15.Appearance.Options.UseBackColor = True
        Me.PanelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl15.Controls.Add(Me.Label64)
        Me.PanelControl15.Controls.Add(Me.Label63)
        Me.PanelControl15.Controls.Add(Me.Label39)
        Me.PanelControl15.Controls.Add(Me.Label15)
        Me.PanelControl15.Controls.Add(Me.Label16)
        Me.PanelControl15.Controls.Add(Me.Label17)
        Me.PanelControl15.Controls.Add(Me.Label18)
        Me.PanelControl15.Controls.Add(Me.Label20)
        Me.PanelControl15.Controls.Add(Me.Label19)
        Me.PanelControl15.Controls.Add(Me.Label21)
        Me.PanelControl15.Location = New System.Drawing.Point(225, 119)
        Me.PanelControl15.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl15.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl15.Name = "PanelControl15"
        Me.PanelControl15.Size = New System.Drawing.Size(262, 160)
        Me.PanelControl15.TabIndex = 47
        Me.PanelControl15.Text = "PanelControl15"
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label64.AutoEllipsis = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(9, 83)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(224, 10)
        Me.Label64.TabIndex = 51
        Me.Label64.Text = "Launch External Program is Off"
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoEllipsis = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(9, 68)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(224, 10)
        Me.Label63.TabIndex = 50
        Me.Label63.Text = "Sound Reduction is Off"
        '
        'Label39
        '
        Me.Label39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label39.AutoEllipsis = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(9, 53)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(224, 10)
        Me.Label39.TabIndex = 49
        Me.Label39.Text = "Play Sound Alert is Off"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(9, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(224, 10)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Grace period is Off"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(9, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 10)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Retry is Off"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 38)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(224, 10)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Force shutdown is Off"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(9, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(224, 10)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Start with system is Off"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoEllipsis = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(9, 143)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(250, 15)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "User Name"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 113)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(224, 10)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Start minimized is Off"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoEllipsis = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(9, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(250, 15)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Computer Name"
        '
        'PanelControl14
        '
        Me.PanelControl14.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl14.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl14.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.PanelControl14.Appearance.Options.UseBackColor = True
        Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl14.Controls.Add(Me.Label45)
        Me.PanelControl14.Controls.Add(Me.PanelControl4)
        Me.PanelControl14.Controls.Add(Me.PanelControl3)
        Me.PanelControl14.Location = New System.Drawing.Point(3, 9)
        Me.PanelControl14.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl14.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(216, 270)
        Me.PanelControl14.TabIndex = 46
        Me.PanelControl14.Text = "PanelControl14"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(9, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(64, 13)
        Me.Label45.TabIndex = 47
        Me.Label45.Text = "Schedules"
        '
        'PanelControl4
        '
        Me.PanelControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl4.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl4.Appearance.Options.UseBackColor = True
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl4.Controls.Add(Me.ComboBoxEdit10)
        Me.PanelControl4.Controls.Add(Me.CheckEdit8)
        Me.PanelControl4.Controls.Add(Me.TimeEdit8)
        Me.PanelControl4.Location = New System.Drawing.Point(4, 29)
        Me.PanelControl4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(208, 30)
        Me.PanelControl4.TabIndex = 44
        Me.PanelControl4.Text = "PanelControl4"
        '
        'ComboBoxEdit10
        '
        Me.ComboBoxEdit10.EditValue = "S"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(160, 5)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.AllowFocused = False
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit10.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit10.TabIndex = 51
        Me.ComboBoxEdit10.TabStop = False
        '
        'CheckEdit8
        '
        Me.CheckEdit8.EditValue = True
        Me.CheckEdit8.Location = New System.Drawing.Point(6, 6)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.AllowFocused = False
        Me.CheckEdit8.Properties.Caption = "All Week"
        Me.CheckEdit8.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit8.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit8.TabIndex = 29
        Me.CheckEdit8.TabStop = False
        '
        'TimeEdit8
        '
        Me.TimeEdit8.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit8.Location = New System.Drawing.Point(98, 5)
        Me.TimeEdit8.Name = "TimeEdit8"
        Me.TimeEdit8.Properties.AllowFocused = False
        Me.TimeEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit8.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit8.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit8.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit8.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit8.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit8.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit8.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit8.TabIndex = 30
        Me.TimeEdit8.TabStop = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl3.Appearance.Options.UseBackColor = True
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit9)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit7)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit5)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit4)
        Me.PanelControl3.Controls.Add(Me.ComboBoxEdit3)
        Me.PanelControl3.Controls.Add(Me.CheckEdit1)
        Me.PanelControl3.Controls.Add(Me.CheckEdit2)
        Me.PanelControl3.Controls.Add(Me.CheckEdit3)
        Me.PanelControl3.Controls.Add(Me.CheckEdit4)
        Me.PanelControl3.Controls.Add(Me.CheckEdit5)
        Me.PanelControl3.Controls.Add(Me.CheckEdit6)
        Me.PanelControl3.Controls.Add(Me.TimeEdit7)
        Me.PanelControl3.Controls.Add(Me.CheckEdit7)
        Me.PanelControl3.Controls.Add(Me.TimeEdit6)
        Me.PanelControl3.Controls.Add(Me.TimeEdit1)
        Me.PanelControl3.Controls.Add(Me.TimeEdit5)
        Me.PanelControl3.Controls.Add(Me.TimeEdit2)
        Me.PanelControl3.Controls.Add(Me.TimeEdit4)
        Me.PanelControl3.Controls.Add(Me.TimeEdit3)
        Me.PanelControl3.Location = New System.Drawing.Point(4, 62)
        Me.PanelControl3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(208, 204)
        Me.PanelControl3.TabIndex = 43
        Me.PanelControl3.Text = "PanelControl3"
        '
        'ComboBoxEdit9
        '
        Me.ComboBoxEdit9.EditValue = "S"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(160, 179)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Properties.AllowFocused = False
        Me.ComboBoxEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit9.TabIndex = 56
        Me.ComboBoxEdit9.TabStop = False
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "S"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(160, 150)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.AllowFocused = False
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit8.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit8.TabIndex = 55
        Me.ComboBoxEdit8.TabStop = False
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.EditValue = "S"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(160, 121)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.AllowFocused = False
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit7.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit7.TabIndex = 54
        Me.ComboBoxEdit7.TabStop = False
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "S"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(160, 91)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.AllowFocused = False
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit6.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit6.TabIndex = 53
        Me.ComboBoxEdit6.TabStop = False
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.EditValue = "S"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(160, 63)
    End Sub

End Class
