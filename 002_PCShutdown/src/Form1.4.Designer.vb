Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.PanelControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl49.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl49.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl49.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl49.Appearance.Options.UseBackColor = True
        Me.PanelControl49.Appearance.Options.UseBorderColor = True
        Me.PanelControl49.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl49.Controls.Add(Me.ProgressBarControl12)
        Me.PanelControl49.Controls.Add(Me.Label139)
        Me.PanelControl49.Location = New System.Drawing.Point(6, 7)
        Me.PanelControl49.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl49.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl49.Name = "PanelControl49"
        Me.PanelControl49.Size = New System.Drawing.Size(112, 38)
        Me.PanelControl49.TabIndex = 100
        Me.PanelControl49.Text = "PanelControl49"
        '
        'ProgressBarControl12
        '
        Me.ProgressBarControl12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl12.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl12.Name = "ProgressBarControl12"
        Me.ProgressBarControl12.Properties.AllowFocused = False
        Me.ProgressBarControl12.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl12.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl12.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl12.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl12.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl12.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl12.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl12.Properties.EndColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl12.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl12.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl12.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl12.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl12.Properties.ReadOnly = True
        Me.ProgressBarControl12.Properties.ShowTitle = True
        Me.ProgressBarControl12.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl12.Size = New System.Drawing.Size(105, 13)
        Me.ProgressBarControl12.TabIndex = 82
        Me.ProgressBarControl12.TabStop = False
        '
        'Label139
        '
        Me.Label139.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label139.BackColor = System.Drawing.Color.Transparent
        Me.Label139.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Black
        Me.Label139.Location = New System.Drawing.Point(4, 20)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(104, 15)
        Me.Label139.TabIndex = 84
        Me.Label139.Text = "---"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckEdit76
        '
        Me.CheckEdit76.EditValue = True
        Me.CheckEdit76.Location = New System.Drawing.Point(6, 61)
        Me.CheckEdit76.Name = "CheckEdit76"
        Me.CheckEdit76.Properties.AllowFocused = False
        Me.CheckEdit76.Properties.Caption = "Continuously"
        Me.CheckEdit76.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit76.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit76.Size = New System.Drawing.Size(91, 18)
        Me.CheckEdit76.TabIndex = 71
        Me.CheckEdit76.TabStop = False
        '
        'CheckEdit77
        '
        Me.CheckEdit77.EditValue = True
        Me.CheckEdit77.Location = New System.Drawing.Point(6, 37)
        Me.CheckEdit77.Name = "CheckEdit77"
        Me.CheckEdit77.Properties.AllowFocused = False
        Me.CheckEdit77.Properties.Caption = "Control at start"
        Me.CheckEdit77.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit77.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit77.Size = New System.Drawing.Size(104, 18)
        Me.CheckEdit77.TabIndex = 69
        Me.CheckEdit77.TabStop = False
        '
        'CheckEdit79
        '
        Me.CheckEdit79.EditValue = True
        Me.CheckEdit79.Location = New System.Drawing.Point(6, 13)
        Me.CheckEdit79.Name = "CheckEdit79"
        Me.CheckEdit79.Properties.AllowFocused = False
        Me.CheckEdit79.Properties.Caption = "Control RAM usage"
        Me.CheckEdit79.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit79.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit79.Size = New System.Drawing.Size(142, 18)
        Me.CheckEdit79.TabIndex = 37
        Me.CheckEdit79.TabStop = False
        '
        'Label133
        '
        Me.Label133.ForeColor = System.Drawing.Color.Black
        Me.Label133.Location = New System.Drawing.Point(213, 87)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(56, 20)
        Me.Label133.TabIndex = 33
        Me.Label133.Text = "seconds"
        '
        'SimpleButton74
        '
        Me.SimpleButton74.AllowFocus = False
        Me.SimpleButton74.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton74.Location = New System.Drawing.Point(6, 148)
        Me.SimpleButton74.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton74.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton74.Name = "SimpleButton74"
        Me.SimpleButton74.Size = New System.Drawing.Size(142, 20)
        Me.SimpleButton74.TabIndex = 67
        Me.SimpleButton74.TabStop = False
        Me.SimpleButton74.Text = "Reset (Recommended)"
        '
        'PanelControl22
        '
        Me.PanelControl22.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl22.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl22.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl22.Appearance.Options.UseBackColor = True
        Me.PanelControl22.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl22.Controls.Add(Me.PanelControl39)
        Me.PanelControl22.Controls.Add(Me.CheckEdit63)
        Me.PanelControl22.Controls.Add(Me.CheckEdit58)
        Me.PanelControl22.Controls.Add(Me.CheckEdit11)
        Me.PanelControl22.Controls.Add(Me.CheckEdit9)
        Me.PanelControl22.Controls.Add(Me.Label1)
        Me.PanelControl22.Controls.Add(Me.CheckEdit10)
        Me.PanelControl22.Controls.Add(Me.Label40)
        Me.PanelControl22.Controls.Add(Me.Label2)
        Me.PanelControl22.Controls.Add(Me.SpinEdit1)
        Me.PanelControl22.Controls.Add(Me.SimpleButton22)
        Me.PanelControl22.Controls.Add(Me.SpinEdit2)
        Me.PanelControl22.Controls.Add(Me.SimpleButton21)
        Me.PanelControl22.Controls.Add(Me.CheckEdit21)
        Me.PanelControl22.Controls.Add(Me.SimpleButton20)
        Me.PanelControl22.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl22.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl22.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl22.Name = "PanelControl22"
        Me.PanelControl22.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl22.TabIndex = 93
        Me.PanelControl22.Text = "PanelControl22"
        '
        'PanelControl39
        '
        Me.PanelControl39.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl39.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl39.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl39.Appearance.Options.UseBackColor = True
        Me.PanelControl39.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl39.Controls.Add(Me.CheckEdit64)
        Me.PanelControl39.Controls.Add(Me.SimpleButton63)
        Me.PanelControl39.Controls.Add(Me.Label120)
        Me.PanelControl39.Controls.Add(Me.Label119)
        Me.PanelControl39.Location = New System.Drawing.Point(6, 176)
        Me.PanelControl39.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl39.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl39.Name = "PanelControl39"
        Me.PanelControl39.Size = New System.Drawing.Size(306, 134)
        Me.PanelControl39.TabIndex = 95
        Me.PanelControl39.Text = "PanelControl39"
        '
        'CheckEdit64
        '
        Me.CheckEdit64.EditValue = True
        Me.CheckEdit64.Location = New System.Drawing.Point(6, 29)
        Me.CheckEdit64.Name = "CheckEdit64"
        Me.CheckEdit64.Properties.AllowFocused = False
        Me.CheckEdit64.Properties.Caption = "Protect shutdown cancel by password"
        Me.CheckEdit64.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit64.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit64.Size = New System.Drawing.Size(213, 18)
        Me.CheckEdit64.TabIndex = 70
        Me.CheckEdit64.TabStop = False
        '
        'SimpleButton63
        '
        Me.SimpleButton63.AllowFocus = False
        Me.SimpleButton63.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton63.Location = New System.Drawing.Point(6, 108)
        Me.SimpleButton63.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton63.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton63.Name = "SimpleButton63"
        Me.SimpleButton63.Size = New System.Drawing.Size(294, 20)
        Me.SimpleButton63.TabIndex = 72
        Me.SimpleButton63.TabStop = False
        Me.SimpleButton63.Text = "Password Protection Settings"
        '
        'Label120
        '
        Me.Label120.AutoEllipsis = True
        Me.Label120.ForeColor = System.Drawing.Color.Crimson
        Me.Label120.Location = New System.Drawing.Point(6, 38)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(294, 72)
        Me.Label120.TabIndex = 71
        Me.Label120.Text = "A password must be specified and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """Protect Settings from Changes"" opt" & _
            "ion must be enabled in order to use this option..."
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label119
        '
        Me.Label119.AutoEllipsis = True
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(6, 7)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(294, 16)
        Me.Label119.TabIndex = 66
        Me.Label119.Text = """Cancel"" Password Protection"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckEdit63
        '
        Me.CheckEdit63.EditValue = True
        Me.CheckEdit63.Location = New System.Drawing.Point(6, 37)
        Me.CheckEdit63.Name = "CheckEdit63"
        Me.CheckEdit63.Properties.AllowFocused = False
        Me.CheckEdit63.Properties.Caption = "Force Close (Hibernate and Standby)"
        Me.CheckEdit63.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit63.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit63.Size = New System.Drawing.Size(276, 18)
        Me.CheckEdit63.TabIndex = 69
        Me.CheckEdit63.TabStop = False
        '
        'CheckEdit58
        '
        Me.CheckEdit58.EditValue = True
        Me.CheckEdit58.Location = New System.Drawing.Point(6, 61)
        Me.CheckEdit58.Name = "CheckEdit58"
        Me.CheckEdit58.Properties.AllowFocused = False
        Me.CheckEdit58.Properties.Caption = "Disable restoring on wake events (Hibernate and Standby)"
        Me.CheckEdit58.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit58.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit58.Size = New System.Drawing.Size(307, 18)
        Me.CheckEdit58.TabIndex = 68
        Me.CheckEdit58.TabStop = False
        '
        'CheckEdit11
        '
        Me.CheckEdit11.EditValue = True
        Me.CheckEdit11.Location = New System.Drawing.Point(6, 13)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.AllowFocused = False
        Me.CheckEdit11.Properties.Caption = "Force Close (Automatically end unresponsive tasks)"
        Me.CheckEdit11.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit11.Size = New System.Drawing.Size(276, 18)
        Me.CheckEdit11.TabIndex = 37
        Me.CheckEdit11.TabStop = False
        '
        'CheckEdit9
        '
        Me.CheckEdit9.EditValue = True
        Me.CheckEdit9.Location = New System.Drawing.Point(6, 85)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.AllowFocused = False
        Me.CheckEdit9.Properties.Caption = "Grace Period"
        Me.CheckEdit9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit9.Size = New System.Drawing.Size(132, 18)
        Me.CheckEdit9.TabIndex = 31
        Me.CheckEdit9.TabStop = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(216, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "xx seconds"
        '
        'CheckEdit10
        '
        Me.CheckEdit10.EditValue = True
        Me.CheckEdit10.Location = New System.Drawing.Point(6, 109)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.AllowFocused = False
        Me.CheckEdit10.Properties.Caption = "If cancelled retry after"
        Me.CheckEdit10.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit10.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit10.Size = New System.Drawing.Size(132, 18)
        Me.CheckEdit10.TabIndex = 34
        Me.CheckEdit10.TabStop = False
        '
        'Label40
        '
        Me.Label40.AutoEllipsis = True
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(6, 158)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(306, 16)
        Me.Label40.TabIndex = 65
        Me.Label40.Text = "Default Sound"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(216, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "xx minutes"
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(154, 83)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.AllowFocused = False
        Me.SpinEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit1.Properties.Mask.EditMask = "N00"
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {600, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SpinEdit1.Size = New System.Drawing.Size(56, 20)
        Me.SpinEdit1.TabIndex = 38
        Me.SpinEdit1.TabStop = False
        '
        'SimpleButton22
        '
        Me.SimpleButton22.AllowFocus = False
        Me.SimpleButton22.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton22.Location = New System.Drawing.Point(216, 131)
        Me.SimpleButton22.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton22.Name = "SimpleButton22"
        Me.SimpleButton22.Size = New System.Drawing.Size(95, 20)
        Me.SimpleButton22.TabIndex = 67
        Me.SimpleButton22.TabStop = False
        Me.SimpleButton22.Text = "Reset"
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(154, 107)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.AllowFocused = False
        Me.SpinEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit2.Properties.Mask.EditMask = "N00"
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.SpinEdit2.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SpinEdit2.Size = New System.Drawing.Size(56, 20)
        Me.SpinEdit2.TabIndex = 39
        Me.SpinEdit2.TabStop = False
        '
        'SimpleButton21
        '
        Me.SimpleButton21.AllowFocus = False
        Me.SimpleButton21.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton21.Location = New System.Drawing.Point(189, 131)
        Me.SimpleButton21.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton21.Name = "SimpleButton21"
        Me.SimpleButton21.Size = New System.Drawing.Size(21, 20)
        Me.SimpleButton21.TabIndex = 66
        Me.SimpleButton21.TabStop = False
        Me.SimpleButton21.Text = ">"
        '
        'CheckEdit21
        '
        Me.CheckEdit21.EditValue = True
        Me.CheckEdit21.Location = New System.Drawing.Point(6, 133)
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.CheckEdit21.Properties.AllowFocused = False
        Me.CheckEdit21.Properties.Caption = "Play Sound Alert"
        Me.CheckEdit21.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit21.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit21.Size = New System.Drawing.Size(132, 18)
        Me.CheckEdit21.TabIndex = 60
        Me.CheckEdit21.TabStop = False
        '
        'SimpleButton20
        '
        Me.SimpleButton20.AllowFocus = False
        Me.SimpleButton20.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton20.Location = New System.Drawing.Point(154, 131)
        Me.SimpleButton20.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton20.Size = New System.Drawing.Size(29, 20)
        Me.SimpleButton20.TabIndex = 64
        Me.SimpleButton20.TabStop = False
        Me.SimpleButton20.Text = "..."
        '
        'PanelControl20
        '
        Me.PanelControl20.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl20.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl20.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl20.Appearance.Options.UseBackColor = True
        Me.PanelControl20.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl20.Controls.Add(Me.CheckEdit30)
        Me.PanelControl20.Controls.Add(Me.CheckEdit28)
        Me.PanelControl20.Controls.Add(Me.SimpleButton31)
        Me.PanelControl20.Controls.Add(Me.PanelControl19)
        Me.PanelControl20.Controls.Add(Me.CheckEdit27)
        Me.PanelControl20.Controls.Add(Me.PanelControl18)
        Me.PanelControl20.Controls.Add(Me.Label55)
        Me.PanelControl20.Controls.Add(Me.Label61)
        Me.PanelControl20.Controls.Add(Me.SpinEdit6)
        Me.PanelControl20.Controls.Add(Me.Label54)
        Me.PanelControl20.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl20.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl20.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl20.Name = "PanelControl20"
        Me.PanelControl20.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl20.TabIndex = 90
        Me.PanelControl20.Text = "PanelControl20"
        Me.PanelControl20.Visible = False
        '
        'CheckEdit30
        '
        Me.CheckEdit30.EditValue = True
        Me.CheckEdit30.Location = New System.Drawing.Point(6, 203)
        Me.CheckEdit30.Name = "CheckEdit30"
        Me.CheckEdit30.Properties.AllowFocused = False
        Me.CheckEdit30.Properties.Caption = "Restore Initial System Sound Volume "
        Me.CheckEdit30.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit30.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit30.Size = New System.Drawing.Size(219, 18)
        Me.CheckEdit30.TabIndex = 97
        Me.CheckEdit30.TabStop = False
        '
        'CheckEdit28
        '
        Me.CheckEdit28.EditValue = True
        Me.CheckEdit28.Location = New System.Drawing.Point(6, 266)
        Me.CheckEdit28.Name = "CheckEdit28"
        Me.CheckEdit28.Properties.AllowFocused = False
        Me.CheckEdit28.Properties.Caption = "Mute"
        Me.CheckEdit28.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit28.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit28.Size = New System.Drawing.Size(56, 18)
        Me.CheckEdit28.TabIndex = 96
        Me.CheckEdit28.TabStop = False
        '
        'SimpleButton31
        '
        Me.SimpleButton31.AllowFocus = False
        Me.SimpleButton31.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton31.Location = New System.Drawing.Point(6, 290)
        Me.SimpleButton31.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton31.Name = "SimpleButton31"
        Me.SimpleButton31.Size = New System.Drawing.Size(306, 20)
        Me.SimpleButton31.TabIndex = 95
        Me.SimpleButton31.TabStop = False
        Me.SimpleButton31.Text = "Windows Volume Control"
        '
        'PanelControl19
        '
        Me.PanelControl19.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl19.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl19.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl19.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl19.Appearance.Options.UseBackColor = True
        Me.PanelControl19.Appearance.Options.UseBorderColor = True
        Me.PanelControl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl19.Controls.Add(Me.HScrollBar1)
        Me.PanelControl19.Controls.Add(Me.ProgressBarControl2)
        Me.PanelControl19.Controls.Add(Me.Label56)
        Me.PanelControl19.Controls.Add(Me.Label57)
        Me.PanelControl19.Location = New System.Drawing.Point(6, 149)
        Me.PanelControl19.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl19.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl19.Name = "PanelControl19"
        Me.PanelControl19.Size = New System.Drawing.Size(306, 38)
        Me.PanelControl19.TabIndex = 87
        Me.PanelControl19.Text = "PanelControl19"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar1.LargeChange = 50
        Me.HScrollBar1.Location = New System.Drawing.Point(13, 23)
        Me.HScrollBar1.LookAndFeel.SkinName = "iMaginary"
        Me.HScrollBar1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(279, 8)
        Me.HScrollBar1.SmallChange = 10
        Me.HScrollBar1.TabIndex = 77
        '
        'ProgressBarControl2
        '
        Me.ProgressBarControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgressBarControl2.EditValue = 100
        Me.ProgressBarControl2.Location = New System.Drawing.Point(3, 2)
        Me.ProgressBarControl2.Name = "ProgressBarControl2"
        Me.ProgressBarControl2.Properties.AllowFocused = False
        Me.ProgressBarControl2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl2.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl2.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl2.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl2.Properties.EndColor = System.Drawing.Color.DeepSkyBlue
        Me.ProgressBarControl2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl2.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl2.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl2.Properties.ReadOnly = True
        Me.ProgressBarControl2.Properties.ShowTitle = True
        Me.ProgressBarControl2.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl2.Size = New System.Drawing.Size(302, 13)
        Me.ProgressBarControl2.TabIndex = 75
        Me.ProgressBarControl2.TabStop = False
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(0, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(15, 13)
        Me.Label56.TabIndex = 78
        Me.Label56.Text = "-"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(292, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(15, 13)
        Me.Label57.TabIndex = 79
        Me.Label57.Text = "+"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckEdit27
        '
        Me.CheckEdit27.EditValue = True
        Me.CheckEdit27.Location = New System.Drawing.Point(6, 13)
        Me.CheckEdit27.Name = "CheckEdit27"
        Me.CheckEdit27.Properties.AllowFocused = False
        Me.CheckEdit27.Properties.Caption = "Reduce System Sound Volume"
        Me.CheckEdit27.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit27.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit27.Size = New System.Drawing.Size(219, 18)
        Me.CheckEdit27.TabIndex = 72
        Me.CheckEdit27.TabStop = False
        '
        'PanelControl18
        '
        Me.PanelControl18.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl18.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl18.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl18.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl18.Appearance.Options.UseBackColor = True
        Me.PanelControl18.Appearance.Options.UseBorderColor = True
        Me.PanelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl18.Controls.Add(Me.HScrollBar2)
        Me.PanelControl18.Controls.Add(Me.ProgressBarControl1)
        Me.PanelControl18.Controls.Add(Me.Label59)
        Me.PanelControl18.Controls.Add(Me.Label58)
        Me.PanelControl18.Location = New System.Drawing.Point(6, 88)
        Me.PanelControl18.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl18.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl18.Name = "PanelControl18"
        Me.PanelControl18.Size = New System.Drawing.Size(306, 38)
        Me.PanelControl18.TabIndex = 86
        Me.PanelControl18.Text = "PanelControl18"
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HScrollBar2.LargeChange = 50
        Me.HScrollBar2.Location = New System.Drawing.Point(13, 23)
        Me.HScrollBar2.LookAndFeel.SkinName = "iMaginary"
        Me.HScrollBar2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(279, 8)
        Me.HScrollBar2.SmallChange = 10
        Me.HScrollBar2.TabIndex = 80
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.EditValue = 100
        Me.ProgressBarControl1.Location = New System.Drawing.Point(3, 2)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.AllowFocused = False
        Me.ProgressBarControl1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl1.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl1.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl1.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl1.Properties.EndColor = System.Drawing.Color.DeepSkyBlue
        Me.ProgressBarControl1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl1.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl1.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl1.Properties.ReadOnly = True
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl1.Size = New System.Drawing.Size(302, 13)
        Me.ProgressBarControl1.TabIndex = 73
        Me.ProgressBarControl1.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(0, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(15, 13)
        Me.Label59.TabIndex = 81
        Me.Label59.Text = "-"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(292, 22)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(15, 13)
        Me.Label58.TabIndex = 82
        Me.Label58.Text = "+"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(152, 137)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(157, 13)
        Me.Label55.TabIndex = 76
        Me.Label55.Text = "Target Volume"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Location = New System.Drawing.Point(68, 39)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(202, 13)
        Me.Label61.TabIndex = 84
        Me.Label61.Text = "seconds before scheduled action"
        '
        'SpinEdit6
        '
        Me.SpinEdit6.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit6.Location = New System.Drawing.Point(6, 37)
        Me.SpinEdit6.Name = "SpinEdit6"
        Me.SpinEdit6.Properties.AllowFocused = False
        Me.SpinEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit6.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit6.Properties.Mask.EditMask = "N00"
        Me.SpinEdit6.Properties.MaxValue = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.SpinEdit6.Properties.MinValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SpinEdit6.Size = New System.Drawing.Size(56, 20)
        Me.SpinEdit6.TabIndex = 85
        Me.SpinEdit6.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(147, 76)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(162, 13)
        Me.Label54.TabIndex = 74
        Me.Label54.Text = "Actual Volume"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelControl21
        '
        Me.PanelControl21.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl21.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl21.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl21.Appearance.Options.UseBackColor = True
        Me.PanelControl21.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl21.Controls.Add(Me.SimpleButton35)
        Me.PanelControl21.Controls.Add(Me.CheckEdit29)
        Me.PanelControl21.Controls.Add(Me.SimpleButton34)
        Me.PanelControl21.Controls.Add(Me.SimpleButton33)
        Me.PanelControl21.Controls.Add(Me.SimpleButton32)
        Me.PanelControl21.Controls.Add(Me.Label62)
        Me.PanelControl21.Controls.Add(Me.TextEdit6)
        Me.PanelControl21.Controls.Add(Me.Label60)
        Me.PanelControl21.Controls.Add(Me.SpinEdit7)
        Me.PanelControl21.Controls.Add(Me.CheckedListBoxControl2)
        Me.PanelControl21.Controls.Add(Me.CheckEdit26)
        Me.PanelControl21.Controls.Add(Me.SimpleButton29)
        Me.PanelControl21.Controls.Add(Me.SimpleButton28)
        Me.PanelControl21.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl21.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl21.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl21.Name = "PanelControl21"
        Me.PanelControl21.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl21.TabIndex = 91
        Me.PanelControl21.Text = "PanelControl21"
        Me.PanelControl21.Visible = False
        '
        'SimpleButton35
        '
        Me.SimpleButton35.AllowFocus = False
    End Sub

End Class
