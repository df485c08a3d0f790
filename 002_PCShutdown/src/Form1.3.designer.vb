Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.AllowFocused = False
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit5.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit5.TabIndex = 52
        Me.ComboBoxEdit5.TabStop = False
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.EditValue = "S"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(160, 34)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.AllowFocused = False
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit4.TabIndex = 51
        Me.ComboBoxEdit4.TabStop = False
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.EditValue = "S"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(160, 5)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.AllowFocused = False
        Me.ComboBoxEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"S", "R", "H", "SB"})
        Me.ComboBoxEdit3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(42, 20)
        Me.ComboBoxEdit3.TabIndex = 50
        Me.ComboBoxEdit3.TabStop = False
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(6, 6)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.AllowFocused = False
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "Monday"
        Me.CheckEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit1.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit1.TabIndex = 14
        Me.CheckEdit1.TabStop = False
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(6, 35)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.AllowFocused = False
        Me.CheckEdit2.Properties.Caption = "Tuesday"
        Me.CheckEdit2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit2.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit2.TabIndex = 15
        Me.CheckEdit2.TabStop = False
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(6, 64)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.AllowFocused = False
        Me.CheckEdit3.Properties.Caption = "Wednesday"
        Me.CheckEdit3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit3.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit3.TabIndex = 16
        Me.CheckEdit3.TabStop = False
        '
        'CheckEdit4
        '
        Me.CheckEdit4.Location = New System.Drawing.Point(6, 93)
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.AllowFocused = False
        Me.CheckEdit4.Properties.Caption = "Thursday"
        Me.CheckEdit4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit4.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit4.TabIndex = 17
        Me.CheckEdit4.TabStop = False
        '
        'CheckEdit5
        '
        Me.CheckEdit5.Location = New System.Drawing.Point(6, 122)
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.AllowFocused = False
        Me.CheckEdit5.Properties.Caption = "Friday"
        Me.CheckEdit5.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit5.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit5.TabIndex = 18
        Me.CheckEdit5.TabStop = False
        '
        'CheckEdit6
        '
        Me.CheckEdit6.Location = New System.Drawing.Point(6, 151)
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.AllowFocused = False
        Me.CheckEdit6.Properties.Caption = "Saturday"
        Me.CheckEdit6.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit6.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit6.TabIndex = 19
        Me.CheckEdit6.TabStop = False
        '
        'TimeEdit7
        '
        Me.TimeEdit7.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit7.Location = New System.Drawing.Point(98, 179)
        Me.TimeEdit7.Name = "TimeEdit7"
        Me.TimeEdit7.Properties.AllowFocused = False
        Me.TimeEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit7.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit7.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit7.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit7.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit7.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit7.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit7.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit7.TabIndex = 27
        Me.TimeEdit7.TabStop = False
        '
        'CheckEdit7
        '
        Me.CheckEdit7.Location = New System.Drawing.Point(6, 180)
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.AllowFocused = False
        Me.CheckEdit7.Properties.Caption = "Sunday"
        Me.CheckEdit7.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit7.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit7.Size = New System.Drawing.Size(84, 18)
        Me.CheckEdit7.TabIndex = 20
        Me.CheckEdit7.TabStop = False
        '
        'TimeEdit6
        '
        Me.TimeEdit6.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit6.Location = New System.Drawing.Point(98, 150)
        Me.TimeEdit6.Name = "TimeEdit6"
        Me.TimeEdit6.Properties.AllowFocused = False
        Me.TimeEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit6.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit6.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit6.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit6.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit6.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit6.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit6.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit6.TabIndex = 26
        Me.TimeEdit6.TabStop = False
        '
        'TimeEdit1
        '
        Me.TimeEdit1.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit1.Location = New System.Drawing.Point(98, 5)
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Properties.AllowFocused = False
        Me.TimeEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit1.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit1.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit1.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit1.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit1.TabIndex = 21
        Me.TimeEdit1.TabStop = False
        '
        'TimeEdit5
        '
        Me.TimeEdit5.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit5.Location = New System.Drawing.Point(98, 121)
        Me.TimeEdit5.Name = "TimeEdit5"
        Me.TimeEdit5.Properties.AllowFocused = False
        Me.TimeEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit5.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit5.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit5.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit5.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit5.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit5.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit5.TabIndex = 25
        Me.TimeEdit5.TabStop = False
        '
        'TimeEdit2
        '
        Me.TimeEdit2.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit2.Location = New System.Drawing.Point(98, 34)
        Me.TimeEdit2.Name = "TimeEdit2"
        Me.TimeEdit2.Properties.AllowFocused = False
        Me.TimeEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit2.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit2.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit2.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit2.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit2.TabIndex = 22
        Me.TimeEdit2.TabStop = False
        '
        'TimeEdit4
        '
        Me.TimeEdit4.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit4.Location = New System.Drawing.Point(98, 92)
        Me.TimeEdit4.Name = "TimeEdit4"
        Me.TimeEdit4.Properties.AllowFocused = False
        Me.TimeEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit4.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit4.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit4.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit4.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit4.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit4.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit4.TabIndex = 24
        Me.TimeEdit4.TabStop = False
        '
        'TimeEdit3
        '
        Me.TimeEdit3.EditValue = New Date(2007, 2, 22, 23, 0, 0, 0)
        Me.TimeEdit3.Location = New System.Drawing.Point(98, 63)
        Me.TimeEdit3.Name = "TimeEdit3"
        Me.TimeEdit3.Properties.AllowFocused = False
        Me.TimeEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit3.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit3.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit3.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit3.Size = New System.Drawing.Size(56, 20)
        Me.TimeEdit3.TabIndex = 23
        Me.TimeEdit3.TabStop = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.Snow
        Me.PanelControl2.Appearance.BackColor2 = System.Drawing.Color.Tomato
        Me.PanelControl2.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl2.Controls.Add(Me.PictureEdit1)
        Me.PanelControl2.Controls.Add(Me.lbl_BETA_VERSION_7)
        Me.PanelControl2.Controls.Add(Me.Label23)
        Me.PanelControl2.Controls.Add(Me.CheckEdit17)
        Me.PanelControl2.Controls.Add(Me.Label14)
        Me.PanelControl2.Location = New System.Drawing.Point(225, 9)
        Me.PanelControl2.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(262, 104)
        Me.PanelControl2.TabIndex = 31
        Me.PanelControl2.Text = "PanelControl2"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(209, 3)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowFocused = False
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.NullText = " "
        Me.PictureEdit1.Properties.ReadOnly = True
        Me.PictureEdit1.Properties.ShowMenu = False
        Me.PictureEdit1.Size = New System.Drawing.Size(50, 50)
        Me.PictureEdit1.TabIndex = 0
        '
        'lbl_BETA_VERSION_7
        '
        Me.lbl_BETA_VERSION_7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BETA_VERSION_7.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BETA_VERSION_7.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_BETA_VERSION_7.Location = New System.Drawing.Point(45, 28)
        Me.lbl_BETA_VERSION_7.Name = "lbl_BETA_VERSION_7"
        Me.lbl_BETA_VERSION_7.Size = New System.Drawing.Size(172, 26)
        Me.lbl_BETA_VERSION_7.TabIndex = 74
        Me.lbl_BETA_VERSION_7.Text = "BETA VERSION"
        Me.lbl_BETA_VERSION_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BETA_VERSION_7.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(5, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(251, 29)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "All Week is scheduled"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckEdit17
        '
        Me.CheckEdit17.Location = New System.Drawing.Point(8, 8)
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.CheckEdit17.Properties.AllowFocused = False
        Me.CheckEdit17.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit17.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit17.Properties.Caption = "Scheduler Enabled"
        Me.CheckEdit17.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit17.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit17.Size = New System.Drawing.Size(131, 18)
        Me.CheckEdit17.TabIndex = 40
        Me.CheckEdit17.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 57)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(254, 15)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "No scheduled shutdown today"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelControl5
        '
        Me.PanelControl5.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl5.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl5.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl5.Appearance.Options.UseBackColor = True
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl5.Controls.Add(Me.ComboBoxEdit11)
        Me.PanelControl5.Controls.Add(Me.SpinEdit3)
        Me.PanelControl5.Controls.Add(Me.Label44)
        Me.PanelControl5.Controls.Add(Me.Label22)
        Me.PanelControl5.Controls.Add(Me.SimpleButton5)
        Me.PanelControl5.Controls.Add(Me.Label3)
        Me.PanelControl5.Location = New System.Drawing.Point(3, 285)
        Me.PanelControl5.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl5.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(484, 40)
        Me.PanelControl5.TabIndex = 45
        Me.PanelControl5.Text = "PanelControl5"
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = "Shutdown"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(69, 11)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.AllowFocused = False
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseTextOptions = True
        Me.ComboBoxEdit11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.Items.AddRange(New Object() {"Shutdown", "Restart", "Hibernate", "Standby"})
        Me.ComboBoxEdit11.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit11.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(72, 20)
        Me.ComboBoxEdit11.TabIndex = 52
        Me.ComboBoxEdit11.TabStop = False
        '
        'SpinEdit3
        '
        Me.SpinEdit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinEdit3.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Location = New System.Drawing.Point(163, 11)
        Me.SpinEdit3.Name = "SpinEdit3"
        Me.SpinEdit3.Properties.AllowFocused = False
        Me.SpinEdit3.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.SpinEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.SpinEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.SpinEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SpinEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit3.Properties.IsFloatValue = False
        Me.SpinEdit3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.SpinEdit3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SpinEdit3.Properties.Mask.EditMask = "N00"
        Me.SpinEdit3.Properties.MaxValue = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.SpinEdit3.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit3.Size = New System.Drawing.Size(50, 20)
        Me.SpinEdit3.TabIndex = 42
        Me.SpinEdit3.TabStop = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(145, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(22, 15)
        Me.Label44.TabIndex = 53
        Me.Label44.Text = "in"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(217, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 15)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "min"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.AllowFocus = False
        Me.SimpleButton5.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton5.Location = New System.Drawing.Point(4, 11)
        Me.SimpleButton5.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(59, 20)
        Me.SimpleButton5.TabIndex = 39
        Me.SimpleButton5.TabStop = False
        Me.SimpleButton5.Text = "Start"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(222, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(259, 34)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "minutes from now on"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.PageClient.ForeColor = System.Drawing.Color.Black
        Me.XtraTabPage2.Appearance.PageClient.Options.UseForeColor = True
        Me.XtraTabPage2.Controls.Add(Me.lbl_BETA_VERSION_2)
        Me.XtraTabPage2.Controls.Add(Me.PictureEdit4)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton30)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit5)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl2)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl56)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl64)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl61)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl44)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl22)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl20)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl21)
        Me.XtraTabPage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(490, 329)
        Me.XtraTabPage2.Text = "Settings"
        '
        'lbl_BETA_VERSION_2
        '
        Me.lbl_BETA_VERSION_2.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BETA_VERSION_2.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_BETA_VERSION_2.Location = New System.Drawing.Point(6, 137)
        Me.lbl_BETA_VERSION_2.Name = "lbl_BETA_VERSION_2"
        Me.lbl_BETA_VERSION_2.Size = New System.Drawing.Size(154, 91)
        Me.lbl_BETA_VERSION_2.TabIndex = 95
        Me.lbl_BETA_VERSION_2.Text = "BETA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VERSION"
        Me.lbl_BETA_VERSION_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BETA_VERSION_2.Visible = False
        '
        'PictureEdit4
        '
        Me.PictureEdit4.EditValue = My.Resources.Resources.Admintools
        Me.PictureEdit4.Location = New System.Drawing.Point(17, 209)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Properties.AllowFocused = False
        Me.PictureEdit4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit4.Properties.NullText = " "
        Me.PictureEdit4.Properties.ReadOnly = True
        Me.PictureEdit4.Properties.ShowMenu = False
        Me.PictureEdit4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit4.Size = New System.Drawing.Size(87, 126)
        Me.PictureEdit4.TabIndex = 59
        '
        'SimpleButton30
        '
        Me.SimpleButton30.AllowFocus = False
        Me.SimpleButton30.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton30.Location = New System.Drawing.Point(3, 114)
        Me.SimpleButton30.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton30.Name = "SimpleButton30"
        Me.SimpleButton30.Size = New System.Drawing.Size(160, 20)
        Me.SimpleButton30.TabIndex = 94
        Me.SimpleButton30.TabStop = False
        Me.SimpleButton30.Text = "Set as default settings display"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(3, 500)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(22, 20)
        Me.TextEdit5.TabIndex = 92
        '
        'ListBoxControl2
        '
        Me.ListBoxControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.ListBoxControl2.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.ListBoxControl2.Appearance.Options.UseBackColor = True
        Me.ListBoxControl2.Items.AddRange(New Object() {"Main Settings", "Sound Volume Reduction", "Launch Program(s)", "RAM Usage Control", "Shutdown Scheduler Shortcuts", "Shortcuts Activation Center"})
        Me.ListBoxControl2.Location = New System.Drawing.Point(3, 9)
        Me.ListBoxControl2.LookAndFeel.SkinName = "iMaginary"
        Me.ListBoxControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ListBoxControl2.Name = "ListBoxControl2"
        Me.ListBoxControl2.Size = New System.Drawing.Size(160, 99)
        Me.ListBoxControl2.TabIndex = 89
        Me.ListBoxControl2.TabStop = False
        '
        'PanelControl56
        '
        Me.PanelControl56.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl56.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl56.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl56.Appearance.Options.UseBackColor = True
        Me.PanelControl56.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl56.Controls.Add(Me.SimpleButton92)
        Me.PanelControl56.Controls.Add(Me.PanelControl62)
        Me.PanelControl56.Controls.Add(Me.PanelControl63)
        Me.PanelControl56.Controls.Add(Me.SimpleButton90)
        Me.PanelControl56.Controls.Add(Me.PanelControl58)
        Me.PanelControl56.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl56.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl56.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl56.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl56.Name = "PanelControl56"
        Me.PanelControl56.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl56.TabIndex = 97
        Me.PanelControl56.Text = "PanelControl56"
        Me.PanelControl56.Visible = False
        '
        'SimpleButton92
        '
        Me.SimpleButton92.AllowFocus = False
        Me.SimpleButton92.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton92.Location = New System.Drawing.Point(6, 290)
        Me.SimpleButton92.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton92.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton92.Name = "SimpleButton92"
        Me.SimpleButton92.Size = New System.Drawing.Size(181, 20)
        Me.SimpleButton92.TabIndex = 102
        Me.SimpleButton92.TabStop = False
        Me.SimpleButton92.Text = "Shortcuts Activation Center"
        '
        'PanelControl62
        '
        Me.PanelControl62.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl62.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl62.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl62.Appearance.Options.UseBackColor = True
        Me.PanelControl62.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl62.Controls.Add(Me.Label180)
        Me.PanelControl62.Controls.Add(Me.Label181)
        Me.PanelControl62.Controls.Add(Me.Label182)
        Me.PanelControl62.Controls.Add(Me.Label183)
        Me.PanelControl62.Controls.Add(Me.Label184)
        Me.PanelControl62.Controls.Add(Me.Label185)
        Me.PanelControl62.Controls.Add(Me.Label186)
        Me.PanelControl62.Controls.Add(Me.Label187)
        Me.PanelControl62.Controls.Add(Me.Label188)
        Me.PanelControl62.Controls.Add(Me.Label190)
        Me.PanelControl62.Controls.Add(Me.Label192)
        Me.PanelControl62.Enabled = False
        Me.PanelControl62.Location = New System.Drawing.Point(6, 73)
        Me.PanelControl62.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl62.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl62.Name = "PanelControl62"
        Me.PanelControl62.Size = New System.Drawing.Size(306, 111)
        Me.PanelControl62.TabIndex = 100
        Me.PanelControl62.Text = "PanelControl62"
        '
        'Label180
        '
        Me.Label180.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(6, 5)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(294, 13)
        Me.Label180.TabIndex = 15
        Me.Label180.Text = "CD Tray Shortcuts"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(207, 86)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(81, 13)
        Me.Label181.TabIndex = 14
        Me.Label181.Text = "Ctrl + Alt + U"
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(13, 86)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(79, 13)
        Me.Label182.TabIndex = 13
        Me.Label182.Text = "Unlock all trays"
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label183.Location = New System.Drawing.Point(207, 71)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(80, 13)
        Me.Label183.TabIndex = 12
        Me.Label183.Text = "Ctrl + Alt + K"
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(13, 71)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(69, 13)
        Me.Label184.TabIndex = 11
        Me.Label184.Text = "Lock all trays"
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label185.Location = New System.Drawing.Point(207, 56)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(81, 13)
        Me.Label185.TabIndex = 10
        Me.Label185.Text = "Ctrl + Alt + A"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(13, 56)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(74, 13)
        Me.Label186.TabIndex = 9
        Me.Label186.Text = "Close all trays"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(207, 41)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(79, 13)
        Me.Label187.TabIndex = 8
        Me.Label187.Text = "Ctrl + Alt + E"
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(13, 41)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(72, 13)
        Me.Label188.TabIndex = 7
        Me.Label188.Text = "Eject all trays"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label190.Location = New System.Drawing.Point(207, 26)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(80, 13)
        Me.Label190.TabIndex = 6
        Me.Label190.Text = "Ctrl + Alt + T"
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(13, 26)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(84, 13)
        Me.Label192.TabIndex = 5
        Me.Label192.Text = "CD Tray Control"
        '
        'PanelControl63
        '
        Me.PanelControl63.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl63.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl63.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl63.Appearance.Options.UseBackColor = True
    End Sub

End Class
