<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewRecoveryFlasherERooter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewRecoveryFlasherERooter))
        Me.MagiskMD5Checkbox = New System.Windows.Forms.CheckBox()
        Me.SelectMagisk = New System.Windows.Forms.Button()
        Me.ManualMagiskBoxPath = New System.Windows.Forms.TextBox()
        Me.ComboMagisk = New System.Windows.Forms.ComboBox()
        Me.OnlyRootCheck = New System.Windows.Forms.CheckBox()
        Me.RootBox = New System.Windows.Forms.CheckBox()
        Me.MD5Checkbox = New System.Windows.Forms.CheckBox()
        Me.BoxOnlyBootIt = New System.Windows.Forms.CheckBox()
        Me.SelectTWRP = New System.Windows.Forms.Button()
        Me.ManualBoxPath = New System.Windows.Forms.TextBox()
        Me.ComboTWRPs = New System.Windows.Forms.ComboBox()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FlashButton = New System.Windows.Forms.Button()
        Me.MainMemoryBox = New System.Windows.Forms.CheckBox()
        Me.DeleteZipBox = New System.Windows.Forms.CheckBox()
        Me.SelectInstaller = New System.Windows.Forms.Button()
        Me.InstallerBoxPath = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TWRPFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.MagiskFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.InstallerFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'MagiskMD5Checkbox
        '
        Me.MagiskMD5Checkbox.AutoSize = True
        Me.MagiskMD5Checkbox.Checked = True
        Me.MagiskMD5Checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MagiskMD5Checkbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MagiskMD5Checkbox.Enabled = False
        Me.MagiskMD5Checkbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagiskMD5Checkbox.Location = New System.Drawing.Point(194, 443)
        Me.MagiskMD5Checkbox.Name = "MagiskMD5Checkbox"
        Me.MagiskMD5Checkbox.Size = New System.Drawing.Size(205, 20)
        Me.MagiskMD5Checkbox.TabIndex = 117
        Me.MagiskMD5Checkbox.Text = "Automatic Magisk MD5 Check"
        Me.ToolTip1.SetToolTip(Me.MagiskMD5Checkbox, "If checked this option will check the integrity of the downloaded files")
        Me.MagiskMD5Checkbox.UseVisualStyleBackColor = True
        '
        'SelectMagisk
        '
        Me.SelectMagisk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectMagisk.Enabled = False
        Me.SelectMagisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectMagisk.Location = New System.Drawing.Point(491, 414)
        Me.SelectMagisk.Name = "SelectMagisk"
        Me.SelectMagisk.Size = New System.Drawing.Size(25, 23)
        Me.SelectMagisk.TabIndex = 116
        Me.SelectMagisk.Text = "..."
        Me.ToolTip1.SetToolTip(Me.SelectMagisk, "Select Magisk.zip file")
        Me.SelectMagisk.UseVisualStyleBackColor = True
        '
        'ManualMagiskBoxPath
        '
        Me.ManualMagiskBoxPath.AllowDrop = True
        Me.ManualMagiskBoxPath.Enabled = False
        Me.ManualMagiskBoxPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManualMagiskBoxPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManualMagiskBoxPath.Location = New System.Drawing.Point(65, 414)
        Me.ManualMagiskBoxPath.Name = "ManualMagiskBoxPath"
        Me.ManualMagiskBoxPath.Size = New System.Drawing.Size(422, 23)
        Me.ManualMagiskBoxPath.TabIndex = 115
        Me.ManualMagiskBoxPath.Text = "Example: C:\magisk.zip"
        '
        'ComboMagisk
        '
        Me.ComboMagisk.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboMagisk.Enabled = False
        Me.ComboMagisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMagisk.FormattingEnabled = True
        Me.ComboMagisk.Items.AddRange(New Object() {"MANUAL MODE"})
        Me.ComboMagisk.Location = New System.Drawing.Point(154, 382)
        Me.ComboMagisk.Name = "ComboMagisk"
        Me.ComboMagisk.Size = New System.Drawing.Size(258, 26)
        Me.ComboMagisk.TabIndex = 114
        Me.ComboMagisk.Text = "Select Magisk Version"
        Me.ToolTip1.SetToolTip(Me.ComboMagisk, "Choose a Magisk Version")
        '
        'OnlyRootCheck
        '
        Me.OnlyRootCheck.AutoSize = True
        Me.OnlyRootCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OnlyRootCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnlyRootCheck.Location = New System.Drawing.Point(247, 356)
        Me.OnlyRootCheck.Name = "OnlyRootCheck"
        Me.OnlyRootCheck.Size = New System.Drawing.Size(86, 20)
        Me.OnlyRootCheck.TabIndex = 113
        Me.OnlyRootCheck.Text = "Only Root"
        Me.ToolTip1.SetToolTip(Me.OnlyRootCheck, "Checking this, your phone should already be in TWRP mode and will be only flashed " &
        "Magisk")
        Me.OnlyRootCheck.UseVisualStyleBackColor = True
        '
        'RootBox
        '
        Me.RootBox.AutoSize = True
        Me.RootBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RootBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RootBox.Location = New System.Drawing.Point(236, 330)
        Me.RootBox.Name = "RootBox"
        Me.RootBox.Size = New System.Drawing.Size(116, 20)
        Me.RootBox.TabIndex = 112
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
        Me.MD5Checkbox.Location = New System.Drawing.Point(195, 226)
        Me.MD5Checkbox.Name = "MD5Checkbox"
        Me.MD5Checkbox.Size = New System.Drawing.Size(202, 20)
        Me.MD5Checkbox.TabIndex = 111
        Me.MD5Checkbox.Text = "Automatic TWRP MD5 Check"
        Me.ToolTip1.SetToolTip(Me.MD5Checkbox, "If checked this option will check the integrity of the downloaded files")
        Me.MD5Checkbox.UseVisualStyleBackColor = True
        '
        'BoxOnlyBootIt
        '
        Me.BoxOnlyBootIt.AutoSize = True
        Me.BoxOnlyBootIt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BoxOnlyBootIt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxOnlyBootIt.Location = New System.Drawing.Point(243, 304)
        Me.BoxOnlyBootIt.Name = "BoxOnlyBootIt"
        Me.BoxOnlyBootIt.Size = New System.Drawing.Size(93, 20)
        Me.BoxOnlyBootIt.TabIndex = 110
        Me.BoxOnlyBootIt.Text = "Only boot it"
        Me.ToolTip1.SetToolTip(Me.BoxOnlyBootIt, "Checking this option will only be booted the TWRP without flashing it")
        Me.BoxOnlyBootIt.UseVisualStyleBackColor = True
        '
        'SelectTWRP
        '
        Me.SelectTWRP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectTWRP.Enabled = False
        Me.SelectTWRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectTWRP.Location = New System.Drawing.Point(491, 168)
        Me.SelectTWRP.Name = "SelectTWRP"
        Me.SelectTWRP.Size = New System.Drawing.Size(25, 23)
        Me.SelectTWRP.TabIndex = 109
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
        Me.ManualBoxPath.Location = New System.Drawing.Point(63, 168)
        Me.ManualBoxPath.Name = "ManualBoxPath"
        Me.ManualBoxPath.Size = New System.Drawing.Size(422, 23)
        Me.ManualBoxPath.TabIndex = 108
        Me.ManualBoxPath.Text = "Example: C:\recovery.img"
        '
        'ComboTWRPs
        '
        Me.ComboTWRPs.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboTWRPs.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTWRPs.FormattingEnabled = True
        Me.ComboTWRPs.Items.AddRange(New Object() {"MANUAL MODE"})
        Me.ComboTWRPs.Location = New System.Drawing.Point(135, 136)
        Me.ComboTWRPs.Name = "ComboTWRPs"
        Me.ComboTWRPs.Size = New System.Drawing.Size(298, 26)
        Me.ComboTWRPs.TabIndex = 104
        Me.ComboTWRPs.Text = "Select Recovery"
        Me.ToolTip1.SetToolTip(Me.ComboTWRPs, "Choose a TWRP")
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(570, 129)
        Me.LabelGuide.TabIndex = 106
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlashButton
        '
        Me.FlashButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashButton.Location = New System.Drawing.Point(235, 469)
        Me.FlashButton.Name = "FlashButton"
        Me.FlashButton.Size = New System.Drawing.Size(116, 28)
        Me.FlashButton.TabIndex = 105
        Me.FlashButton.Text = "Flash"
        Me.FlashButton.UseVisualStyleBackColor = True
        '
        'MainMemoryBox
        '
        Me.MainMemoryBox.AutoSize = True
        Me.MainMemoryBox.Checked = True
        Me.MainMemoryBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MainMemoryBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MainMemoryBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMemoryBox.Location = New System.Drawing.Point(215, 278)
        Me.MainMemoryBox.Name = "MainMemoryBox"
        Me.MainMemoryBox.Size = New System.Drawing.Size(157, 20)
        Me.MainMemoryBox.TabIndex = 119
        Me.MainMemoryBox.Text = "Use the Main Memory"
        Me.ToolTip1.SetToolTip(Me.MainMemoryBox, "Checking this, the files for the flash will be pushed in the main memory that it'" &
        "s always available also if decryption is not working")
        Me.MainMemoryBox.UseVisualStyleBackColor = True
        '
        'DeleteZipBox
        '
        Me.DeleteZipBox.AutoSize = True
        Me.DeleteZipBox.Checked = True
        Me.DeleteZipBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DeleteZipBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteZipBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteZipBox.Location = New System.Drawing.Point(177, 252)
        Me.DeleteZipBox.Name = "DeleteZipBox"
        Me.DeleteZipBox.Size = New System.Drawing.Size(246, 20)
        Me.DeleteZipBox.TabIndex = 118
        Me.DeleteZipBox.Text = "Delete Zip from the Phone after Flash"
        Me.ToolTip1.SetToolTip(Me.DeleteZipBox, "Checking this, the file pushed in your phone will automatically be deleted after " &
        "flashed")
        Me.DeleteZipBox.UseVisualStyleBackColor = True
        '
        'SelectInstaller
        '
        Me.SelectInstaller.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectInstaller.Enabled = False
        Me.SelectInstaller.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectInstaller.Location = New System.Drawing.Point(491, 196)
        Me.SelectInstaller.Name = "SelectInstaller"
        Me.SelectInstaller.Size = New System.Drawing.Size(25, 23)
        Me.SelectInstaller.TabIndex = 121
        Me.SelectInstaller.Text = "..."
        Me.ToolTip1.SetToolTip(Me.SelectInstaller, "Select Installer.zip file")
        Me.SelectInstaller.UseVisualStyleBackColor = True
        '
        'InstallerBoxPath
        '
        Me.InstallerBoxPath.AllowDrop = True
        Me.InstallerBoxPath.Enabled = False
        Me.InstallerBoxPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallerBoxPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InstallerBoxPath.Location = New System.Drawing.Point(63, 197)
        Me.InstallerBoxPath.Name = "InstallerBoxPath"
        Me.InstallerBoxPath.Size = New System.Drawing.Size(422, 23)
        Me.InstallerBoxPath.TabIndex = 120
        Me.InstallerBoxPath.Text = "Example: C:\recovery-installer.zip"
        '
        'NewRecoveryFlasherERooter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 499)
        Me.Controls.Add(Me.SelectInstaller)
        Me.Controls.Add(Me.InstallerBoxPath)
        Me.Controls.Add(Me.MainMemoryBox)
        Me.Controls.Add(Me.DeleteZipBox)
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
        Me.Controls.Add(Me.ComboTWRPs)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.FlashButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewRecoveryFlasherERooter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recovery Flasher and Rooter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MagiskMD5Checkbox As CheckBox
    Friend WithEvents SelectMagisk As Button
    Friend WithEvents ManualMagiskBoxPath As TextBox
    Friend WithEvents ComboMagisk As ComboBox
    Friend WithEvents OnlyRootCheck As CheckBox
    Friend WithEvents RootBox As CheckBox
    Friend WithEvents MD5Checkbox As CheckBox
    Friend WithEvents BoxOnlyBootIt As CheckBox
    Friend WithEvents SelectTWRP As Button
    Friend WithEvents ManualBoxPath As TextBox
    Friend WithEvents ComboTWRPs As ComboBox
    Friend WithEvents LabelGuide As Label
    Friend WithEvents FlashButton As Button
    Friend WithEvents MainMemoryBox As CheckBox
    Friend WithEvents DeleteZipBox As CheckBox
    Friend WithEvents SelectInstaller As Button
    Friend WithEvents InstallerBoxPath As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TWRPFileDialog As OpenFileDialog
    Friend WithEvents MagiskFileDialog As OpenFileDialog
    Friend WithEvents InstallerFileDialog As OpenFileDialog
End Class
