<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvancedOptions
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdvancedOptions))
        Me.XdaLink = New System.Windows.Forms.LinkLabel()
        Me.FlashPartGroupBox = New System.Windows.Forms.GroupBox()
        Me.FPlabelGuide = New System.Windows.Forms.Label()
        Me.FilePathBox = New System.Windows.Forms.TextBox()
        Me.FManagerP = New System.Windows.Forms.Button()
        Me.fastbootflash = New System.Windows.Forms.Label()
        Me.PartNameBox = New System.Windows.Forms.TextBox()
        Me.FlashPartitionB = New System.Windows.Forms.Button()
        Me.SideloadGroupBox = New System.Windows.Forms.GroupBox()
        Me.SideloadlabelGuide = New System.Windows.Forms.Label()
        Me.ZipPathBox = New System.Windows.Forms.TextBox()
        Me.FlashSideloadB = New System.Windows.Forms.Button()
        Me.FManagerS = New System.Windows.Forms.Button()
        Me.adbsideload = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.WideAdb = New System.Windows.Forms.Button()
        Me.ContactB = New System.Windows.Forms.Button()
        Me.FreeAdbTerminal = New System.Windows.Forms.Button()
        Me.DeleteFilesB = New System.Windows.Forms.Button()
        Me.FDialogS = New System.Windows.Forms.OpenFileDialog()
        Me.FDialogP = New System.Windows.Forms.OpenFileDialog()
        Me.OpenToolFolderB = New System.Windows.Forms.Button()
        Me.ADBFMB = New System.Windows.Forms.Button()
        Me.FlashPartGroupBox.SuspendLayout()
        Me.SideloadGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'XdaLink
        '
        Me.XdaLink.AutoSize = True
        Me.XdaLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.XdaLink.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.XdaLink.LinkColor = System.Drawing.Color.Blue
        Me.XdaLink.Location = New System.Drawing.Point(128, 34)
        Me.XdaLink.Name = "XdaLink"
        Me.XdaLink.Size = New System.Drawing.Size(116, 17)
        Me.XdaLink.TabIndex = 142
        Me.XdaLink.TabStop = True
        Me.XdaLink.Text = "XDA Thread Link"
        Me.XdaLink.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'FlashPartGroupBox
        '
        Me.FlashPartGroupBox.Controls.Add(Me.FPlabelGuide)
        Me.FlashPartGroupBox.Controls.Add(Me.FilePathBox)
        Me.FlashPartGroupBox.Controls.Add(Me.FManagerP)
        Me.FlashPartGroupBox.Controls.Add(Me.fastbootflash)
        Me.FlashPartGroupBox.Controls.Add(Me.PartNameBox)
        Me.FlashPartGroupBox.Controls.Add(Me.FlashPartitionB)
        Me.FlashPartGroupBox.Location = New System.Drawing.Point(5, 52)
        Me.FlashPartGroupBox.Name = "FlashPartGroupBox"
        Me.FlashPartGroupBox.Size = New System.Drawing.Size(366, 103)
        Me.FlashPartGroupBox.TabIndex = 139
        Me.FlashPartGroupBox.TabStop = False
        Me.FlashPartGroupBox.Text = "Flash Partitions"
        '
        'FPlabelGuide
        '
        Me.FPlabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FPlabelGuide.Location = New System.Drawing.Point(9, 16)
        Me.FPlabelGuide.Name = "FPlabelGuide"
        Me.FPlabelGuide.Size = New System.Drawing.Size(350, 30)
        Me.FPlabelGuide.TabIndex = 15
        Me.FPlabelGuide.Text = "Write the partitions, select the file to be flashed and press ""Flash"""
        Me.FPlabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FilePathBox
        '
        Me.FilePathBox.AllowDrop = True
        Me.FilePathBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilePathBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FilePathBox.Location = New System.Drawing.Point(202, 47)
        Me.FilePathBox.Name = "FilePathBox"
        Me.FilePathBox.Size = New System.Drawing.Size(131, 23)
        Me.FilePathBox.TabIndex = 7
        Me.FilePathBox.Text = "File Path"
        '
        'FManagerP
        '
        Me.FManagerP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FManagerP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FManagerP.Location = New System.Drawing.Point(339, 46)
        Me.FManagerP.Name = "FManagerP"
        Me.FManagerP.Size = New System.Drawing.Size(25, 23)
        Me.FManagerP.TabIndex = 14
        Me.FManagerP.Text = "..."
        Me.FManagerP.UseVisualStyleBackColor = True
        '
        'fastbootflash
        '
        Me.fastbootflash.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fastbootflash.Location = New System.Drawing.Point(4, 50)
        Me.fastbootflash.Name = "fastbootflash"
        Me.fastbootflash.Size = New System.Drawing.Size(93, 23)
        Me.fastbootflash.TabIndex = 21
        Me.fastbootflash.Text = "fastboot flash "
        '
        'PartNameBox
        '
        Me.PartNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartNameBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PartNameBox.Location = New System.Drawing.Point(101, 47)
        Me.PartNameBox.Name = "PartNameBox"
        Me.PartNameBox.Size = New System.Drawing.Size(95, 23)
        Me.PartNameBox.TabIndex = 22
        Me.PartNameBox.Text = "Partition Name"
        '
        'FlashPartitionB
        '
        Me.FlashPartitionB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashPartitionB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashPartitionB.Location = New System.Drawing.Point(154, 76)
        Me.FlashPartitionB.Name = "FlashPartitionB"
        Me.FlashPartitionB.Size = New System.Drawing.Size(58, 23)
        Me.FlashPartitionB.TabIndex = 23
        Me.FlashPartitionB.Text = "Flash"
        Me.FlashPartitionB.UseVisualStyleBackColor = True
        '
        'SideloadGroupBox
        '
        Me.SideloadGroupBox.Controls.Add(Me.SideloadlabelGuide)
        Me.SideloadGroupBox.Controls.Add(Me.ZipPathBox)
        Me.SideloadGroupBox.Controls.Add(Me.FlashSideloadB)
        Me.SideloadGroupBox.Controls.Add(Me.FManagerS)
        Me.SideloadGroupBox.Controls.Add(Me.adbsideload)
        Me.SideloadGroupBox.Location = New System.Drawing.Point(5, 160)
        Me.SideloadGroupBox.Name = "SideloadGroupBox"
        Me.SideloadGroupBox.Size = New System.Drawing.Size(366, 91)
        Me.SideloadGroupBox.TabIndex = 140
        Me.SideloadGroupBox.TabStop = False
        Me.SideloadGroupBox.Text = "Sideload"
        '
        'SideloadlabelGuide
        '
        Me.SideloadlabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SideloadlabelGuide.Location = New System.Drawing.Point(6, 16)
        Me.SideloadlabelGuide.Name = "SideloadlabelGuide"
        Me.SideloadlabelGuide.Size = New System.Drawing.Size(353, 16)
        Me.SideloadlabelGuide.TabIndex = 130
        Me.SideloadlabelGuide.Text = "Select the file to be flashed and press ""Flash"""
        Me.SideloadlabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ZipPathBox
        '
        Me.ZipPathBox.AllowDrop = True
        Me.ZipPathBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipPathBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ZipPathBox.Location = New System.Drawing.Point(101, 35)
        Me.ZipPathBox.Name = "ZipPathBox"
        Me.ZipPathBox.Size = New System.Drawing.Size(232, 23)
        Me.ZipPathBox.TabIndex = 126
        Me.ZipPathBox.Text = ".Zip File"
        '
        'FlashSideloadB
        '
        Me.FlashSideloadB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashSideloadB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashSideloadB.Location = New System.Drawing.Point(154, 62)
        Me.FlashSideloadB.Name = "FlashSideloadB"
        Me.FlashSideloadB.Size = New System.Drawing.Size(58, 23)
        Me.FlashSideloadB.TabIndex = 129
        Me.FlashSideloadB.Text = "Flash"
        Me.FlashSideloadB.UseVisualStyleBackColor = True
        '
        'FManagerS
        '
        Me.FManagerS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FManagerS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FManagerS.Location = New System.Drawing.Point(339, 34)
        Me.FManagerS.Name = "FManagerS"
        Me.FManagerS.Size = New System.Drawing.Size(25, 23)
        Me.FManagerS.TabIndex = 127
        Me.FManagerS.Text = "..."
        Me.FManagerS.UseVisualStyleBackColor = True
        '
        'adbsideload
        '
        Me.adbsideload.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.adbsideload.Location = New System.Drawing.Point(12, 37)
        Me.adbsideload.Name = "adbsideload"
        Me.adbsideload.Size = New System.Drawing.Size(93, 20)
        Me.adbsideload.TabIndex = 128
        Me.adbsideload.Text = "adb sideload "
        '
        'LabelVersion
        '
        Me.LabelVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.Location = New System.Drawing.Point(107, 9)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(161, 22)
        Me.LabelVersion.TabIndex = 138
        Me.LabelVersion.Text = "Version: "
        Me.LabelVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WideAdb
        '
        Me.WideAdb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WideAdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WideAdb.Location = New System.Drawing.Point(8, 289)
        Me.WideAdb.Name = "WideAdb"
        Me.WideAdb.Size = New System.Drawing.Size(362, 28)
        Me.WideAdb.TabIndex = 137
        Me.WideAdb.Text = "Set Adb and Fastboot privileges in system wide"
        Me.WideAdb.UseVisualStyleBackColor = True
        '
        'ContactB
        '
        Me.ContactB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContactB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContactB.Location = New System.Drawing.Point(14, 14)
        Me.ContactB.Name = "ContactB"
        Me.ContactB.Size = New System.Drawing.Size(90, 35)
        Me.ContactB.TabIndex = 136
        Me.ContactB.Text = "Contact Info"
        Me.ContactB.UseVisualStyleBackColor = True
        '
        'FreeAdbTerminal
        '
        Me.FreeAdbTerminal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FreeAdbTerminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreeAdbTerminal.Location = New System.Drawing.Point(8, 323)
        Me.FreeAdbTerminal.Name = "FreeAdbTerminal"
        Me.FreeAdbTerminal.Size = New System.Drawing.Size(362, 28)
        Me.FreeAdbTerminal.TabIndex = 135
        Me.FreeAdbTerminal.Text = "Open a free terminal with adb and fastboot privileges"
        Me.FreeAdbTerminal.UseVisualStyleBackColor = True
        '
        'DeleteFilesB
        '
        Me.DeleteFilesB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteFilesB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteFilesB.Location = New System.Drawing.Point(274, 14)
        Me.DeleteFilesB.Name = "DeleteFilesB"
        Me.DeleteFilesB.Size = New System.Drawing.Size(90, 35)
        Me.DeleteFilesB.TabIndex = 134
        Me.DeleteFilesB.Text = "Delete Files"
        Me.DeleteFilesB.UseVisualStyleBackColor = True
        '
        'OpenToolFolderB
        '
        Me.OpenToolFolderB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenToolFolderB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.OpenToolFolderB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpenToolFolderB.Location = New System.Drawing.Point(8, 257)
        Me.OpenToolFolderB.Name = "OpenToolFolderB"
        Me.OpenToolFolderB.Size = New System.Drawing.Size(177, 28)
        Me.OpenToolFolderB.TabIndex = 143
        Me.OpenToolFolderB.Text = "OpenToolFolder"
        Me.OpenToolFolderB.UseVisualStyleBackColor = True
        '
        'ADBFMB
        '
        Me.ADBFMB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ADBFMB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.ADBFMB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ADBFMB.Location = New System.Drawing.Point(193, 257)
        Me.ADBFMB.Name = "ADBFMB"
        Me.ADBFMB.Size = New System.Drawing.Size(177, 28)
        Me.ADBFMB.TabIndex = 144
        Me.ADBFMB.Text = "ADB File Manager"
        Me.ADBFMB.UseVisualStyleBackColor = True
        '
        'AdvancedOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 353)
        Me.Controls.Add(Me.ADBFMB)
        Me.Controls.Add(Me.OpenToolFolderB)
        Me.Controls.Add(Me.XdaLink)
        Me.Controls.Add(Me.FlashPartGroupBox)
        Me.Controls.Add(Me.SideloadGroupBox)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.WideAdb)
        Me.Controls.Add(Me.ContactB)
        Me.Controls.Add(Me.FreeAdbTerminal)
        Me.Controls.Add(Me.DeleteFilesB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvancedOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Options"
        Me.FlashPartGroupBox.ResumeLayout(False)
        Me.FlashPartGroupBox.PerformLayout()
        Me.SideloadGroupBox.ResumeLayout(False)
        Me.SideloadGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents XdaLink As System.Windows.Forms.LinkLabel
    Friend WithEvents FlashPartGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FPlabelGuide As System.Windows.Forms.Label
    Friend WithEvents FilePathBox As System.Windows.Forms.TextBox
    Friend WithEvents FManagerP As System.Windows.Forms.Button
    Friend WithEvents fastbootflash As System.Windows.Forms.Label
    Friend WithEvents PartNameBox As System.Windows.Forms.TextBox
    Friend WithEvents FlashPartitionB As System.Windows.Forms.Button
    Friend WithEvents SideloadGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SideloadlabelGuide As System.Windows.Forms.Label
    Friend WithEvents ZipPathBox As System.Windows.Forms.TextBox
    Friend WithEvents FlashSideloadB As System.Windows.Forms.Button
    Friend WithEvents FManagerS As System.Windows.Forms.Button
    Friend WithEvents adbsideload As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents WideAdb As System.Windows.Forms.Button
    Friend WithEvents ContactB As System.Windows.Forms.Button
    Friend WithEvents FreeAdbTerminal As System.Windows.Forms.Button
    Friend WithEvents DeleteFilesB As System.Windows.Forms.Button
    Friend WithEvents FDialogS As OpenFileDialog
    Friend WithEvents FDialogP As OpenFileDialog
    Friend WithEvents OpenToolFolderB As Button
    Friend WithEvents ADBFMB As Button
End Class
