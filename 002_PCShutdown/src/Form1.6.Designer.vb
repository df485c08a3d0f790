Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.PanelControl53.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl53.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl53.Appearance.Options.UseBackColor = True
        Me.PanelControl53.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl53.Controls.Add(Me.SimpleButton85)
        Me.PanelControl53.Controls.Add(Me.Label142)
        Me.PanelControl53.Controls.Add(Me.CheckEdit80)
        Me.PanelControl53.Controls.Add(Me.SimpleButton83)
        Me.PanelControl53.Controls.Add(Me.SimpleButton82)
        Me.PanelControl53.Controls.Add(Me.SimpleButton81)
        Me.PanelControl53.Controls.Add(Me.SimpleButton80)
        Me.PanelControl53.Controls.Add(Me.SimpleButton79)
        Me.PanelControl53.Controls.Add(Me.SimpleButton78)
        Me.PanelControl53.Controls.Add(Me.SimpleButton77)
        Me.PanelControl53.Controls.Add(Me.SimpleButton76)
        Me.PanelControl53.Controls.Add(Me.uxDrive)
        Me.PanelControl53.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl53.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl53.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl53.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl53.Name = "PanelControl53"
        Me.PanelControl53.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl53.TabIndex = 100
        Me.PanelControl53.Text = "PanelControl53"
        '
        'SimpleButton85
        '
        Me.SimpleButton85.AllowFocus = False
        Me.SimpleButton85.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton85.Location = New System.Drawing.Point(122, 143)
        Me.SimpleButton85.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton85.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton85.Name = "SimpleButton85"
        Me.SimpleButton85.Size = New System.Drawing.Size(74, 20)
        Me.SimpleButton85.TabIndex = 61
        Me.SimpleButton85.TabStop = False
        Me.SimpleButton85.Text = "Explore"
        '
        'Label142
        '
        Me.Label142.ForeColor = System.Drawing.Color.DarkGray
        Me.Label142.Location = New System.Drawing.Point(6, 166)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(306, 71)
        Me.Label142.TabIndex = 60
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckEdit80
        '
        Me.CheckEdit80.EditValue = True
        Me.CheckEdit80.Location = New System.Drawing.Point(202, 292)
        Me.CheckEdit80.Name = "CheckEdit80"
        Me.CheckEdit80.Properties.AllowFocused = False
        Me.CheckEdit80.Properties.Caption = "Close when locking"
        Me.CheckEdit80.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit80.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit80.Size = New System.Drawing.Size(110, 18)
        Me.CheckEdit80.TabIndex = 59
        Me.CheckEdit80.TabStop = False
        '
        'SimpleButton83
        '
        Me.SimpleButton83.AllowFocus = False
        Me.SimpleButton83.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton83.Enabled = False
        Me.SimpleButton83.Location = New System.Drawing.Point(202, 266)
        Me.SimpleButton83.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton83.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton83.Name = "SimpleButton83"
        Me.SimpleButton83.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton83.TabIndex = 58
        Me.SimpleButton83.TabStop = False
        Me.SimpleButton83.Text = "Unlock All Trays"
        '
        'SimpleButton82
        '
        Me.SimpleButton82.AllowFocus = False
        Me.SimpleButton82.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton82.Enabled = False
        Me.SimpleButton82.Location = New System.Drawing.Point(202, 240)
        Me.SimpleButton82.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton82.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton82.Name = "SimpleButton82"
        Me.SimpleButton82.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton82.TabIndex = 57
        Me.SimpleButton82.TabStop = False
        Me.SimpleButton82.Text = "Lock All Trays"
        '
        'SimpleButton81
        '
        Me.SimpleButton81.AllowFocus = False
        Me.SimpleButton81.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton81.Enabled = False
        Me.SimpleButton81.Location = New System.Drawing.Point(6, 240)
        Me.SimpleButton81.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton81.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton81.Name = "SimpleButton81"
        Me.SimpleButton81.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton81.TabIndex = 56
        Me.SimpleButton81.TabStop = False
        Me.SimpleButton81.Text = "Eject All Trays"
        '
        'SimpleButton80
        '
        Me.SimpleButton80.AllowFocus = False
        Me.SimpleButton80.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton80.Enabled = False
        Me.SimpleButton80.Location = New System.Drawing.Point(6, 266)
        Me.SimpleButton80.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton80.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton80.Name = "SimpleButton80"
        Me.SimpleButton80.Size = New System.Drawing.Size(110, 20)
        Me.SimpleButton80.TabIndex = 55
        Me.SimpleButton80.TabStop = False
        Me.SimpleButton80.Text = "Close All Trays"
        '
        'SimpleButton79
        '
        Me.SimpleButton79.AllowFocus = False
        Me.SimpleButton79.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton79.Location = New System.Drawing.Point(260, 143)
        Me.SimpleButton79.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton79.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton79.Name = "SimpleButton79"
        Me.SimpleButton79.Size = New System.Drawing.Size(52, 20)
        Me.SimpleButton79.TabIndex = 54
        Me.SimpleButton79.TabStop = False
        Me.SimpleButton79.Text = "Unlock"
        '
        'SimpleButton78
        '
        Me.SimpleButton78.AllowFocus = False
        Me.SimpleButton78.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton78.Location = New System.Drawing.Point(202, 143)
        Me.SimpleButton78.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton78.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton78.Name = "SimpleButton78"
        Me.SimpleButton78.Size = New System.Drawing.Size(52, 20)
        Me.SimpleButton78.TabIndex = 53
        Me.SimpleButton78.TabStop = False
        Me.SimpleButton78.Text = "Lock"
        '
        'SimpleButton77
        '
        Me.SimpleButton77.AllowFocus = False
        Me.SimpleButton77.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton77.Location = New System.Drawing.Point(64, 143)
        Me.SimpleButton77.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton77.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton77.Name = "SimpleButton77"
        Me.SimpleButton77.Size = New System.Drawing.Size(52, 20)
        Me.SimpleButton77.TabIndex = 52
        Me.SimpleButton77.TabStop = False
        Me.SimpleButton77.Text = "Close"
        '
        'SimpleButton76
        '
        Me.SimpleButton76.AllowFocus = False
        Me.SimpleButton76.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton76.Location = New System.Drawing.Point(6, 143)
        Me.SimpleButton76.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton76.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton76.Name = "SimpleButton76"
        Me.SimpleButton76.Size = New System.Drawing.Size(52, 20)
        Me.SimpleButton76.TabIndex = 51
        Me.SimpleButton76.TabStop = False
        Me.SimpleButton76.Text = "Eject"
        '
        'uxDrive
        '
        Me.uxDrive.Location = New System.Drawing.Point(6, 6)
        Me.uxDrive.LookAndFeel.SkinName = "iMaginary"
        Me.uxDrive.LookAndFeel.UseDefaultLookAndFeel = False
        Me.uxDrive.Name = "uxDrive"
        Me.uxDrive.Size = New System.Drawing.Size(306, 131)
        Me.uxDrive.TabIndex = 0
        Me.uxDrive.TabStop = False
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.PanelControl36)
        Me.XtraTabPage7.Controls.Add(Me.PanelControl35)
        Me.XtraTabPage7.Controls.Add(Me.PanelControl34)
        Me.XtraTabPage7.Controls.Add(Me.Label106)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton53)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton55)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton54)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton49)
        Me.XtraTabPage7.Controls.Add(Me.TextEdit15)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton45)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton48)
        Me.XtraTabPage7.Controls.Add(Me.ListBoxControl4)
        Me.XtraTabPage7.Controls.Add(Me.SimpleButton43)
        Me.XtraTabPage7.Controls.Add(Me.ListBoxControl3)
        Me.XtraTabPage7.Controls.Add(Me.PictureEdit9)
        Me.XtraTabPage7.Cursor = System.Windows.Forms.Cursors.Default
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(490, 329)
        Me.XtraTabPage7.Text = "Notes"
        '
        'PanelControl36
        '
        Me.PanelControl36.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl36.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl36.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl36.Appearance.Options.UseBackColor = True
        Me.PanelControl36.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl36.Controls.Add(Me.PanelControl37)
        Me.PanelControl36.Controls.Add(Me.Label115)
        Me.PanelControl36.Controls.Add(Me.Label110)
        Me.PanelControl36.Controls.Add(Me.Label109)
        Me.PanelControl36.Controls.Add(Me.SimpleButton52)
        Me.PanelControl36.Controls.Add(Me.Label108)
        Me.PanelControl36.Controls.Add(Me.Label104)
        Me.PanelControl36.Controls.Add(Me.Label103)
        Me.PanelControl36.Controls.Add(Me.MemoEdit3)
        Me.PanelControl36.Controls.Add(Me.SimpleButton47)
        Me.PanelControl36.Controls.Add(Me.Label98)
        Me.PanelControl36.Controls.Add(Me.Label101)
        Me.PanelControl36.Controls.Add(Me.TextEdit16)
        Me.PanelControl36.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl36.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl36.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl36.Name = "PanelControl36"
        Me.PanelControl36.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl36.TabIndex = 102
        Me.PanelControl36.Text = "PanelControl36"
        Me.PanelControl36.Visible = False
        '
        'PanelControl37
        '
        Me.PanelControl37.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PanelControl37.Appearance.Options.UseBackColor = True
        Me.PanelControl37.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl37.Controls.Add(Me.lbl_BETA_VERSION_4)
        Me.PanelControl37.Controls.Add(Me.PictureEdit10)
        Me.PanelControl37.Controls.Add(Me.Label105)
        Me.PanelControl37.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl37.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl37.Name = "PanelControl37"
        Me.PanelControl37.Size = New System.Drawing.Size(62, 46)
        Me.PanelControl37.TabIndex = 88
        Me.PanelControl37.Text = "PanelControl37"
        '
        'lbl_BETA_VERSION_4
        '
        Me.lbl_BETA_VERSION_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BETA_VERSION_4.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BETA_VERSION_4.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_BETA_VERSION_4.Location = New System.Drawing.Point(9, 1)
        Me.lbl_BETA_VERSION_4.Name = "lbl_BETA_VERSION_4"
        Me.lbl_BETA_VERSION_4.Size = New System.Drawing.Size(295, 86)
        Me.lbl_BETA_VERSION_4.TabIndex = 101
        Me.lbl_BETA_VERSION_4.Text = "BETA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VERSION"
        Me.lbl_BETA_VERSION_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_BETA_VERSION_4.Visible = False
        '
        'PictureEdit10
        '
        Me.PictureEdit10.Location = New System.Drawing.Point(219, 209)
        Me.PictureEdit10.Name = "PictureEdit10"
        Me.PictureEdit10.Properties.AllowFocused = False
        Me.PictureEdit10.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit10.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit10.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit10.Properties.NullText = " "
        Me.PictureEdit10.Properties.ReadOnly = True
        Me.PictureEdit10.Properties.ShowMenu = False
        Me.PictureEdit10.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit10.Size = New System.Drawing.Size(92, 101)
        Me.PictureEdit10.TabIndex = 100
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label105.Location = New System.Drawing.Point(15, 121)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(282, 66)
        Me.Label105.TabIndex = 51
        Me.Label105.Text = "No selected note"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.DimGray
        Me.Label115.Location = New System.Drawing.Point(6, 4)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(216, 11)
        Me.Label115.TabIndex = 109
        Me.Label115.Text = "---"
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.DimGray
        Me.Label110.Location = New System.Drawing.Point(9, 280)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(300, 11)
        Me.Label110.TabIndex = 108
        Me.Label110.Text = "Status"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.DimGray
        Me.Label109.Location = New System.Drawing.Point(9, 267)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(300, 11)
        Me.Label109.TabIndex = 107
        Me.Label109.Text = "Reminder date and time"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SimpleButton52
        '
        Me.SimpleButton52.AllowFocus = False
        Me.SimpleButton52.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton52.Location = New System.Drawing.Point(6, 290)
        Me.SimpleButton52.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton52.Name = "SimpleButton52"
        Me.SimpleButton52.Size = New System.Drawing.Size(59, 20)
        Me.SimpleButton52.TabIndex = 106
        Me.SimpleButton52.TabStop = False
        Me.SimpleButton52.Text = "Print"
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Crimson
        Me.Label108.Location = New System.Drawing.Point(71, 295)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(177, 11)
        Me.Label108.TabIndex = 105
        Me.Label108.Text = "High Importance"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.DimGray
        Me.Label104.Location = New System.Drawing.Point(9, 254)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(300, 11)
        Me.Label104.TabIndex = 87
        Me.Label104.Text = "Creation date"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.DimGray
        Me.Label103.Location = New System.Drawing.Point(9, 241)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(300, 11)
        Me.Label103.TabIndex = 86
        Me.Label103.Text = "Created by"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MemoEdit3
        '
        Me.MemoEdit3.Location = New System.Drawing.Point(6, 50)
        Me.MemoEdit3.Name = "MemoEdit3"
        Me.MemoEdit3.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.MemoEdit3.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MemoEdit3.Properties.ReadOnly = True
        Me.MemoEdit3.Size = New System.Drawing.Size(304, 188)
        Me.MemoEdit3.TabIndex = 85
        '
        'SimpleButton47
        '
        Me.SimpleButton47.AllowFocus = False
        Me.SimpleButton47.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton47.Enabled = False
        Me.SimpleButton47.Location = New System.Drawing.Point(251, 290)
        Me.SimpleButton47.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton47.Name = "SimpleButton47"
        Me.SimpleButton47.Size = New System.Drawing.Size(59, 20)
        Me.SimpleButton47.TabIndex = 80
        Me.SimpleButton47.TabStop = False
        Me.SimpleButton47.Text = "Edit"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Black
        Me.Label98.Location = New System.Drawing.Point(251, 4)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(59, 11)
        Me.Label98.TabIndex = 79
        Me.Label98.Text = "Note Subject"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Black
        Me.Label101.Location = New System.Drawing.Point(281, 38)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(25, 11)
        Me.Label101.TabIndex = 77
        Me.Label101.Text = "Note"
        '
        'TextEdit16
        '
        Me.TextEdit16.Location = New System.Drawing.Point(6, 16)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.AllowFocused = False
        Me.TextEdit16.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit16.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit16.Properties.ReadOnly = True
        Me.TextEdit16.Size = New System.Drawing.Size(304, 20)
        Me.TextEdit16.TabIndex = 76
        '
        'PanelControl35
        '
        Me.PanelControl35.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl35.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl35.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl35.Appearance.Options.UseBackColor = True
        Me.PanelControl35.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl35.Controls.Add(Me.Label107)
        Me.PanelControl35.Controls.Add(Me.ComboBoxEdit16)
        Me.PanelControl35.Controls.Add(Me.CheckEdit48)
        Me.PanelControl35.Controls.Add(Me.TimeEdit9)
        Me.PanelControl35.Controls.Add(Me.DateEdit1)
        Me.PanelControl35.Controls.Add(Me.CheckEdit47)
        Me.PanelControl35.Controls.Add(Me.MemoEdit2)
        Me.PanelControl35.Controls.Add(Me.CheckEdit45)
        Me.PanelControl35.Controls.Add(Me.Label99)
        Me.PanelControl35.Controls.Add(Me.Label100)
        Me.PanelControl35.Controls.Add(Me.TextEdit17)
        Me.PanelControl35.Controls.Add(Me.CheckEdit44)
        Me.PanelControl35.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl35.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl35.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl35.Name = "PanelControl35"
        Me.PanelControl35.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl35.TabIndex = 101
        Me.PanelControl35.Text = "PanelControl35"
        Me.PanelControl35.Visible = False
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Location = New System.Drawing.Point(255, 4)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(52, 11)
        Me.Label107.TabIndex = 91
        Me.Label107.Text = "Importance"
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "Normal"
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(253, 16)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.AllowFocused = False
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"High", "Normal", "Low"})
        Me.ComboBoxEdit16.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.ComboBoxEdit16.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ComboBoxEdit16.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(57, 20)
        Me.ComboBoxEdit16.TabIndex = 90
        Me.ComboBoxEdit16.TabStop = False
        '
        'CheckEdit48
        '
        Me.CheckEdit48.EditValue = True
        Me.CheckEdit48.Location = New System.Drawing.Point(6, 286)
        Me.CheckEdit48.Name = "CheckEdit48"
        Me.CheckEdit48.Properties.AllowFocused = False
        Me.CheckEdit48.Properties.Caption = "Allow public delete"
        Me.CheckEdit48.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit48.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit48.Size = New System.Drawing.Size(108, 18)
        Me.CheckEdit48.TabIndex = 89
        Me.CheckEdit48.TabStop = False
        '
        'TimeEdit9
        '
        Me.TimeEdit9.EditValue = New Date(2007, 4, 17, 9, 0, 0, 0)
        Me.TimeEdit9.Enabled = False
        Me.TimeEdit9.Location = New System.Drawing.Point(253, 285)
        Me.TimeEdit9.Name = "TimeEdit9"
        Me.TimeEdit9.Properties.AllowFocused = False
        Me.TimeEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.TimeEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TimeEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit9.Properties.DisplayFormat.FormatString = "HH:mm"
        Me.TimeEdit9.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit9.Properties.EditFormat.FormatString = "HH:mm"
        Me.TimeEdit9.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TimeEdit9.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TimeEdit9.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TimeEdit9.Properties.Mask.EditMask = "HH:mm"
        Me.TimeEdit9.Size = New System.Drawing.Size(57, 20)
        Me.TimeEdit9.TabIndex = 88
        Me.TimeEdit9.TabStop = False
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Enabled = False
        Me.DateEdit1.Location = New System.Drawing.Point(162, 285)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.AllowFocused = False
        Me.DateEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.DateEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.DateEdit1.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.DateEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.DateEdit1.Size = New System.Drawing.Size(85, 20)
        Me.DateEdit1.TabIndex = 87
        Me.DateEdit1.TabStop = False
        '
        'CheckEdit47
        '
        Me.CheckEdit47.Location = New System.Drawing.Point(162, 263)
        Me.CheckEdit47.Name = "CheckEdit47"
        Me.CheckEdit47.Properties.AllowFocused = False
        Me.CheckEdit47.Properties.Caption = "Reminder"
        Me.CheckEdit47.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit47.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit47.Size = New System.Drawing.Size(71, 18)
        Me.CheckEdit47.TabIndex = 86
        Me.CheckEdit47.TabStop = False
        '
        'MemoEdit2
        '
        Me.MemoEdit2.Location = New System.Drawing.Point(6, 50)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.MemoEdit2.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MemoEdit2.Size = New System.Drawing.Size(304, 184)
        Me.MemoEdit2.TabIndex = 1
        '
        'CheckEdit45
        '
        Me.CheckEdit45.EditValue = True
        Me.CheckEdit45.Location = New System.Drawing.Point(6, 240)
        Me.CheckEdit45.Name = "CheckEdit45"
        Me.CheckEdit45.Properties.AllowFocused = False
        Me.CheckEdit45.Properties.Caption = "Public note"
        Me.CheckEdit45.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit45.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit45.Size = New System.Drawing.Size(77, 18)
        Me.CheckEdit45.TabIndex = 84
        Me.CheckEdit45.TabStop = False
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(185, 4)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(59, 11)
        Me.Label99.TabIndex = 79
        Me.Label99.Text = "Note Subject"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(281, 38)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(25, 11)
        Me.Label100.TabIndex = 77
        Me.Label100.Text = "Note"
        '
        'TextEdit17
        '
        Me.TextEdit17.Location = New System.Drawing.Point(6, 16)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.AllowFocused = False
        Me.TextEdit17.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.TextEdit17.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TextEdit17.Properties.MaxLength = 50
        Me.TextEdit17.Size = New System.Drawing.Size(241, 20)
        Me.TextEdit17.TabIndex = 0
        '
        'CheckEdit44
        '
        Me.CheckEdit44.EditValue = True
        Me.CheckEdit44.Location = New System.Drawing.Point(6, 263)
        Me.CheckEdit44.Name = "CheckEdit44"
        Me.CheckEdit44.Properties.AllowFocused = False
        Me.CheckEdit44.Properties.Caption = "Allow public edit"
        Me.CheckEdit44.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit44.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit44.Size = New System.Drawing.Size(108, 18)
        Me.CheckEdit44.TabIndex = 72
        Me.CheckEdit44.TabStop = False
        '
        'PanelControl34
        '
        Me.PanelControl34.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PanelControl34.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.PanelControl34.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.PanelControl34.Appearance.Options.UseBackColor = True
        Me.PanelControl34.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.PanelControl34.Controls.Add(Me.CheckEdit57)
        Me.PanelControl34.Controls.Add(Me.CheckEdit56)
        Me.PanelControl34.Controls.Add(Me.CheckEdit55)
        Me.PanelControl34.Controls.Add(Me.CheckEdit54)
        Me.PanelControl34.Controls.Add(Me.CheckEdit53)
        Me.PanelControl34.Controls.Add(Me.CheckEdit52)
        Me.PanelControl34.Controls.Add(Me.CheckEdit51)
        Me.PanelControl34.Controls.Add(Me.SimpleButton51)
        Me.PanelControl34.Controls.Add(Me.SimpleButton50)
        Me.PanelControl34.Controls.Add(Me.Label102)
        Me.PanelControl34.Controls.Add(Me.TimeEdit10)
        Me.PanelControl34.Controls.Add(Me.CheckEdit50)
        Me.PanelControl34.Controls.Add(Me.CheckEdit49)
        Me.PanelControl34.Controls.Add(Me.SimpleButton46)
        Me.PanelControl34.Controls.Add(Me.TextEdit14)
        Me.PanelControl34.Controls.Add(Me.Label97)
        Me.PanelControl34.Controls.Add(Me.SimpleButton44)
        Me.PanelControl34.Controls.Add(Me.Label96)
        Me.PanelControl34.Controls.Add(Me.TextEdit13)
        Me.PanelControl34.Controls.Add(Me.Label95)
        Me.PanelControl34.Controls.Add(Me.TextEdit12)
        Me.PanelControl34.Controls.Add(Me.CheckEdit46)
        Me.PanelControl34.Location = New System.Drawing.Point(169, 9)
        Me.PanelControl34.LookAndFeel.SkinName = "iMaginary"
        Me.PanelControl34.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.PanelControl34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl34.Name = "PanelControl34"
        Me.PanelControl34.Size = New System.Drawing.Size(318, 316)
        Me.PanelControl34.TabIndex = 97
        Me.PanelControl34.Text = "PanelControl34"
        '
        'CheckEdit57
        '
        Me.CheckEdit57.EditValue = True
        Me.CheckEdit57.Location = New System.Drawing.Point(219, 242)
        Me.CheckEdit57.Name = "CheckEdit57"
        Me.CheckEdit57.Properties.AllowFocused = False
        Me.CheckEdit57.Properties.Caption = "Wrap list text"
        Me.CheckEdit57.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit57.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit57.Size = New System.Drawing.Size(90, 18)
        Me.CheckEdit57.TabIndex = 99
        Me.CheckEdit57.TabStop = False
        '
        'CheckEdit56
        '
        Me.CheckEdit56.EditValue = True
        Me.CheckEdit56.Location = New System.Drawing.Point(6, 290)
        Me.CheckEdit56.Name = "CheckEdit56"
        Me.CheckEdit56.Properties.AllowFocused = False
        Me.CheckEdit56.Properties.Caption = "Display unread notes"
        Me.CheckEdit56.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit56.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit56.Size = New System.Drawing.Size(124, 18)
        Me.CheckEdit56.TabIndex = 98
        Me.CheckEdit56.TabStop = False
        '
        'CheckEdit55
        '
        Me.CheckEdit55.EditValue = True
        Me.CheckEdit55.Location = New System.Drawing.Point(6, 242)
        Me.CheckEdit55.Name = "CheckEdit55"
        Me.CheckEdit55.Properties.AllowFocused = False
        Me.CheckEdit55.Properties.Caption = "Mark new and modified notes with a +"
        Me.CheckEdit55.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit55.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit55.Size = New System.Drawing.Size(210, 18)
        Me.CheckEdit55.TabIndex = 97
        Me.CheckEdit55.TabStop = False
        '
        'CheckEdit54
        '
        Me.CheckEdit54.EditValue = True
        Me.CheckEdit54.Location = New System.Drawing.Point(136, 290)
        Me.CheckEdit54.Name = "CheckEdit54"
        Me.CheckEdit54.Properties.AllowFocused = False
        Me.CheckEdit54.Properties.Caption = "Red if unread"
        Me.CheckEdit54.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit54.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit54.Size = New System.Drawing.Size(98, 18)
        Me.CheckEdit54.TabIndex = 96
        Me.CheckEdit54.TabStop = False
        '
        'CheckEdit53
        '
        Me.CheckEdit53.EditValue = True
        Me.CheckEdit53.Location = New System.Drawing.Point(136, 266)
        Me.CheckEdit53.Name = "CheckEdit53"
        Me.CheckEdit53.Properties.AllowFocused = False
        Me.CheckEdit53.Properties.Caption = "Bold"
        Me.CheckEdit53.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit53.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit53.Size = New System.Drawing.Size(44, 18)
        Me.CheckEdit53.TabIndex = 95
        Me.CheckEdit53.TabStop = False
        '
        'CheckEdit52
        '
        Me.CheckEdit52.EditValue = True
        Me.CheckEdit52.Location = New System.Drawing.Point(6, 266)
        Me.CheckEdit52.Name = "CheckEdit52"
        Me.CheckEdit52.Properties.AllowFocused = False
        Me.CheckEdit52.Properties.Caption = "Display notes in clock"
        Me.CheckEdit52.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit52.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit52.Size = New System.Drawing.Size(124, 18)
        Me.CheckEdit52.TabIndex = 94
        Me.CheckEdit52.TabStop = False
        '
        'CheckEdit51
        '
        Me.CheckEdit51.EditValue = True
        Me.CheckEdit51.Location = New System.Drawing.Point(6, 190)
        Me.CheckEdit51.Name = "CheckEdit51"
        Me.CheckEdit51.Properties.AllowFocused = False
        Me.CheckEdit51.Properties.Caption = "Reminder enabled by default"
        Me.CheckEdit51.Properties.LookAndFeel.SkinName = "iMaginary"
        Me.CheckEdit51.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CheckEdit51.Size = New System.Drawing.Size(156, 18)
        Me.CheckEdit51.TabIndex = 93
        Me.CheckEdit51.TabStop = False
        '
        'SimpleButton51
        '
        Me.SimpleButton51.AllowFocus = False
        Me.SimpleButton51.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton51.Location = New System.Drawing.Point(267, 290)
        Me.SimpleButton51.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton51.Name = "SimpleButton51"
        Me.SimpleButton51.Size = New System.Drawing.Size(43, 20)
        Me.SimpleButton51.TabIndex = 92
        Me.SimpleButton51.TabStop = False
        Me.SimpleButton51.Text = "Reset"
        '
        'SimpleButton50
        '
        Me.SimpleButton50.AllowFocus = False
        Me.SimpleButton50.Cursor = System.Windows.Forms.Cursors.Default
        Me.SimpleButton50.Location = New System.Drawing.Point(231, 16)
        Me.SimpleButton50.LookAndFeel.SkinName = "iMaginary"
        Me.SimpleButton50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton50.Name = "SimpleButton50"
        Me.SimpleButton50.Size = New System.Drawing.Size(43, 20)
        Me.SimpleButton50.TabIndex = 91
        Me.SimpleButton50.TabStop = False
        Me.SimpleButton50.Text = "Clear"
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.ForeColor = System.Drawing.Color.Black
        Me.Label102.Location = New System.Drawing.Point(71, 217)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(126, 13)
        Me.Label102.TabIndex = 90
        Me.Label102.Text = "Default reminder time"
    End Sub

End Class
