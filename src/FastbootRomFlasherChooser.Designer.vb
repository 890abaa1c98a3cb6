<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FastbootRomFlasherChooser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FastbootRomFlasherChooser))
        Me.GenericB = New System.Windows.Forms.Button()
        Me.XiaomiB = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.GoogleB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'GenericB
        '
        Me.GenericB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GenericB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenericB.Location = New System.Drawing.Point(34, 123)
        Me.GenericB.Name = "GenericB"
        Me.GenericB.Size = New System.Drawing.Size(223, 28)
        Me.GenericB.TabIndex = 115
        Me.GenericB.Text = "Generic Fastboot Rom Flasher"
        Me.GenericB.UseVisualStyleBackColor = True
        '
        'XiaomiB
        '
        Me.XiaomiB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.XiaomiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XiaomiB.Location = New System.Drawing.Point(34, 55)
        Me.XiaomiB.Name = "XiaomiB"
        Me.XiaomiB.Size = New System.Drawing.Size(223, 28)
        Me.XiaomiB.TabIndex = 114
        Me.XiaomiB.Text = "Xiaomi Fastboot Rom Flasher"
        Me.XiaomiB.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 2)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(290, 50)
        Me.LabelGuide.TabIndex = 113
        Me.LabelGuide.Text = "Seems your device is not Officially supported, you need to choose which Fastboot " & _
    "Rom you want to flash."
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GoogleB
        '
        Me.GoogleB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GoogleB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoogleB.Location = New System.Drawing.Point(34, 89)
        Me.GoogleB.Name = "GoogleB"
        Me.GoogleB.Size = New System.Drawing.Size(223, 28)
        Me.GoogleB.TabIndex = 116
        Me.GoogleB.Text = "Nexus/Pixel Fastboot Rom Flasher"
        Me.GoogleB.UseVisualStyleBackColor = True
        '
        'FastbootRomFlasherChooser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 155)
        Me.Controls.Add(Me.GoogleB)
        Me.Controls.Add(Me.GenericB)
        Me.Controls.Add(Me.XiaomiB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FastbootRomFlasherChooser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fastboot Rom Flasher Chooser"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GenericB As Button
    Friend WithEvents XiaomiB As Button
    Friend WithEvents LabelGuide As Label
    Friend WithEvents GoogleB As Button
End Class
