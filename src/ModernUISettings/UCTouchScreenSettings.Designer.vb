Namespace ModernUISettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class UCTouchScreenSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCTouchScreenSettings))
        Me.FrictionGroup = New System.Windows.Forms.GroupBox()
        Me.FrictionUnitLabel = New System.Windows.Forms.Label()
        Me.FrictionNumeric = New System.Windows.Forms.NumericUpDown()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.OkButton = New DevComponents.DotNetBar.ButtonX()
        Me.RestoreButton = New DevComponents.DotNetBar.ButtonX()
        Me.BackButton = New DevComponents.DotNetBar.ButtonX()
        Me.TouchGroup = New System.Windows.Forms.GroupBox()
        Me.IconPictureBox = New System.Windows.Forms.PictureBox()
        Me.DisableTouchLabel = New System.Windows.Forms.Label()
        Me.DisableTouchSwitch = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.FrictionGroup.SuspendLayout()
        CType(Me.FrictionNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TouchGroup.SuspendLayout()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrictionGroup
        '
        Me.FrictionGroup.Controls.Add(Me.FrictionUnitLabel)
        Me.FrictionGroup.Controls.Add(Me.FrictionNumeric)
        Me.FrictionGroup.Controls.Add(Me.DescriptionLabel)
        Me.FrictionGroup.Location = New System.Drawing.Point(119, 28)
        Me.FrictionGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FrictionGroup.Name = "grbFriction"
        Me.FrictionGroup.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FrictionGroup.Size = New System.Drawing.Size(611, 175)
        Me.FrictionGroup.TabIndex = 71
        Me.FrictionGroup.TabStop = False
        Me.FrictionGroup.Text = "Touch friction adjustment"
        '
        'FrictionUnitLabel
        '
        Me.FrictionUnitLabel.AutoSize = True
        Me.FrictionUnitLabel.Location = New System.Drawing.Point(205, 139)
        Me.FrictionUnitLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FrictionUnitLabel.Name = "Label1"
        Me.FrictionUnitLabel.Size = New System.Drawing.Size(95, 19)
        Me.FrictionUnitLabel.TabIndex = 74
        Me.FrictionUnitLabel.Text = "Touch friction"
        '
        'FrictionNumeric
        '
        Me.FrictionNumeric.Location = New System.Drawing.Point(308, 137)
        Me.FrictionNumeric.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.FrictionNumeric.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.FrictionNumeric.Name = "nudFriction"
        Me.FrictionNumeric.Size = New System.Drawing.Size(76, 26)
        Me.FrictionNumeric.TabIndex = 73
        Me.FrictionNumeric.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescriptionLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.DescriptionLabel.Location = New System.Drawing.Point(15, 22)
        Me.DescriptionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DescriptionLabel.Name = "lblFriction"
        Me.DescriptionLabel.Size = New System.Drawing.Size(580, 106)
        Me.DescriptionLabel.TabIndex = 5
        Me.DescriptionLabel.Text = resources.GetString("nudFriction.Text")
        '
        'OkButton
        '
        Me.OkButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.OkButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.OkButton.Image = CType(resources.GetObject("btxOK.Image"), System.Drawing.Image)
        Me.OkButton.Location = New System.Drawing.Point(658, 426)
        Me.OkButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.OkButton.Name = "btxOK"
        Me.OkButton.Size = New System.Drawing.Size(96, 34)
        Me.OkButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.OkButton.TabIndex = 88
        Me.OkButton.Text = "Accept"
        '
        'RestoreButton
        '
        Me.RestoreButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RestoreButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.RestoreButton.Image = CType(resources.GetObject("btxRestore.Image"), System.Drawing.Image)
        Me.RestoreButton.Location = New System.Drawing.Point(557, 426)
        Me.RestoreButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.RestoreButton.Name = "btxRestore"
        Me.RestoreButton.Size = New System.Drawing.Size(96, 34)
        Me.RestoreButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RestoreButton.TabIndex = 87
        Me.RestoreButton.Text = "Restore"
        '
        'BackButton
        '
        Me.BackButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BackButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BackButton.Image = CType(resources.GetObject("btxBack.Image"), System.Drawing.Image)
        Me.BackButton.Location = New System.Drawing.Point(9, 426)
        Me.BackButton.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.BackButton.Name = "btxBack"
        Me.BackButton.Size = New System.Drawing.Size(96, 34)
        Me.BackButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.BackButton.TabIndex = 86
        Me.BackButton.Text = "عودة"
        '
        'TouchGroup
        '
        Me.TouchGroup.Controls.Add(Me.IconPictureBox)
        Me.TouchGroup.Controls.Add(Me.FrictionGroup)
        Me.TouchGroup.Location = New System.Drawing.Point(14, 16)
        Me.TouchGroup.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TouchGroup.Name = "grbTouch"
        Me.TouchGroup.Padding = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.TouchGroup.Size = New System.Drawing.Size(740, 404)
        Me.TouchGroup.TabIndex = 89
        Me.TouchGroup.TabStop = False
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.IconPictureBox.Location = New System.Drawing.Point(16, 38)
        Me.IconPictureBox.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.IconPictureBox.Name = "PictureBox1"
        Me.IconPictureBox.Size = New System.Drawing.Size(96, 124)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.IconPictureBox.TabIndex = 72
        Me.IconPictureBox.TabStop = False
        '
        'DisableTouchLabel
        '
        Me.DisableTouchLabel.AutoSize = True
        Me.DisableTouchLabel.BackColor = System.Drawing.Color.Transparent
        Me.DisableTouchLabel.Location = New System.Drawing.Point(131, 15)
        Me.DisableTouchLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DisableTouchLabel.Name = "lblRemoveWindowsStore"
        Me.DisableTouchLabel.Size = New System.Drawing.Size(155, 19)
        Me.DisableTouchLabel.TabIndex = 91
        Me.DisableTouchLabel.Text = "Disable touch screen"
        '
        'DisableTouchSwitch
        '
        Me.DisableTouchSwitch.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DisableTouchSwitch.Location = New System.Drawing.Point(43, 10)
        Me.DisableTouchSwitch.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.DisableTouchSwitch.Name = "swbDisableTouch"
        Me.DisableTouchSwitch.Size = New System.Drawing.Size(85, 30)
        Me.DisableTouchSwitch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.DisableTouchSwitch.TabIndex = 90
        '
        'UCTouchScreenSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.DisableTouchLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DisableTouchSwitch)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.TouchGroup)
        Me.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "UCTouchScreenSettings"
        Me.Size = New System.Drawing.Size(768, 465)
        Me.FrictionGroup.ResumeLayout(False)
        Me.FrictionGroup.PerformLayout()
        CType(Me.FrictionNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TouchGroup.ResumeLayout(False)
        Me.TouchGroup.PerformLayout()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FrictionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents FrictionUnitLabel As System.Windows.Forms.Label
    Friend WithEvents FrictionNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents OkButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RestoreButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BackButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TouchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DisableTouchLabel As System.Windows.Forms.Label
    Friend WithEvents DisableTouchSwitch As DevComponents.DotNetBar.Controls.SwitchButton

End Class
End Namespace
