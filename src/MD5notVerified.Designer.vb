<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MD5notVerified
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MD5notVerified))
        Me.ResetButton = New System.Windows.Forms.Button()
        Me.SkipButton = New System.Windows.Forms.Button()
        Me.GuideLabel = New System.Windows.Forms.Label()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ResetButton
        '
        Me.ResetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetButton.Location = New System.Drawing.Point(20, 151)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(333, 28)
        Me.ResetButton.TabIndex = 9
        Me.ResetButton.Text = "Delete the already downloaded file and download it again"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'SkipButton
        '
        Me.SkipButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SkipButton.Location = New System.Drawing.Point(108, 117)
        Me.SkipButton.Name = "SkipButton"
        Me.SkipButton.Size = New System.Drawing.Size(156, 28)
        Me.SkipButton.TabIndex = 8
        Me.SkipButton.Text = "Proceed with the flash"
        Me.SkipButton.UseVisualStyleBackColor = True
        '
        'GuideLabel
        '
        Me.GuideLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GuideLabel.Location = New System.Drawing.Point(8, 6)
        Me.GuideLabel.Name = "GuideLabel"
        Me.GuideLabel.Size = New System.Drawing.Size(358, 108)
        Me.GuideLabel.TabIndex = 7
        Me.GuideLabel.Text = resources.GetString("GuideLabel.Text")
        Me.GuideLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StopButton
        '
        Me.StopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopButton.Location = New System.Drawing.Point(124, 185)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.Size = New System.Drawing.Size(120, 28)
        Me.StopButton.TabIndex = 10
        Me.StopButton.Text = "Stop the flash"
        Me.StopButton.UseVisualStyleBackColor = True
        '
        'MD5notVerified
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 221)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.SkipButton)
        Me.Controls.Add(Me.GuideLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MD5notVerified"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MD5 Not Verified"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents SkipButton As System.Windows.Forms.Button
    Friend WithEvents GuideLabel As System.Windows.Forms.Label
    Friend WithEvents StopButton As System.Windows.Forms.Button
End Class
