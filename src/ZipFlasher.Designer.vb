<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZipFlasher
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZipFlasher))
        Me.RebootBox = New System.Windows.Forms.CheckBox()
        Me.DeleteFilesBox = New System.Windows.Forms.CheckBox()
        Me.MainMemoryBox = New System.Windows.Forms.CheckBox()
        Me.WipeCacheBox = New System.Windows.Forms.CheckBox()
        Me.WipeDataBox = New System.Windows.Forms.CheckBox()
        Me.Name5Box = New System.Windows.Forms.CheckBox()
        Me.Name4Box = New System.Windows.Forms.CheckBox()
        Me.Name3Box = New System.Windows.Forms.CheckBox()
        Me.Name2Box = New System.Windows.Forms.CheckBox()
        Me.WipeDalvikBox = New System.Windows.Forms.CheckBox()
        Me.Dialog5B = New System.Windows.Forms.Button()
        Me.Zip5T = New System.Windows.Forms.TextBox()
        Me.Dialog1B = New System.Windows.Forms.Button()
        Me.Zip1T = New System.Windows.Forms.TextBox()
        Me.Dialog2B = New System.Windows.Forms.Button()
        Me.Zip2T = New System.Windows.Forms.TextBox()
        Me.Dialog4B = New System.Windows.Forms.Button()
        Me.Zip4T = New System.Windows.Forms.TextBox()
        Me.Dialog3B = New System.Windows.Forms.Button()
        Me.Zip3T = New System.Windows.Forms.TextBox()
        Me.FlashB = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FileDialoger = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'RebootBox
        '
        Me.RebootBox.AutoSize = True
        Me.RebootBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RebootBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RebootBox.Location = New System.Drawing.Point(117, 387)
        Me.RebootBox.Name = "RebootBox"
        Me.RebootBox.Size = New System.Drawing.Size(138, 20)
        Me.RebootBox.TabIndex = 110
        Me.RebootBox.Text = "Reboot After Flash"
        Me.RebootBox.UseVisualStyleBackColor = True
        '
        'DeleteFilesBox
        '
        Me.DeleteFilesBox.AutoSize = True
        Me.DeleteFilesBox.Checked = True
        Me.DeleteFilesBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DeleteFilesBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteFilesBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteFilesBox.Location = New System.Drawing.Point(117, 257)
        Me.DeleteFilesBox.Name = "DeleteFilesBox"
        Me.DeleteFilesBox.Size = New System.Drawing.Size(165, 20)
        Me.DeleteFilesBox.TabIndex = 109
        Me.DeleteFilesBox.Text = "Delete Files After Flash"
        Me.DeleteFilesBox.UseVisualStyleBackColor = True
        '
        'MainMemoryBox
        '
        Me.MainMemoryBox.AutoSize = True
        Me.MainMemoryBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MainMemoryBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMemoryBox.Location = New System.Drawing.Point(117, 283)
        Me.MainMemoryBox.Name = "MainMemoryBox"
        Me.MainMemoryBox.Size = New System.Drawing.Size(157, 20)
        Me.MainMemoryBox.TabIndex = 108
        Me.MainMemoryBox.Text = "Use the Main Memory"
        Me.MainMemoryBox.UseVisualStyleBackColor = True
        '
        'WipeCacheBox
        '
        Me.WipeCacheBox.AutoSize = True
        Me.WipeCacheBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WipeCacheBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WipeCacheBox.Location = New System.Drawing.Point(117, 335)
        Me.WipeCacheBox.Name = "WipeCacheBox"
        Me.WipeCacheBox.Size = New System.Drawing.Size(101, 20)
        Me.WipeCacheBox.TabIndex = 106
        Me.WipeCacheBox.Text = "Wipe Cache"
        Me.WipeCacheBox.UseVisualStyleBackColor = True
        '
        'WipeDataBox
        '
        Me.WipeDataBox.AutoSize = True
        Me.WipeDataBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WipeDataBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WipeDataBox.Location = New System.Drawing.Point(117, 309)
        Me.WipeDataBox.Name = "WipeDataBox"
        Me.WipeDataBox.Size = New System.Drawing.Size(91, 20)
        Me.WipeDataBox.TabIndex = 105
        Me.WipeDataBox.Text = "Wipe Data"
        Me.WipeDataBox.UseVisualStyleBackColor = True
        '
        'Name5Box
        '
        Me.Name5Box.AutoSize = True
        Me.Name5Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name5Box.Enabled = False
        Me.Name5Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name5Box.Location = New System.Drawing.Point(14, 229)
        Me.Name5Box.Name = "Name5Box"
        Me.Name5Box.Size = New System.Drawing.Size(34, 20)
        Me.Name5Box.TabIndex = 104
        Me.Name5Box.Text = "5"
        Me.Name5Box.UseVisualStyleBackColor = True
        '
        'Name4Box
        '
        Me.Name4Box.AutoSize = True
        Me.Name4Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name4Box.Enabled = False
        Me.Name4Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name4Box.Location = New System.Drawing.Point(14, 201)
        Me.Name4Box.Name = "Name4Box"
        Me.Name4Box.Size = New System.Drawing.Size(34, 20)
        Me.Name4Box.TabIndex = 103
        Me.Name4Box.Text = "4"
        Me.Name4Box.UseVisualStyleBackColor = True
        '
        'Name3Box
        '
        Me.Name3Box.AutoSize = True
        Me.Name3Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name3Box.Enabled = False
        Me.Name3Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name3Box.Location = New System.Drawing.Point(14, 173)
        Me.Name3Box.Name = "Name3Box"
        Me.Name3Box.Size = New System.Drawing.Size(34, 20)
        Me.Name3Box.TabIndex = 102
        Me.Name3Box.Text = "3"
        Me.Name3Box.UseVisualStyleBackColor = True
        '
        'Name2Box
        '
        Me.Name2Box.AutoSize = True
        Me.Name2Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name2Box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name2Box.Location = New System.Drawing.Point(14, 145)
        Me.Name2Box.Name = "Name2Box"
        Me.Name2Box.Size = New System.Drawing.Size(34, 20)
        Me.Name2Box.TabIndex = 101
        Me.Name2Box.Text = "2"
        Me.Name2Box.UseVisualStyleBackColor = True
        '
        'WipeDalvikBox
        '
        Me.WipeDalvikBox.AutoSize = True
        Me.WipeDalvikBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WipeDalvikBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WipeDalvikBox.Location = New System.Drawing.Point(117, 361)
        Me.WipeDalvikBox.Name = "WipeDalvikBox"
        Me.WipeDalvikBox.Size = New System.Drawing.Size(162, 20)
        Me.WipeDalvikBox.TabIndex = 100
        Me.WipeDalvikBox.Text = "Wipe Art/Dalvik Cache"
        Me.WipeDalvikBox.UseVisualStyleBackColor = True
        '
        'Dialog5B
        '
        Me.Dialog5B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dialog5B.Enabled = False
        Me.Dialog5B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dialog5B.Location = New System.Drawing.Point(335, 226)
        Me.Dialog5B.Name = "Dialog5B"
        Me.Dialog5B.Size = New System.Drawing.Size(31, 23)
        Me.Dialog5B.TabIndex = 99
        Me.Dialog5B.Text = "..."
        Me.Dialog5B.UseVisualStyleBackColor = True
        '
        'Zip5T
        '
        Me.Zip5T.AllowDrop = True
        Me.Zip5T.Enabled = False
        Me.Zip5T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zip5T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zip5T.Location = New System.Drawing.Point(54, 227)
        Me.Zip5T.Name = "Zip5T"
        Me.Zip5T.Size = New System.Drawing.Size(275, 22)
        Me.Zip5T.TabIndex = 98
        '
        'Dialog1B
        '
        Me.Dialog1B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dialog1B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dialog1B.Location = New System.Drawing.Point(335, 114)
        Me.Dialog1B.Name = "Dialog1B"
        Me.Dialog1B.Size = New System.Drawing.Size(31, 23)
        Me.Dialog1B.TabIndex = 97
        Me.Dialog1B.Text = "..."
        Me.Dialog1B.UseVisualStyleBackColor = True
        '
        'Zip1T
        '
        Me.Zip1T.AllowDrop = True
        Me.Zip1T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zip1T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zip1T.Location = New System.Drawing.Point(54, 115)
        Me.Zip1T.Name = "Zip1T"
        Me.Zip1T.Size = New System.Drawing.Size(275, 22)
        Me.Zip1T.TabIndex = 96
        '
        'Dialog2B
        '
        Me.Dialog2B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dialog2B.Enabled = False
        Me.Dialog2B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dialog2B.Location = New System.Drawing.Point(335, 142)
        Me.Dialog2B.Name = "Dialog2B"
        Me.Dialog2B.Size = New System.Drawing.Size(31, 23)
        Me.Dialog2B.TabIndex = 95
        Me.Dialog2B.Text = "..."
        Me.Dialog2B.UseVisualStyleBackColor = True
        '
        'Zip2T
        '
        Me.Zip2T.AllowDrop = True
        Me.Zip2T.Enabled = False
        Me.Zip2T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zip2T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zip2T.Location = New System.Drawing.Point(54, 143)
        Me.Zip2T.Name = "Zip2T"
        Me.Zip2T.Size = New System.Drawing.Size(275, 22)
        Me.Zip2T.TabIndex = 94
        '
        'Dialog4B
        '
        Me.Dialog4B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dialog4B.Enabled = False
        Me.Dialog4B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dialog4B.Location = New System.Drawing.Point(335, 198)
        Me.Dialog4B.Name = "Dialog4B"
        Me.Dialog4B.Size = New System.Drawing.Size(31, 23)
        Me.Dialog4B.TabIndex = 93
        Me.Dialog4B.Text = "..."
        Me.Dialog4B.UseVisualStyleBackColor = True
        '
        'Zip4T
        '
        Me.Zip4T.AllowDrop = True
        Me.Zip4T.Enabled = False
        Me.Zip4T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zip4T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zip4T.Location = New System.Drawing.Point(54, 199)
        Me.Zip4T.Name = "Zip4T"
        Me.Zip4T.Size = New System.Drawing.Size(275, 22)
        Me.Zip4T.TabIndex = 92
        '
        'Dialog3B
        '
        Me.Dialog3B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Dialog3B.Enabled = False
        Me.Dialog3B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dialog3B.Location = New System.Drawing.Point(335, 170)
        Me.Dialog3B.Name = "Dialog3B"
        Me.Dialog3B.Size = New System.Drawing.Size(31, 23)
        Me.Dialog3B.TabIndex = 91
        Me.Dialog3B.Text = "..."
        Me.Dialog3B.UseVisualStyleBackColor = True
        '
        'Zip3T
        '
        Me.Zip3T.AllowDrop = True
        Me.Zip3T.Enabled = False
        Me.Zip3T.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zip3T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zip3T.Location = New System.Drawing.Point(54, 171)
        Me.Zip3T.Name = "Zip3T"
        Me.Zip3T.Size = New System.Drawing.Size(275, 22)
        Me.Zip3T.TabIndex = 90
        '
        'FlashB
        '
        Me.FlashB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashB.Location = New System.Drawing.Point(148, 412)
        Me.FlashB.Name = "FlashB"
        Me.FlashB.Size = New System.Drawing.Size(80, 33)
        Me.FlashB.TabIndex = 89
        Me.FlashB.Text = "Flash"
        Me.FlashB.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(373, 108)
        Me.LabelGuide.TabIndex = 88
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ZipFlasher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 448)
        Me.Controls.Add(Me.RebootBox)
        Me.Controls.Add(Me.DeleteFilesBox)
        Me.Controls.Add(Me.MainMemoryBox)
        Me.Controls.Add(Me.WipeCacheBox)
        Me.Controls.Add(Me.WipeDataBox)
        Me.Controls.Add(Me.Name5Box)
        Me.Controls.Add(Me.Name4Box)
        Me.Controls.Add(Me.Name3Box)
        Me.Controls.Add(Me.Name2Box)
        Me.Controls.Add(Me.WipeDalvikBox)
        Me.Controls.Add(Me.Dialog5B)
        Me.Controls.Add(Me.Zip5T)
        Me.Controls.Add(Me.Dialog1B)
        Me.Controls.Add(Me.Zip1T)
        Me.Controls.Add(Me.Dialog2B)
        Me.Controls.Add(Me.Zip2T)
        Me.Controls.Add(Me.Dialog4B)
        Me.Controls.Add(Me.Zip4T)
        Me.Controls.Add(Me.Dialog3B)
        Me.Controls.Add(Me.Zip3T)
        Me.Controls.Add(Me.FlashB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ZipFlasher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zip Flasher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RebootBox As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteFilesBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainMemoryBox As System.Windows.Forms.CheckBox
    Friend WithEvents WipeCacheBox As System.Windows.Forms.CheckBox
    Friend WithEvents WipeDataBox As System.Windows.Forms.CheckBox
    Friend WithEvents Name5Box As System.Windows.Forms.CheckBox
    Friend WithEvents Name4Box As System.Windows.Forms.CheckBox
    Friend WithEvents Name3Box As System.Windows.Forms.CheckBox
    Friend WithEvents Name2Box As System.Windows.Forms.CheckBox
    Friend WithEvents WipeDalvikBox As System.Windows.Forms.CheckBox
    Friend WithEvents Dialog5B As System.Windows.Forms.Button
    Friend WithEvents Zip5T As System.Windows.Forms.TextBox
    Friend WithEvents Dialog1B As System.Windows.Forms.Button
    Friend WithEvents Zip1T As System.Windows.Forms.TextBox
    Friend WithEvents Dialog2B As System.Windows.Forms.Button
    Friend WithEvents Zip2T As System.Windows.Forms.TextBox
    Friend WithEvents Dialog4B As System.Windows.Forms.Button
    Friend WithEvents Zip4T As System.Windows.Forms.TextBox
    Friend WithEvents Dialog3B As System.Windows.Forms.Button
    Friend WithEvents Zip3T As System.Windows.Forms.TextBox
    Friend WithEvents FlashB As System.Windows.Forms.Button
    Friend WithEvents LabelGuide As System.Windows.Forms.Label
    Friend WithEvents FileDialoger As System.Windows.Forms.OpenFileDialog
End Class
