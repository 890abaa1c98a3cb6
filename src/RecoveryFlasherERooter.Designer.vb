<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecoveryFlasherERooter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecoveryFlasherERooter))
        Me.RootBox = New System.Windows.Forms.CheckBox()
        Me.MD5Checkbox = New System.Windows.Forms.CheckBox()
        Me.BoxOnlyBootIt = New System.Windows.Forms.CheckBox()
        Me.SelectTWRP = New System.Windows.Forms.Button()
        Me.ManualBoxPath = New System.Windows.Forms.TextBox()
        Me.BoxAndBootIt = New System.Windows.Forms.CheckBox()
        Me.ComboTWRPs = New System.Windows.Forms.ComboBox()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FlashButton = New System.Windows.Forms.Button()
        Me.OnlyRootCheck = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MagiskMD5Checkbox = New System.Windows.Forms.CheckBox()
        Me.SelectMagisk = New System.Windows.Forms.Button()
        Me.ComboMagisk = New System.Windows.Forms.ComboBox()
        Me.TWRPFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ManualMagiskBoxPath = New System.Windows.Forms.TextBox()
        Me.MagiskFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'RootBox
        '
        Me.RootBox.AutoSize = True
        Me.RootBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RootBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RootBox.Location = New System.Drawing.Point(227, 274)
        Me.RootBox.Name = "RootBox"
        Me.RootBox.Size = New System.Drawing.Size(116, 20)
        Me.RootBox.TabIndex = 98
        Me.RootBox.Text = "Root after Boot"
        Me.ToolTip1.SetToolTip(Me.RootBox, "Checking this, after the TWRP boots, will be flashed Magisk")
        Me.RootBox.UseVisualStyleBackColor = True
        '
        'MD5Checkbox
        '
        Me.MD5Checkbox.AutoSize = True
        Me.MD5Checkbox.Checked = True
        Me.MD5Checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MD5Checkbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MD5Checkbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MD5Checkbox.Location = New System.Drawing.Point(184, 196)
        Me.MD5Checkbox.Name = "MD5Checkbox"
        Me.MD5Checkbox.Size = New System.Drawing.Size(202, 20)
        Me.MD5Checkbox.TabIndex = 97
        Me.MD5Checkbox.Text = "Automatic TWRP MD5 Check"
        Me.ToolTip1.SetToolTip(Me.MD5Checkbox, "If checked this option will check the integrity of the downloaded files")
        Me.MD5Checkbox.UseVisualStyleBackColor = True
        '
        'BoxOnlyBootIt
        '
        Me.BoxOnlyBootIt.AutoSize = True
        Me.BoxOnlyBootIt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BoxOnlyBootIt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxOnlyBootIt.Location = New System.Drawing.Point(234, 248)
        Me.BoxOnlyBootIt.Name = "BoxOnlyBootIt"
        Me.BoxOnlyBootIt.Size = New System.Drawing.Size(93, 20)
        Me.BoxOnlyBootIt.TabIndex = 96
        Me.BoxOnlyBootIt.Text = "Only boot it"
        Me.ToolTip1.SetToolTip(Me.BoxOnlyBootIt, "Checking this option will only be booted the TWRP without flashing it")
        Me.BoxOnlyBootIt.UseVisualStyleBackColor = True
        '
        'SelectTWRP
        '
        Me.SelectTWRP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectTWRP.Enabled = False
        Me.SelectTWRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectTWRP.Location = New System.Drawing.Point(414, 166)
        Me.SelectTWRP.Name = "SelectTWRP"
        Me.SelectTWRP.Size = New System.Drawing.Size(25, 23)
        Me.SelectTWRP.TabIndex = 95
        Me.SelectTWRP.Text = "..."
        Me.ToolTip1.SetToolTip(Me.SelectTWRP, "Select TWRP.img file")
        Me.SelectTWRP.UseVisualStyleBackColor = True
        '
        'ManualBoxPath
        '
        Me.ManualBoxPath.AllowDrop = True
        Me.ManualBoxPath.Enabled = False
        Me.ManualBoxPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManualBoxPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManualBoxPath.Location = New System.Drawing.Point(130, 167)
        Me.ManualBoxPath.Name = "ManualBoxPath"
        Me.ManualBoxPath.Size = New System.Drawing.Size(278, 23)
        Me.ManualBoxPath.TabIndex = 94
        Me.ManualBoxPath.Text = "Example: C:\recovery.img"
        '
        'BoxAndBootIt
        '
        Me.BoxAndBootIt.AutoSize = True
        Me.BoxAndBootIt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BoxAndBootIt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxAndBootIt.Location = New System.Drawing.Point(234, 222)
        Me.BoxAndBootIt.Name = "BoxAndBootIt"
        Me.BoxAndBootIt.Size = New System.Drawing.Size(90, 20)
        Me.BoxAndBootIt.TabIndex = 93
        Me.BoxAndBootIt.Text = "And boot it"
        Me.ToolTip1.SetToolTip(Me.BoxAndBootIt, "Checking this, after flash, your phone will be rebooted in TWRP")
        Me.BoxAndBootIt.UseVisualStyleBackColor = True
        '
        'ComboTWRPs
        '
        Me.ComboTWRPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboTWRPs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTWRPs.FormattingEnabled = True
        Me.ComboTWRPs.Items.AddRange(New Object() {"MANUAL MODE"})
        Me.ComboTWRPs.Location = New System.Drawing.Point(136, 135)
        Me.ComboTWRPs.Name = "ComboTWRPs"
        Me.ComboTWRPs.Size = New System.Drawing.Size(298, 26)
        Me.ComboTWRPs.TabIndex = 90
        Me.ComboTWRPs.Text = "Select Recovery"
        Me.ToolTip1.SetToolTip(Me.ComboTWRPs, "Choose a TWRP")
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(570, 129)
        Me.LabelGuide.TabIndex = 92
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlashButton
        '
        Me.FlashButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashButton.Location = New System.Drawing.Point(227, 413)
        Me.FlashButton.Name = "FlashButton"
        Me.FlashButton.Size = New System.Drawing.Size(116, 28)
        Me.FlashButton.TabIndex = 91
        Me.FlashButton.Text = "Flash"
        Me.FlashButton.UseVisualStyleBackColor = True
        '
        'OnlyRootCheck
        '
        Me.OnlyRootCheck.AutoSize = True
        Me.OnlyRootCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OnlyRootCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnlyRootCheck.Location = New System.Drawing.Point(238, 300)
        Me.OnlyRootCheck.Name = "OnlyRootCheck"
        Me.OnlyRootCheck.Size = New System.Drawing.Size(86, 20)
        Me.OnlyRootCheck.TabIndex = 99
        Me.OnlyRootCheck.Text = "Only Root"
        Me.ToolTip1.SetToolTip(Me.OnlyRootCheck, "Checking this, your phone should already be in TWRP mode and will be only flashed" &
        " Magisk")
        Me.OnlyRootCheck.UseVisualStyleBackColor = True
        '
        'MagiskMD5Checkbox
        '
        Me.MagiskMD5Checkbox.AutoSize = True
        Me.MagiskMD5Checkbox.Checked = True
        Me.MagiskMD5Checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MagiskMD5Checkbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MagiskMD5Checkbox.Enabled = False
        Me.MagiskMD5Checkbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagiskMD5Checkbox.Location = New System.Drawing.Point(181, 387)
        Me.MagiskMD5Checkbox.Name = "MagiskMD5Checkbox"
        Me.MagiskMD5Checkbox.Size = New System.Drawing.Size(205, 20)
        Me.MagiskMD5Checkbox.TabIndex = 103
        Me.MagiskMD5Checkbox.Text = "Automatic Magisk MD5 Check"
        Me.ToolTip1.SetToolTip(Me.MagiskMD5Checkbox, "If checked this option will check the integrity of the downloaded files")
        Me.MagiskMD5Checkbox.UseVisualStyleBackColor = True
        '
        'SelectMagisk
        '
        Me.SelectMagisk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectMagisk.Enabled = False
        Me.SelectMagisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectMagisk.Location = New System.Drawing.Point(414, 357)
        Me.SelectMagisk.Name = "SelectMagisk"
        Me.SelectMagisk.Size = New System.Drawing.Size(25, 23)
        Me.SelectMagisk.TabIndex = 102
        Me.SelectMagisk.Text = "..."
        Me.ToolTip1.SetToolTip(Me.SelectMagisk, "Select Magisk.zip file")
        Me.SelectMagisk.UseVisualStyleBackColor = True
        '
        'ComboMagisk
        '
        Me.ComboMagisk.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboMagisk.Enabled = False
        Me.ComboMagisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMagisk.FormattingEnabled = True
        Me.ComboMagisk.Items.AddRange(New Object() {"MANUAL MODE"})
        Me.ComboMagisk.Location = New System.Drawing.Point(154, 325)
        Me.ComboMagisk.Name = "ComboMagisk"
        Me.ComboMagisk.Size = New System.Drawing.Size(258, 26)
        Me.ComboMagisk.TabIndex = 100
        Me.ComboMagisk.Text = "Select Magisk Version"
        Me.ToolTip1.SetToolTip(Me.ComboMagisk, "Choose a Magisk version")
        '
        'TWRPFileDialog
        '
        '
        'ManualMagiskBoxPath
        '
        Me.ManualMagiskBoxPath.AllowDrop = True
        Me.ManualMagiskBoxPath.Enabled = False
        Me.ManualMagiskBoxPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManualMagiskBoxPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManualMagiskBoxPath.Location = New System.Drawing.Point(130, 357)
        Me.ManualMagiskBoxPath.Name = "ManualMagiskBoxPath"
        Me.ManualMagiskBoxPath.Size = New System.Drawing.Size(278, 23)
        Me.ManualMagiskBoxPath.TabIndex = 101
        Me.ManualMagiskBoxPath.Text = "Example: C:\magisk.zip"
        '
        'MagiskFileDialog
        '
        '
        'RecoveryFlasherERooter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 446)
        Me.Controls.Add(Me.MagiskMD5Checkbox)
        Me.Controls.Add(Me.SelectMagisk)
        Me.Controls.Add(Me.ManualMagiskBoxPath)
        Me.Controls.Add(Me.ComboMagisk)
        Me.Controls.Add(Me.OnlyRootCheck)
        Me.Controls.Add(Me.RootBox)
        Me.Controls.Add(Me.MD5Checkbox)
        Me.Controls.Add(Me.BoxOnlyBootIt)
        Me.Controls.Add(Me.SelectTWRP)
        Me.Controls.Add(Me.ManualBoxPath)
        Me.Controls.Add(Me.BoxAndBootIt)
        Me.Controls.Add(Me.ComboTWRPs)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.FlashButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecoveryFlasherERooter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recovery Flasher and Rooter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RootBox As CheckBox
    Friend WithEvents MD5Checkbox As CheckBox
    Friend WithEvents BoxOnlyBootIt As CheckBox
    Friend WithEvents SelectTWRP As Button
    Friend WithEvents ManualBoxPath As TextBox
    Friend WithEvents BoxAndBootIt As CheckBox
    Friend WithEvents ComboTWRPs As ComboBox
    Friend WithEvents LabelGuide As Label
    Friend WithEvents FlashButton As Button
    Friend WithEvents OnlyRootCheck As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TWRPFileDialog As OpenFileDialog
    Friend WithEvents MagiskMD5Checkbox As CheckBox
    Friend WithEvents SelectMagisk As Button
    Friend WithEvents ManualMagiskBoxPath As TextBox
    Friend WithEvents ComboMagisk As ComboBox
    Friend WithEvents MagiskFileDialog As OpenFileDialog
End Class
