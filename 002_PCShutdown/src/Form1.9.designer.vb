Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(18, 193)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(202, 13)
        Me.Label50.TabIndex = 70
        Me.Label50.Text = "Last Synchronization Status"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SimpleButton26
        '
        Me.SimpleButton26.AllowFocus = False
        Me.SimpleButton26.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton26.Location = New System.Drawing.Point(18, 150)
        Me.SimpleButton26.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton26.Name = "SimpleButton26"
        Me.SimpleButton26.Size = New System.Drawing.Size(202, 20)
        Me.SimpleButton26.TabIndex = 69
        Me.SimpleButton26.TabStop = False
        Me.SimpleButton26.Text = "Synchronize Now"
        '
        'SimpleButton25
        '
        Me.SimpleButton25.AllowFocus = False
        Me.SimpleButton25.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton25.Location = New System.Drawing.Point(164, 98)
        Me.SimpleButton25.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton25.Size = New System.Drawing.Size(56, 20)
        Me.SimpleButton25.TabIndex = 68
        Me.SimpleButton25.TabStop = False
        Me.SimpleButton25.Text = "Reset"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(17, 87)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(115, 11)
        Me.Label49.TabIndex = 49
        Me.Label49.Text = "NTP Server Address or IP"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(18, 98)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.AllowFocused = False
        Me.TextEdit4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit4.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit4.TabIndex = 48
        Me.TextEdit4.TabStop = False
        '
        'CheckEdit23
        '
        Me.CheckEdit23.EditValue = True
        Me.CheckEdit23.Location = New System.Drawing.Point(15, 49)
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.AllowFocused = False
        Me.CheckEdit23.Properties.Caption = "Enable NTP Auto Synchronize"
        Me.CheckEdit23.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit23.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit23.Size = New System.Drawing.Size(205, 18)
        Me.CheckEdit23.TabIndex = 47
        Me.CheckEdit23.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(12, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(131, 13)
        Me.Label52.TabIndex = 46
        Me.Label52.Text = "Clock Synchronization"
        '
        'PanelControl17
        '
        Me.PanelControl17.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl17.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl17.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl17.Appearance.Options.UseBackColor = True
        Me.PanelControl17.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl17.Controls.Add(Me.WebBrowser2)
        Me.PanelControl17.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl17.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl17.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl17.Name = "PanelControl17"
        Me.PanelControl17.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl17.TabIndex = 67
        Me.PanelControl17.Text = "PanelControl17"
        Me.PanelControl17.Visible = False
        '
        'WebBrowser2
        '
        Me.WebBrowser2.AllowWebBrowserDrop = False
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser2.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScriptErrorsSuppressed = True
        Me.WebBrowser2.Size = New System.Drawing.Size(233, 310)
        Me.WebBrowser2.TabIndex = 47
        Me.WebBrowser2.TabStop = False
        '
        'Label83
        '
        Me.Label83.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(3, 200)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(239, 42)
        Me.Label83.TabIndex = 85
        Me.Label83.Text = "---"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label83.Visible = False
        '
        'SimpleButton27
        '
        Me.SimpleButton27.AllowFocus = False
        Me.SimpleButton27.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton27.Location = New System.Drawing.Point(169, 305)
        Me.SimpleButton27.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton27.Name = "SimpleButton27"
        Me.SimpleButton27.Size = New System.Drawing.Size(76, 20)
        Me.SimpleButton27.TabIndex = 68
        Me.SimpleButton27.TabStop = False
        Me.SimpleButton27.Text = "Refresh"
        Me.SimpleButton27.Visible = False
        '
        'SimpleButton19
        '
        Me.SimpleButton19.AllowFocus = False
        Me.SimpleButton19.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton19.Location = New System.Drawing.Point(3, 177)
        Me.SimpleButton19.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton19.Size = New System.Drawing.Size(153, 20)
        Me.SimpleButton19.TabIndex = 63
        Me.SimpleButton19.TabStop = False
        Me.SimpleButton19.Text = "Set as default options"
        '
        'PictureEdit6
        '
        Me.PictureEdit6.EditValue = My.Resources.Resources.options5
        Me.PictureEdit6.Location = New System.Drawing.Point(3, 245)
        Me.PictureEdit6.Name = "PictureEdit6"
        Me.PictureEdit6.Properties.AllowFocused = False
        Me.PictureEdit6.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit6.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit6.Properties.NullText = " "
        Me.PictureEdit6.Properties.ReadOnly = True
        Me.PictureEdit6.Properties.ShowMenu = False
        Me.PictureEdit6.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit6.Size = New System.Drawing.Size(190, 141)
        Me.PictureEdit6.TabIndex = 60
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(3, 500)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(39, 20)
        Me.TextEdit3.TabIndex = 0
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.ListBoxControl1.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.ListBoxControl1.Appearance.Options.UseBackColor = True
        Me.ListBoxControl1.Items.AddRange(New Object() {"Main Options", "Logs - Memo & Calculator", "Direct Actions", "External Tools", "Clock Synchronization", "Registration & Feedback", "Updates", "TalriNo.be News Stand", "Password Protection", "System Usage Info", "Shutdown Scheduler Clock"})
        Me.ListBoxControl1.Location = New System.Drawing.Point(3, 9)
        Me.ListBoxControl1.LookAndFeel.SkinName = "iMaginary"
        Me.ListBoxControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.Size = New System.Drawing.Size(239, 162)
        Me.ListBoxControl1.TabIndex = 47
        Me.ListBoxControl1.TabStop = False
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl6.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl6.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl6.Controls.Add(Me.PanelControl51)
        Me.PanelControl6.Controls.Add(Me.SimpleButton8)
        Me.PanelControl6.Controls.Add(Me.MemoExEdit2)
        Me.PanelControl6.Controls.Add(Me.SpinEdit4)
        Me.PanelControl6.Controls.Add(Me.Label25)
        Me.PanelControl6.Controls.Add(Me.Label26)
        Me.PanelControl6.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl6.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl6.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl6.TabIndex = 52
        Me.PanelControl6.Text = "PanelControl6"
        Me.PanelControl6.Visible = False
        '
        'PanelControl51
        '
        Me.PanelControl51.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl51.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl51.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl51.Appearance.Options.UseBackColor = True
        Me.PanelControl51.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl51.Controls.Add(Me.Label24)
        Me.PanelControl51.Controls.Add(Me.Label137)
        Me.PanelControl51.Controls.Add(Me.SimpleButton9)
        Me.PanelControl51.Controls.Add(Me.CalcEdit1)
        Me.PanelControl51.Controls.Add(Me.MemoExEdit1)
        Me.PanelControl51.Location = New System.Drawing.Point(6, 149)
        Me.PanelControl51.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl51.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl51.Name = "PanelControl51"
        Me.PanelControl51.Size = New System.Drawing.Size(227, 161)
        Me.PanelControl51.TabIndex = 77
        Me.PanelControl51.Text = "PanelControl51"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 45
        Me.Label24.Text = "Memo"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.BackColor = System.Drawing.Color.Transparent
        Me.Label137.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(7, 94)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(64, 13)
        Me.Label137.TabIndex = 55
        Me.Label137.Text = "Calculator"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.AllowFocus = False
        Me.SimpleButton9.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton9.Enabled = False
        Me.SimpleButton9.Location = New System.Drawing.Point(12, 59)
        Me.SimpleButton9.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(202, 20)
        Me.SimpleButton9.TabIndex = 51
        Me.SimpleButton9.TabStop = False
        Me.SimpleButton9.Text = "Delete Memo"
        '
        'CalcEdit1
        '
        Me.CalcEdit1.Location = New System.Drawing.Point(12, 120)
        Me.CalcEdit1.Name = "CalcEdit1"
        Me.CalcEdit1.Properties.AllowFocused = False
        Me.CalcEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CalcEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CalcEdit1.Properties.ValidateOnEnterKey = True
        Me.CalcEdit1.Size = New System.Drawing.Size(202, 20)
        Me.CalcEdit1.TabIndex = 54
        Me.CalcEdit1.TabStop = False
        '
        'MemoExEdit1
        '
        Me.MemoExEdit1.Location = New System.Drawing.Point(12, 33)
        Me.MemoExEdit1.Name = "MemoExEdit1"
        Me.MemoExEdit1.Properties.AllowFocused = False
        Me.MemoExEdit1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoExEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.MemoExEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MemoExEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.MemoExEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MemoExEdit1.Properties.PopupStartSize = New System.Drawing.Size(400, 300)
        Me.MemoExEdit1.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MemoExEdit1.Size = New System.Drawing.Size(202, 20)
        Me.MemoExEdit1.TabIndex = 44
        Me.MemoExEdit1.TabStop = False
        '
        'SimpleButton8
        '
        Me.SimpleButton8.AllowFocus = False
        Me.SimpleButton8.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton8.Enabled = False
        Me.SimpleButton8.Location = New System.Drawing.Point(18, 99)
        Me.SimpleButton8.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(202, 20)
        Me.SimpleButton8.TabIndex = 50
        Me.SimpleButton8.TabStop = False
        Me.SimpleButton8.Text = "Delete Saved Logs"
        '
        'MemoExEdit2
        '
        Me.MemoExEdit2.Location = New System.Drawing.Point(18, 47)
        Me.MemoExEdit2.Name = "MemoExEdit2"
        Me.MemoExEdit2.Properties.AllowFocused = False
        Me.MemoExEdit2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoExEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.MemoExEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MemoExEdit2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.MemoExEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MemoExEdit2.Properties.PopupStartSize = New System.Drawing.Size(400, 300)
        Me.MemoExEdit2.Properties.ReadOnly = True
        Me.MemoExEdit2.Properties.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MemoExEdit2.Size = New System.Drawing.Size(202, 20)
        Me.MemoExEdit2.TabIndex = 46
        Me.MemoExEdit2.TabStop = False
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(18, 74)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.AllowFocused = False
        Me.SpinEdit4.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.SpinEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit4.Properties.Mask.EditMask = "N00"
        Me.SpinEdit4.Properties.MaxValue = New Decimal(New Integer() {365, 0, 0, 0})
        Me.SpinEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.SpinEdit4.Size = New System.Drawing.Size(96, 20)
        Me.SpinEdit4.TabIndex = 49
        Me.SpinEdit4.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(13, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Logs"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(118, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 13)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "Logs retention days"
        '
        'PanelControl25
        '
        Me.PanelControl25.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl25.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl25.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl25.Appearance.Options.UseBackColor = True
        Me.PanelControl25.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl25.Controls.Add(Me.SimpleButton69)
        Me.PanelControl25.Controls.Add(Me.PanelControl41)
        Me.PanelControl25.Controls.Add(Me.Label117)
        Me.PanelControl25.Controls.Add(Me.PanelControl40)
        Me.PanelControl25.Controls.Add(Me.PanelControl31)
        Me.PanelControl25.Controls.Add(Me.Label82)
        Me.PanelControl25.Controls.Add(Me.PanelControl30)
        Me.PanelControl25.Controls.Add(Me.PanelControl29)
        Me.PanelControl25.Controls.Add(Me.Label80)
        Me.PanelControl25.Controls.Add(Me.PanelControl28)
        Me.PanelControl25.Controls.Add(Me.PanelControl27)
        Me.PanelControl25.Controls.Add(Me.PanelControl26)
        Me.PanelControl25.Controls.Add(Me.Label79)
        Me.PanelControl25.Controls.Add(Me.Label77)
        Me.PanelControl25.Controls.Add(Me.Label74)
        Me.PanelControl25.Controls.Add(Me.Label73)
        Me.PanelControl25.Location = New System.Drawing.Point(248, 9)
        Me.PanelControl25.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl25.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl25.Name = "PanelControl25"
        Me.PanelControl25.Size = New System.Drawing.Size(239, 316)
        Me.PanelControl25.TabIndex = 71
        Me.PanelControl25.Text = "PanelControl25"
        Me.PanelControl25.Visible = False
        '
        'SimpleButton69
        '
        Me.SimpleButton69.AllowFocus = False
        Me.SimpleButton69.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton69.Location = New System.Drawing.Point(160, 3)
        Me.SimpleButton69.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton69.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton69.Name = "SimpleButton69"
        Me.SimpleButton69.Size = New System.Drawing.Size(76, 20)
        Me.SimpleButton69.TabIndex = 102
        Me.SimpleButton69.TabStop = False
        Me.SimpleButton69.Text = "More..."
        '
        'PanelControl41
        '
        Me.PanelControl41.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl41.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl41.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl41.Appearance.Options.UseBackColor = True
        Me.PanelControl41.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl41.Controls.Add(Me.Label128)
        Me.PanelControl41.Location = New System.Drawing.Point(3, 148)
        Me.PanelControl41.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl41.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl41.Name = "PanelControl41"
        Me.PanelControl41.Size = New System.Drawing.Size(233, 165)
        Me.PanelControl41.TabIndex = 101
        Me.PanelControl41.Text = "PanelControl41"
        Me.PanelControl41.Visible = False
        '
        'Label128
        '
        Me.Label128.AutoEllipsis = True
        Me.Label128.ForeColor = System.Drawing.Color.Crimson
        Me.Label128.Location = New System.Drawing.Point(5, 13)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(222, 139)
        Me.Label128.TabIndex = 71
        Me.Label128.Text = "The Shutdown Scheduler RAM Usage is not available under Windows Vista"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label117
        '
        Me.Label117.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.DimGray
        Me.Label117.Location = New System.Drawing.Point(7, 37)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(86, 11)
        Me.Label117.TabIndex = 100
        Me.Label117.Text = "CPU Temperature"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanelControl40
        '
        Me.PanelControl40.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl40.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl40.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl40.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl40.Appearance.Options.UseBackColor = True
        Me.PanelControl40.Appearance.Options.UseBorderColor = True
        Me.PanelControl40.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl40.Controls.Add(Me.ProgressBarControl9)
        Me.PanelControl40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelControl40.Location = New System.Drawing.Point(6, 49)
        Me.PanelControl40.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl40.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl40.Name = "PanelControl40"
        Me.PanelControl40.Size = New System.Drawing.Size(87, 19)
        Me.PanelControl40.TabIndex = 99
        Me.PanelControl40.Text = "PanelControl40"
        '
        'ProgressBarControl9
        '
        Me.ProgressBarControl9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProgressBarControl9.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl9.Name = "ProgressBarControl9"
        Me.ProgressBarControl9.Properties.AllowFocused = False
        Me.ProgressBarControl9.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl9.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl9.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl9.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl9.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl9.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl9.Properties.DisplayFormat.FormatString = "###.#°C"
        Me.ProgressBarControl9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ProgressBarControl9.Properties.EditFormat.FormatString = "###.#°C"
        Me.ProgressBarControl9.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.ProgressBarControl9.Properties.EndColor = System.Drawing.Color.OrangeRed
        Me.ProgressBarControl9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl9.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl9.Properties.PercentView = False
        Me.ProgressBarControl9.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.ProgressBarControl9.Properties.ReadOnly = True
        Me.ProgressBarControl9.Properties.ShowTitle = True
        Me.ProgressBarControl9.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl9.Size = New System.Drawing.Size(80, 13)
        Me.ProgressBarControl9.TabIndex = 74
        Me.ProgressBarControl9.TabStop = False
        '
        'PanelControl31
        '
        Me.PanelControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl31.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl31.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl31.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl31.Appearance.Options.UseBackColor = True
        Me.PanelControl31.Appearance.Options.UseBorderColor = True
        Me.PanelControl31.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl31.Controls.Add(Me.SpinEdit8)
        Me.PanelControl31.Controls.Add(Me.Label85)
        Me.PanelControl31.Controls.Add(Me.Label84)
        Me.PanelControl31.Location = New System.Drawing.Point(6, 189)
        Me.PanelControl31.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl31.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl31.Name = "PanelControl31"
        Me.PanelControl31.Size = New System.Drawing.Size(227, 38)
        Me.PanelControl31.TabIndex = 98
        Me.PanelControl31.Text = "PanelControl31"
        '
        'SpinEdit8
        '
        Me.SpinEdit8.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.SpinEdit8.Location = New System.Drawing.Point(149, 11)
        Me.SpinEdit8.Name = "SpinEdit8"
        Me.SpinEdit8.Properties.AllowFocused = False
        Me.SpinEdit8.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.SpinEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit8.Properties.Appearance.Options.UseFont = True
        Me.SpinEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit8.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit8.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit8.Properties.Mask.EditMask = "N00"
        Me.SpinEdit8.Properties.MaxValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.SpinEdit8.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.SpinEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.SpinEdit8.Size = New System.Drawing.Size(56, 17)
        Me.SpinEdit8.TabIndex = 96
        Me.SpinEdit8.TabStop = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.DimGray
        Me.Label85.Location = New System.Drawing.Point(2, 1)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(144, 36)
        Me.Label85.TabIndex = 97
        Me.Label85.Text = "RAM Average on"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.DimGray
        Me.Label84.Location = New System.Drawing.Point(207, 13)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 13)
        Me.Label84.TabIndex = 95
        Me.Label84.Text = "sec"
        '
        'Label82
        '
        Me.Label82.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.DimGray
        Me.Label82.Location = New System.Drawing.Point(6, 285)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(227, 29)
        Me.Label82.TabIndex = 94
        Me.Label82.Text = "---"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelControl30
        '
        Me.PanelControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl30.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl30.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl30.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl30.Appearance.Options.UseBackColor = True
        Me.PanelControl30.Appearance.Options.UseBorderColor = True
        Me.PanelControl30.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl30.Controls.Add(Me.ProgressBarControl7)
        Me.PanelControl30.Controls.Add(Me.Label72)
        Me.PanelControl30.Location = New System.Drawing.Point(121, 148)
        Me.PanelControl30.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl30.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl30.Name = "PanelControl30"
        Me.PanelControl30.Size = New System.Drawing.Size(112, 38)
        Me.PanelControl30.TabIndex = 93
        Me.PanelControl30.Text = "PanelControl30"
        '
        'ProgressBarControl7
        '
        Me.ProgressBarControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl7.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl7.Name = "ProgressBarControl7"
        Me.ProgressBarControl7.Properties.AllowFocused = False
        Me.ProgressBarControl7.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl7.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl7.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl7.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl7.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl7.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl7.Properties.EndColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl7.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl7.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl7.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.ProgressBarControl7.Properties.ReadOnly = True
        Me.ProgressBarControl7.Properties.ShowTitle = True
        Me.ProgressBarControl7.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl7.Size = New System.Drawing.Size(105, 13)
        Me.ProgressBarControl7.TabIndex = 82
        Me.ProgressBarControl7.TabStop = False
        '
        'Label72
        '
        Me.Label72.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(4, 20)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(104, 15)
        Me.Label72.TabIndex = 84
        Me.Label72.Text = "---"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelControl29
        '
        Me.PanelControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl29.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl29.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.PanelControl29.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl29.Appearance.Options.UseBackColor = True
        Me.PanelControl29.Appearance.Options.UseBorderColor = True
        Me.PanelControl29.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl29.Controls.Add(Me.ProgressBarControl6)
        Me.PanelControl29.Controls.Add(Me.Label76)
        Me.PanelControl29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelControl29.Location = New System.Drawing.Point(6, 243)
        Me.PanelControl29.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl29.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl29.Name = "PanelControl29"
        Me.PanelControl29.Size = New System.Drawing.Size(227, 38)
        Me.PanelControl29.TabIndex = 91
        Me.PanelControl29.Text = "PanelControl29"
        '
        'ProgressBarControl6
        '
        Me.ProgressBarControl6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl6.Location = New System.Drawing.Point(4, 3)
        Me.ProgressBarControl6.Name = "ProgressBarControl6"
        Me.ProgressBarControl6.Properties.AllowFocused = False
        Me.ProgressBarControl6.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBarControl6.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ProgressBarControl6.Properties.Appearance.Options.UseBackColor = True
        Me.ProgressBarControl6.Properties.Appearance.Options.UseFont = True
        Me.ProgressBarControl6.Properties.Appearance.Options.UseForeColor = True
        Me.ProgressBarControl6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ProgressBarControl6.Properties.EndColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl6.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ProgressBarControl6.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.ProgressBarControl6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ProgressBarControl6.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Broken
        Me.ProgressBarControl6.Properties.ReadOnly = True
        Me.ProgressBarControl6.Properties.ShowTitle = True
        Me.ProgressBarControl6.Properties.StartColor = System.Drawing.Color.Transparent
        Me.ProgressBarControl6.Size = New System.Drawing.Size(220, 13)
        Me.ProgressBarControl6.TabIndex = 82
        Me.ProgressBarControl6.TabStop = False
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label76.BackColor = System.Drawing.Color.Transparent
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(4, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(219, 15)
        Me.Label76.TabIndex = 84
        Me.Label76.Text = "---"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.DimGray
        Me.Label80.Location = New System.Drawing.Point(3, 231)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(233, 15)
        Me.Label80.TabIndex = 90
        Me.Label80.Text = "---"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelControl28
        '
        Me.PanelControl28.Appearance.BackColor = System.Drawing.Color.White
    End Sub


End Class
