<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApkInstaller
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ApkInstaller))
        Me.CleanListB = New System.Windows.Forms.Button()
        Me.ApkList = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ForceBox = New System.Windows.Forms.CheckBox()
        Me.FileManager = New System.Windows.Forms.Button()
        Me.InstallButton = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.ApkFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'CleanListB
        '
        Me.CleanListB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CleanListB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CleanListB.Location = New System.Drawing.Point(165, 319)
        Me.CleanListB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CleanListB.Name = "CleanListB"
        Me.CleanListB.Size = New System.Drawing.Size(269, 37)
        Me.CleanListB.TabIndex = 30
        Me.CleanListB.Text = "Remove Selected from the List"
        Me.CleanListB.UseVisualStyleBackColor = True
        '
        'ApkList
        '
        Me.ApkList.Alignment = System.Windows.Forms.ListViewAlignment.[Default]
        Me.ApkList.AllowDrop = True
        Me.ApkList.AutoArrange = False
        Me.ApkList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ApkList.CheckBoxes = True
        Me.ApkList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ApkList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApkList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ApkList.HideSelection = False
        Me.ApkList.Location = New System.Drawing.Point(8, 117)
        Me.ApkList.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.ApkList.Name = "ApkList"
        Me.ApkList.Size = New System.Drawing.Size(818, 193)
        Me.ApkList.TabIndex = 29
        Me.ApkList.UseCompatibleStateImageBehavior = False
        Me.ApkList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 17
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Apk"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 576
        '
        'ForceBox
        '
        Me.ForceBox.AutoSize = True
        Me.ForceBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ForceBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.ForceBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ForceBox.Location = New System.Drawing.Point(441, 324)
        Me.ForceBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ForceBox.Name = "ForceBox"
        Me.ForceBox.Size = New System.Drawing.Size(153, 24)
        Me.ForceBox.TabIndex = 28
        Me.ForceBox.Text = "Force Installation"
        Me.ForceBox.UseVisualStyleBackColor = True
        '
        'FileManager
        '
        Me.FileManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FileManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileManager.Location = New System.Drawing.Point(17, 319)
        Me.FileManager.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FileManager.Name = "FileManager"
        Me.FileManager.Size = New System.Drawing.Size(140, 37)
        Me.FileManager.TabIndex = 27
        Me.FileManager.Text = "File Manager"
        Me.FileManager.UseVisualStyleBackColor = True
        '
        'InstallButton
        '
        Me.InstallButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InstallButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InstallButton.Location = New System.Drawing.Point(620, 319)
        Me.InstallButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.InstallButton.Name = "InstallButton"
        Me.InstallButton.Size = New System.Drawing.Size(191, 37)
        Me.InstallButton.TabIndex = 26
        Me.InstallButton.Text = "Install Selected Apks"
        Me.InstallButton.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(827, 108)
        Me.LabelGuide.TabIndex = 25
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ApkFileDialog
        '
        Me.ApkFileDialog.Multiselect = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 7000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'ApkInstaller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 359)
        Me.Controls.Add(Me.CleanListB)
        Me.Controls.Add(Me.ApkList)
        Me.Controls.Add(Me.ForceBox)
        Me.Controls.Add(Me.FileManager)
        Me.Controls.Add(Me.InstallButton)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ApkInstaller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ApkInstaller"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CleanListB As Button
    Friend WithEvents ApkList As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ForceBox As CheckBox
    Friend WithEvents FileManager As Button
    Friend WithEvents InstallButton As Button
    Friend WithEvents LabelGuide As Label
    Friend WithEvents ApkFileDialog As OpenFileDialog
    Friend WithEvents ToolTip1 As ToolTip
End Class
