<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScreenRecorder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScreenRecorder))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.StartB = New System.Windows.Forms.Button()
        Me.StopB = New System.Windows.Forms.Button()
        Me.VideoNameBox = New System.Windows.Forms.TextBox()
        Me.VideoNameLabel = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(405, 134)
        Me.LabelGuide.TabIndex = 143
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartB
        '
        Me.StartB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartB.Location = New System.Drawing.Point(163, 170)
        Me.StartB.Name = "StartB"
        Me.StartB.Size = New System.Drawing.Size(85, 25)
        Me.StartB.TabIndex = 142
        Me.StartB.Text = "Start"
        Me.StartB.UseVisualStyleBackColor = True
        '
        'StopB
        '
        Me.StopB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopB.Enabled = False
        Me.StopB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopB.Location = New System.Drawing.Point(163, 201)
        Me.StopB.Name = "StopB"
        Me.StopB.Size = New System.Drawing.Size(85, 25)
        Me.StopB.TabIndex = 144
        Me.StopB.Text = "Stop"
        Me.StopB.UseVisualStyleBackColor = True
        '
        'VideoNameBox
        '
        Me.VideoNameBox.AllowDrop = True
        Me.VideoNameBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoNameBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VideoNameBox.Location = New System.Drawing.Point(98, 141)
        Me.VideoNameBox.Name = "VideoNameBox"
        Me.VideoNameBox.Size = New System.Drawing.Size(254, 23)
        Me.VideoNameBox.TabIndex = 145
        '
        'VideoNameLabel
        '
        Me.VideoNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoNameLabel.Location = New System.Drawing.Point(5, 140)
        Me.VideoNameLabel.Name = "VideoNameLabel"
        Me.VideoNameLabel.Size = New System.Drawing.Size(87, 24)
        Me.VideoNameLabel.TabIndex = 146
        Me.VideoNameLabel.Text = "Video Name:"
        Me.VideoNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TimerLabel
        '
        Me.TimerLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel.Location = New System.Drawing.Point(358, 140)
        Me.TimerLabel.Name = "TimerLabel"
        Me.TimerLabel.Size = New System.Drawing.Size(36, 24)
        Me.TimerLabel.TabIndex = 147
        Me.TimerLabel.Text = "180"
        Me.TimerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ScreenRecorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 231)
        Me.Controls.Add(Me.TimerLabel)
        Me.Controls.Add(Me.VideoNameLabel)
        Me.Controls.Add(Me.VideoNameBox)
        Me.Controls.Add(Me.StopB)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.StartB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScreenRecorder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Screen Recorder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelGuide As Label
    Friend WithEvents StartB As Button
    Friend WithEvents StopB As Button
    Friend WithEvents VideoNameBox As TextBox
    Friend WithEvents VideoNameLabel As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents TimerLabel As Label
End Class
