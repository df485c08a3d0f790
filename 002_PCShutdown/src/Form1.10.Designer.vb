Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PanelControl28.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl28.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl28.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl28.Appearance.Options.UseBackColor = True
        Me.PanelControl28.Appearance.Options.UseBorderColor = True
        Me.PanelControl28.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl28.Controls.Add(Me.ProgressBarControl5)
        Me.PanelControl28.Controls.Add(Me.Label78)
        Me.PanelControl28.Location = New System.Drawing.Point(6, 148)
        Me.PanelControl28.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl28.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl28.Name = "PanelControl28"
        Me.PanelControl28.Size = New System.Drawing.Size(112, 38)
        Me.PanelControl28.TabIndex = 89
        Me.PanelControl28.Text = "PanelControl28"
        '
        'ProgressBarControl5
        '
        Me.ProgressBarControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl5.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl5.Name = "ProgressBarControl5"
        Me.ProgressBarControl5.Properties.AllowFocused = False
        Me.ProgressBarControl5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl5.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl5.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl5.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl5.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl5.Properties.EndColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl5.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl5.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl5.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl5.Properties.ReadOnly = True
        Me.ProgressBarControl5.Properties.ShowTitle = True
        Me.ProgressBarControl5.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl5.Size = New System.Drawing.Size(105, 13)
        Me.ProgressBarControl5.TabIndex = 82
        Me.ProgressBarControl5.TabStop = False
        '
        'Label78
        '
        Me.Label78.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(4, 20)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(104, 15)
        Me.Label78.TabIndex = 84
        Me.Label78.Text = "---"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelControl27
        '
        Me.PanelControl27.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl27.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl27.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl27.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl27.Appearance.Options.UseBackColor = True
        Me.PanelControl27.Appearance.Options.UseBorderColor = True
        Me.PanelControl27.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl27.Controls.Add(Me.ProgressBarControl4)
        Me.PanelControl27.Controls.Add(Me.Label75)
        Me.PanelControl27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelControl27.Location = New System.Drawing.Point(6, 84)
        Me.PanelControl27.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl27.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl27.Name = "PanelControl27"
        Me.PanelControl27.Size = New System.Drawing.Size(227, 38)
        Me.PanelControl27.TabIndex = 88
        Me.PanelControl27.Text = "PanelControl27"
        '
        'ProgressBarControl4
        '
        Me.ProgressBarControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl4.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl4.Name = "ProgressBarControl4"
        Me.ProgressBarControl4.Properties.AllowFocused = False
        Me.ProgressBarControl4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl4.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl4.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl4.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl4.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl4.Properties.EndColor = System.Drawing.Color.Chocolate
        Me.ProgressBarControl4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl4.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl4.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl4.Properties.ReadOnly = True
        Me.ProgressBarControl4.Properties.ShowTitle = True
        Me.ProgressBarControl4.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl4.Size = New System.Drawing.Size(220, 13)
        Me.ProgressBarControl4.TabIndex = 79
        Me.ProgressBarControl4.TabStop = False
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(4, 20)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(219, 15)
        Me.Label75.TabIndex = 81
        Me.Label75.Text = "---"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelControl26
        '
        Me.PanelControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl26.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl26.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl26.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl26.Appearance.Options.UseBackColor = True
        Me.PanelControl26.Appearance.Options.UseBorderColor = True
        Me.PanelControl26.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl26.Controls.Add(Me.ProgressBarControl3)
        Me.PanelControl26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelControl26.Location = New System.Drawing.Point(95, 49)
        Me.PanelControl26.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl26.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl26.Name = "PanelControl26"
        Me.PanelControl26.Size = New System.Drawing.Size(138, 19)
        Me.PanelControl26.TabIndex = 87
        Me.PanelControl26.Text = "PanelControl26"
        '
        'ProgressBarControl3
        '
        Me.ProgressBarControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl3.EditValue = 50
        Me.ProgressBarControl3.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl3.Name = "ProgressBarControl3"
        Me.ProgressBarControl3.Properties.AllowFocused = False
        Me.ProgressBarControl3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl3.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl3.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl3.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl3.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl3.Properties.DisplayFormat.FormatString = "Free #""%"""
        Me.ProgressBarControl3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ProgressBarControl3.Properties.EditFormat.FormatString = "Free #""%"""
        Me.ProgressBarControl3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ProgressBarControl3.Properties.EndColor = System.Drawing.Color.Chocolate
        Me.ProgressBarControl3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl3.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl3.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl3.Properties.ReadOnly = True
        Me.ProgressBarControl3.Properties.ShowTitle = True
        Me.ProgressBarControl3.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl3.Size = New System.Drawing.Size(131, 13)
        Me.ProgressBarControl3.TabIndex = 74
        Me.ProgressBarControl3.TabStop = False
        '
        'Label79
        '
        Me.Label79.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.DimGray
        Me.Label79.Location = New System.Drawing.Point(6, 136)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(227, 15)
        Me.Label79.TabIndex = 83
        Me.Label79.Text = "Shutdown Scheduler RAM Usage"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.DimGray
        Me.Label77.Location = New System.Drawing.Point(114, 72)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(118, 15)
        Me.Label77.TabIndex = 80
        Me.Label77.Text = "System RAM Usage"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.DimGray
        Me.Label74.Location = New System.Drawing.Point(129, 37)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(103, 11)
        Me.Label74.TabIndex = 75
        Me.Label74.Text = "System CPU Usage"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(12, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(76, 13)
        Me.Label73.TabIndex = 46
        Me.Label73.Text = "System Info"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl7.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl7.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl7.Controls.Add(Me.SimpleButton71)
        Me.PanelControl7.Controls.Add(Me.SimpleButton70)
        Me.PanelControl7.Controls.Add(Me.SimpleButton61)
        Me.PanelControl7.Controls.Add(Me.SimpleButton58)
        Me.PanelControl7.Controls.Add(Me.Label27)
        Me.PanelControl7.Controls.Add(Me.SimpleButton7)
        Me.PanelControl7.Controls.Add(Me.SimpleButton6)
        Me.PanelControl7.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl7.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl7.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl7.TabIndex = 53
        Me.PanelControl7.Text = "PanelControl7"
        Me.PanelControl7.Visible = False
        '
        'SimpleButton71
        '
        Me.SimpleButton71.AllowFocus = False
        Me.SimpleButton71.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton71.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton71.Location = New System.Drawing.Point(6, 178)
        Me.SimpleButton71.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton71.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton71.Name = "SimpleButton71"
        Me.SimpleButton71.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton71.TabIndex = 92
        Me.SimpleButton71.TabStop = False
        Me.SimpleButton71.Text = "Launch MS Task Manager"
        '
        'SimpleButton70
        '
        Me.SimpleButton70.AllowFocus = False
        Me.SimpleButton70.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton70.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton70.Location = New System.Drawing.Point(6, 204)
        Me.SimpleButton70.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton70.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton70.Name = "SimpleButton70"
        Me.SimpleButton70.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton70.TabIndex = 91
        Me.SimpleButton70.TabStop = False
        Me.SimpleButton70.Text = "Launch MS Display Properties and Settings"
        '
        'SimpleButton61
        '
        Me.SimpleButton61.AllowFocus = False
        Me.SimpleButton61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton61.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton61.Location = New System.Drawing.Point(6, 152)
        Me.SimpleButton61.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton61.Name = "SimpleButton61"
        Me.SimpleButton61.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton61.TabIndex = 90
        Me.SimpleButton61.TabStop = False
        Me.SimpleButton61.Text = "Launch Shutdown Scheduler Calendar"
        '
        'SimpleButton58
        '
        Me.SimpleButton58.AllowFocus = False
        Me.SimpleButton58.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton58.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton58.Location = New System.Drawing.Point(6, 230)
        Me.SimpleButton58.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton58.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton58.Name = "SimpleButton58"
        Me.SimpleButton58.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton58.TabIndex = 47
        Me.SimpleButton58.TabStop = False
        Me.SimpleButton58.Text = "Launch MS Power Options"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 13)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "External Tools"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.AllowFocus = False
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton7.Location = New System.Drawing.Point(6, 282)
        Me.SimpleButton7.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton7.TabIndex = 43
        Me.SimpleButton7.TabStop = False
        Me.SimpleButton7.Text = "Launch MS Command Prompt"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.AllowFocus = False
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton6.Location = New System.Drawing.Point(6, 256)
        Me.SimpleButton6.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton6.TabIndex = 42
        Me.SimpleButton6.TabStop = False
        Me.SimpleButton6.Text = "Launch MS Remote Shutdown"
        '
        'PanelControl9
        '
        Me.PanelControl9.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl9.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl9.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl9.Appearance.Options.UseBackColor = True
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl9.Controls.Add(Me.SimpleButton62)
        Me.PanelControl9.Controls.Add(Me.Label116)
        Me.PanelControl9.Controls.Add(Me.SimpleButton57)
        Me.PanelControl9.Controls.Add(Me.SimpleButton56)
        Me.PanelControl9.Controls.Add(Me.SimpleButton14)
        Me.PanelControl9.Controls.Add(Me.Label32)
        Me.PanelControl9.Controls.Add(Me.SimpleButton12)
        Me.PanelControl9.Controls.Add(Me.SimpleButton13)
        Me.PanelControl9.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl9.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl9.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl9.TabIndex = 54
        Me.PanelControl9.Text = "PanelControl9"
        Me.PanelControl9.Visible = False
        '
        'SimpleButton62
        '
        Me.SimpleButton62.AllowFocus = False
        Me.SimpleButton62.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton62.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton62.Location = New System.Drawing.Point(6, 38)
        Me.SimpleButton62.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton62.Name = "SimpleButton62"
        Me.SimpleButton62.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton62.TabIndex = 51
        Me.SimpleButton62.TabStop = False
        Me.SimpleButton62.Text = "Turn Off Monitor"
        '
        'Label116
        '
        Me.Label116.ForeColor = System.Drawing.Color.DimGray
        Me.Label116.Location = New System.Drawing.Point(5, 200)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(229, 113)
        Me.Label116.TabIndex = 50
        Me.Label116.Text = resources.GetString("Label116.Text")
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SimpleButton57
        '
        Me.SimpleButton57.AllowFocus = False
        Me.SimpleButton57.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton57.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton57.Location = New System.Drawing.Point(6, 168)
        Me.SimpleButton57.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton57.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton57.Name = "SimpleButton57"
        Me.SimpleButton57.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton57.TabIndex = 49
        Me.SimpleButton57.TabStop = False
        Me.SimpleButton57.Text = "Standby Computer Now"
        '
        'SimpleButton56
        '
        Me.SimpleButton56.AllowFocus = False
        Me.SimpleButton56.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton56.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton56.Location = New System.Drawing.Point(6, 142)
        Me.SimpleButton56.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton56.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton56.Name = "SimpleButton56"
        Me.SimpleButton56.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton56.TabIndex = 48
        Me.SimpleButton56.TabStop = False
        Me.SimpleButton56.Text = "Hibernate Computer Now (*)"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.AllowFocus = False
        Me.SimpleButton14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton14.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton14.Location = New System.Drawing.Point(6, 116)
        Me.SimpleButton14.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton14.TabIndex = 47
        Me.SimpleButton14.TabStop = False
        Me.SimpleButton14.Text = "Log Off Now"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(86, 13)
        Me.Label32.TabIndex = 46
        Me.Label32.Text = "Direct Actions"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.AllowFocus = False
        Me.SimpleButton12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton12.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton12.Location = New System.Drawing.Point(6, 90)
        Me.SimpleButton12.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton12.TabIndex = 43
        Me.SimpleButton12.TabStop = False
        Me.SimpleButton12.Text = "Restart Computer Now"
        '
        'SimpleButton13
        '
        Me.SimpleButton13.AllowFocus = False
        Me.SimpleButton13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton13.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton13.Location = New System.Drawing.Point(6, 64)
        Me.SimpleButton13.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(230, 20)
        Me.SimpleButton13.TabIndex = 42
        Me.SimpleButton13.TabStop = False
        Me.SimpleButton13.Text = "Shutdown Computer Now"
        '
        'PanelControl23
        '
        Me.PanelControl23.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl23.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl23.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl23.Appearance.Options.UseBackColor = True
        Me.PanelControl23.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl23.Controls.Add(Me.SimpleButton64)
        Me.PanelControl23.Controls.Add(Me.SimpleButton36)
        Me.PanelControl23.Controls.Add(Me.Label70)
        Me.PanelControl23.Controls.Add(Me.Label69)
        Me.PanelControl23.Controls.Add(Me.Label68)
        Me.PanelControl23.Controls.Add(Me.TextEdit10)
        Me.PanelControl23.Controls.Add(Me.Label67)
        Me.PanelControl23.Controls.Add(Me.TextEdit9)
        Me.PanelControl23.Controls.Add(Me.Label66)
        Me.PanelControl23.Controls.Add(Me.TextEdit8)
        Me.PanelControl23.Controls.Add(Me.Label65)
        Me.PanelControl23.Controls.Add(Me.CheckEdit31)
        Me.PanelControl23.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl23.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl23.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl23.Name = "PanelControl23"
        Me.PanelControl23.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl23.TabIndex = 69
        Me.PanelControl23.Text = "PanelControl23"
        Me.PanelControl23.Visible = False
        '
        'SimpleButton64
        '
        Me.SimpleButton64.AllowFocus = False
        Me.SimpleButton64.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton64.Location = New System.Drawing.Point(15, 134)
        Me.SimpleButton64.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton64.Name = "SimpleButton64"
        Me.SimpleButton64.Size = New System.Drawing.Size(208, 20)
        Me.SimpleButton64.TabIndex = 73
        Me.SimpleButton64.TabStop = False
        Me.SimpleButton64.Text = """Cancel"" Password Protection Options"
        '
        'SimpleButton36
        '
        Me.SimpleButton36.AllowFocus = False
        Me.SimpleButton36.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton36.Enabled = False
        Me.SimpleButton36.Location = New System.Drawing.Point(15, 290)
        Me.SimpleButton36.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton36.Name = "SimpleButton36"
        Me.SimpleButton36.Size = New System.Drawing.Size(208, 20)
        Me.SimpleButton36.TabIndex = 64
        Me.SimpleButton36.TabStop = False
        Me.SimpleButton36.Text = "Save New Password"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(15, 243)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(208, 50)
        Me.Label70.TabIndex = 66
        Me.Label70.Text = "If you lose or forget the password it cannot be recovered." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Remember..."
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(15, 116)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(208, 13)
        Me.Label69.TabIndex = 65
        Me.Label69.Text = "No password specified"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(22, 206)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(117, 13)
        Me.Label68.TabIndex = 53
        Me.Label68.Text = "Confirm New Password"
        '
        'TextEdit10
        '
        Me.TextEdit10.Location = New System.Drawing.Point(15, 222)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.AllowFocused = False
        Me.TextEdit10.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit10.Properties.MaxLength = 24
        Me.TextEdit10.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit10.Size = New System.Drawing.Size(208, 20)
        Me.TextEdit10.TabIndex = 2
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(22, 165)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(77, 13)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "New Password"
        '
        'TextEdit9
        '
        Me.TextEdit9.Location = New System.Drawing.Point(15, 181)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.AllowFocused = False
        Me.TextEdit9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit9.Properties.MaxLength = 24
        Me.TextEdit9.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit9.Size = New System.Drawing.Size(207, 20)
        Me.TextEdit9.TabIndex = 1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(22, 74)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 13)
        Me.Label66.TabIndex = 49
        Me.Label66.Text = "Password"
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(15, 90)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.AllowFocused = False
        Me.TextEdit8.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit8.Properties.MaxLength = 24
        Me.TextEdit8.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextEdit8.Size = New System.Drawing.Size(207, 20)
        Me.TextEdit8.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(12, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(173, 13)
        Me.Label65.TabIndex = 47
        Me.Label65.Text = "Settings Password Protection"
        '
        'CheckEdit31
        '
        Me.CheckEdit31.Location = New System.Drawing.Point(15, 49)
        Me.CheckEdit31.Name = "CheckEdit31"
        Me.CheckEdit31.Properties.AllowFocused = False
        Me.CheckEdit31.Properties.Caption = "Protect settings from changes"
        Me.CheckEdit31.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit31.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit31.Size = New System.Drawing.Size(191, 18)
        Me.CheckEdit31.TabIndex = 32
        Me.CheckEdit31.TabStop = False
        '
        'PanelControl12
        '
        Me.PanelControl12.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl12.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl12.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl12.Appearance.Options.UseBackColor = True
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl12.Controls.Add(Me.Label48)
        Me.PanelControl12.Controls.Add(Me.Label47)
        Me.PanelControl12.Controls.Add(Me.HyperLinkEdit1)
        Me.PanelControl12.Controls.Add(Me.Label46)
        Me.PanelControl12.Controls.Add(Me.Label41)
        Me.PanelControl12.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl12.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl12.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl12.TabIndex = 64
        Me.PanelControl12.Text = "PanelControl12"
        Me.PanelControl12.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(12, 108)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(61, 13)
        Me.Label48.TabIndex = 51
        Me.Label48.Text = "Feedback"
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(17, 44)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(203, 28)
        Me.Label47.TabIndex = 50
        Me.Label47.Text = "No registration is required to use this software"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.EditValue = "mailto:develop@vendor.example"
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(20, 230)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.AllowFocused = False
        Me.HyperLinkEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.HyperLinkEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Properties.Caption = "develop@vendor.example"
        Me.HyperLinkEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.HyperLinkEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(200, 18)
        Me.HyperLinkEdit1.TabIndex = 49
        Me.HyperLinkEdit1.TabStop = False
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(17, 135)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(203, 88)
        Me.Label46.TabIndex = 47
        Me.Label46.Text = "No registration is required to use this software"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 13)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "Registration"
        '
        'PanelControl13
        '
        Me.PanelControl13.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl13.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl13.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl13.Appearance.Options.UseBackColor = True
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl13.Controls.Add(Me.Label118)
        Me.PanelControl13.Controls.Add(Me.Label86)
        Me.PanelControl13.Controls.Add(Me.Label87)
        Me.PanelControl13.Controls.Add(Me.CheckEdit22)
        Me.PanelControl13.Controls.Add(Me.Label43)
        Me.PanelControl13.Controls.Add(Me.PictureEdit7)
        Me.PanelControl13.Controls.Add(Me.SimpleButton23)
        Me.PanelControl13.Controls.Add(Me.Label42)
        Me.PanelControl13.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl13.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl13.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl13.TabIndex = 65
        Me.PanelControl13.Text = "PanelControl13"
        Me.PanelControl13.Visible = False
        '
        'Label118
        '
        Me.Label118.ForeColor = System.Drawing.Color.DimGray
        Me.Label118.Location = New System.Drawing.Point(18, 218)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(202, 78)
        Me.Label118.TabIndex = 74
        Me.Label118.Text = "This software might seem not responding anymore for a few seconds during updates " & _
            "checks if the vendor.example server experiences technical issues."
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(18, 141)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(202, 70)
        Me.Label86.TabIndex = 73
        Me.Label86.Text = "---"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(18, 118)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(202, 13)
        Me.Label87.TabIndex = 72
        Me.Label87.Text = "Last Updates Check"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckEdit22
        '
        Me.CheckEdit22.EditValue = True
        Me.CheckEdit22.Location = New System.Drawing.Point(15, 49)
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Properties.AllowFocused = False
        Me.CheckEdit22.Properties.Caption = "Auto Check Updates"
        Me.CheckEdit22.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit22.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit22.Size = New System.Drawing.Size(132, 18)
        Me.CheckEdit22.TabIndex = 57
        Me.CheckEdit22.TabStop = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
