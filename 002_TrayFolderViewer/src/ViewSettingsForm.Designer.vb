Partial Class ViewSettingsForm
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public _hintToolTip As System.Windows.Forms.ToolTip
	Public WithEvents DisableButton As System.Windows.Forms.Button
	Friend WithEvents IconDisabledPictureBox As System.Windows.Forms.PictureBox
	Public WithEvents EnableButton As System.Windows.Forms.Button
	Public WithEvents UnhideMtfButton As System.Windows.Forms.Button
	Public WithEvents HideMtfButton As System.Windows.Forms.Button
	Friend WithEvents AutoProtectCheckBox As System.Windows.Forms.CheckBox
	Public WithEvents TrayIconLabel As System.Windows.Forms.Label
	Public WithEvents TitleLabel As System.Windows.Forms.Label
	Friend WithEvents DisableTrayIconCheckBox As System.Windows.Forms.CheckBox
	Friend WithEvents AutoProtectTimer As System.Windows.Forms.Timer
	Friend WithEvents IconEnabledPictureBox As System.Windows.Forms.PictureBox
	Friend WithEvents HideRecyclerCheckBox As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ViewSettingsForm))
		Me._hintToolTip = New System.Windows.Forms.ToolTip(Me.components)
		Me.DisableButton = New System.Windows.Forms.Button
		Me.EnableButton = New System.Windows.Forms.Button
		Me.UnhideMtfButton = New System.Windows.Forms.Button
		Me.HideMtfButton = New System.Windows.Forms.Button
		Me.TrayIconLabel = New System.Windows.Forms.Label
		Me.TitleLabel = New System.Windows.Forms.Label
		Me.DisableTrayIconCheckBox = New System.Windows.Forms.CheckBox
		Me.HideRecyclerCheckBox = New System.Windows.Forms.CheckBox
		Me.AutoProtectCheckBox = New System.Windows.Forms.CheckBox
		Me.IconEnabledPictureBox = New System.Windows.Forms.PictureBox
		Me.IconDisabledPictureBox = New System.Windows.Forms.PictureBox
		Me.AutoProtectTimer = New System.Windows.Forms.Timer(Me.components)
		Me.SuspendLayout()
		'
		'DisableButton
		'
		Me.DisableButton.BackColor = System.Drawing.SystemColors.Control
		Me.DisableButton.Cursor = System.Windows.Forms.Cursors.Hand
		Me.DisableButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DisableButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DisableButton.Location = New System.Drawing.Point(59, 160)
		Me.DisableButton.Name = "Disable"
		Me.DisableButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DisableButton.Size = New System.Drawing.Size(76, 20)
		Me.DisableButton.TabIndex = 6
		Me.DisableButton.Text = "Disable"
		'
		'EnableButton
		'
		Me.EnableButton.BackColor = System.Drawing.SystemColors.Control
		Me.EnableButton.Cursor = System.Windows.Forms.Cursors.Hand
		Me.EnableButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EnableButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EnableButton.Location = New System.Drawing.Point(59, 136)
		Me.EnableButton.Name = "Enable"
		Me.EnableButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EnableButton.Size = New System.Drawing.Size(76, 20)
		Me.EnableButton.TabIndex = 5
		Me.EnableButton.Text = "Enable"
		'
		'UnhideMtfButton
		'
		Me.UnhideMtfButton.BackColor = System.Drawing.SystemColors.Control
		Me.UnhideMtfButton.Cursor = System.Windows.Forms.Cursors.Hand
		Me.UnhideMtfButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UnhideMtfButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UnhideMtfButton.Location = New System.Drawing.Point(59, 64)
		Me.UnhideMtfButton.Name = "UnHideMTF"
		Me.UnhideMtfButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UnhideMtfButton.Size = New System.Drawing.Size(76, 20)
		Me.UnhideMtfButton.TabIndex = 3
		Me.UnhideMtfButton.Text = "  Unhide MTF"
		Me.UnhideMtfButton.TextAlign = System.Drawing.ContentAlignment.TopLeft
		'
		'HideMtfButton
		'
		Me.HideMtfButton.BackColor = System.Drawing.SystemColors.Control
		Me.HideMtfButton.Cursor = System.Windows.Forms.Cursors.Hand
		Me.HideMtfButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HideMtfButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HideMtfButton.Location = New System.Drawing.Point(59, 40)
		Me.HideMtfButton.Name = "HideMTF"
		Me.HideMtfButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HideMtfButton.Size = New System.Drawing.Size(76, 20)
		Me.HideMtfButton.TabIndex = 2
		Me.HideMtfButton.Text = "Hide MTF"
		'
		'TrayIconLabel
		'
		Me.TrayIconLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.TrayIconLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.TrayIconLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TrayIconLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TrayIconLabel.Location = New System.Drawing.Point(34, 112)
		Me.TrayIconLabel.Name = "Label2"
		Me.TrayIconLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TrayIconLabel.Size = New System.Drawing.Size(140, 20)
		Me.TrayIconLabel.TabIndex = 4
		Me.TrayIconLabel.Text = "Tray Icon Control:"
		'
		'TitleLabel
		'
		Me.TitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.TitleLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TitleLabel.Location = New System.Drawing.Point(18, 16)
		Me.TitleLabel.Name = "Label1"
		Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TitleLabel.Size = New System.Drawing.Size(168, 20)
		Me.TitleLabel.TabIndex = 1
		Me.TitleLabel.Text = "My Tray Folder-  MTF"
		'
		'DisableTrayIconCheckBox
		'
		Me.DisableTrayIconCheckBox.Location = New System.Drawing.Point(8, 200)
		Me.DisableTrayIconCheckBox.Name = "CheckBox1"
		Me.DisableTrayIconCheckBox.Size = New System.Drawing.Size(176, 32)
		Me.DisableTrayIconCheckBox.TabIndex = 7
		Me.DisableTrayIconCheckBox.Text = "Start the program with the Tray Icon disabled."
		'
		'HideRecyclerCheckBox
		'
		Me.HideRecyclerCheckBox.Location = New System.Drawing.Point(8, 296)
		Me.HideRecyclerCheckBox.Name = "CheckBox3"
		Me.HideRecyclerCheckBox.Size = New System.Drawing.Size(168, 32)
		Me.HideRecyclerCheckBox.TabIndex = 8
		Me.HideRecyclerCheckBox.Text = "Hide the ""Recycler"" when in the protected mode."
		'
		'AutoProtectCheckBox
		'
		Me.AutoProtectCheckBox.Location = New System.Drawing.Point(8, 240)
		Me.AutoProtectCheckBox.Name = "CheckBox2"
		Me.AutoProtectCheckBox.Size = New System.Drawing.Size(176, 48)
		Me.AutoProtectCheckBox.TabIndex = 9
		Me.AutoProtectCheckBox.Text = "Auto protect the Recycler and disable the tray icon  every 10 minutes."
		'
		'IconEnabledPictureBox
		'
		Me.IconEnabledPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.IconEnabledPictureBox.Location = New System.Drawing.Point(136, 136)
		Me.IconEnabledPictureBox.Name = "PictureBox1"
		Me.IconEnabledPictureBox.Size = New System.Drawing.Size(60, 48)
		Me.IconEnabledPictureBox.TabIndex = 12
		Me.IconEnabledPictureBox.TabStop = False
		'
		'IconDisabledPictureBox
		'
		Me.IconDisabledPictureBox.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
		Me.IconDisabledPictureBox.Location = New System.Drawing.Point(136, 136)
		Me.IconDisabledPictureBox.Name = "PictureBox2"
		Me.IconDisabledPictureBox.Size = New System.Drawing.Size(60, 48)
		Me.IconDisabledPictureBox.TabIndex = 13
		Me.IconDisabledPictureBox.TabStop = False
		Me.IconDisabledPictureBox.Visible = False
		'
		'AutoProtectTimer
		'
		Me.AutoProtectTimer.Enabled = True
		Me.AutoProtectTimer.Interval = 35000
		'
		'ViewSettingsForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(194, 344)
		Me.Controls.Add(Me.IconDisabledPictureBox)
		Me.Controls.Add(Me.IconEnabledPictureBox)
		Me.Controls.Add(Me.AutoProtectCheckBox)
		Me.Controls.Add(Me.HideRecyclerCheckBox)
		Me.Controls.Add(Me.DisableTrayIconCheckBox)
		Me.Controls.Add(Me.DisableButton)
		Me.Controls.Add(Me.EnableButton)
		Me.Controls.Add(Me.UnhideMtfButton)
		Me.Controls.Add(Me.HideMtfButton)
		Me.Controls.Add(Me.TrayIconLabel)
		Me.Controls.Add(Me.TitleLabel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ViewSettings"
		Me.Opacity = 0
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "View Settings"
		Me.ResumeLayout(False)

	End Sub
End Class
