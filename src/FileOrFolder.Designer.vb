<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileOrFolder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileOrFolder))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FolderB = New System.Windows.Forms.Button()
        Me.FileB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(164, 36)
        Me.LabelGuide.TabIndex = 127
        Me.LabelGuide.Text = "What you want to import in the device?"
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FolderB
        '
        Me.FolderB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FolderB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderB.Location = New System.Drawing.Point(12, 42)
        Me.FolderB.Name = "FolderB"
        Me.FolderB.Size = New System.Drawing.Size(67, 23)
        Me.FolderB.TabIndex = 126
        Me.FolderB.Text = "Folder"
        Me.FolderB.UseVisualStyleBackColor = True
        '
        'FileB
        '
        Me.FileB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FileB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileB.Location = New System.Drawing.Point(90, 42)
        Me.FileB.Name = "FileB"
        Me.FileB.Size = New System.Drawing.Size(67, 23)
        Me.FileB.TabIndex = 128
        Me.FileB.Text = "File"
        Me.FileB.UseVisualStyleBackColor = True
        '
        'FileOrFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(169, 69)
        Me.Controls.Add(Me.FileB)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.FolderB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileOrFolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Or Folder?"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelGuide As Label
    Friend WithEvents FolderB As Button
    Friend WithEvents FileB As Button
End Class
