<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DonationRegistration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DonationRegistration))
        Me.CreateAccountB = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.EmailL = New System.Windows.Forms.Label()
        Me.EmailT = New System.Windows.Forms.TextBox()
        Me.PasswordL = New System.Windows.Forms.Label()
        Me.UsernameL = New System.Windows.Forms.Label()
        Me.PasswordT = New System.Windows.Forms.TextBox()
        Me.UsernameT = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CreateAccountB
        '
        Me.CreateAccountB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreateAccountB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.CreateAccountB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CreateAccountB.Location = New System.Drawing.Point(97, 231)
        Me.CreateAccountB.Name = "CreateAccountB"
        Me.CreateAccountB.Size = New System.Drawing.Size(166, 27)
        Me.CreateAccountB.TabIndex = 4
        Me.CreateAccountB.Text = "Create a New Account"
        Me.CreateAccountB.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(341, 137)
        Me.LabelGuide.TabIndex = 56
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EmailL
        '
        Me.EmailL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.EmailL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.EmailL.Location = New System.Drawing.Point(15, 144)
        Me.EmailL.Name = "EmailL"
        Me.EmailL.Size = New System.Drawing.Size(91, 23)
        Me.EmailL.TabIndex = 55
        Me.EmailL.Text = "PayPal Email"
        Me.EmailL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EmailT
        '
        Me.EmailT.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.EmailT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EmailT.Location = New System.Drawing.Point(112, 144)
        Me.EmailT.Name = "EmailT"
        Me.EmailT.Size = New System.Drawing.Size(225, 23)
        Me.EmailT.TabIndex = 1
        '
        'PasswordL
        '
        Me.PasswordL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.PasswordL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PasswordL.Location = New System.Drawing.Point(15, 202)
        Me.PasswordL.Name = "PasswordL"
        Me.PasswordL.Size = New System.Drawing.Size(91, 23)
        Me.PasswordL.TabIndex = 61
        Me.PasswordL.Text = "Password"
        Me.PasswordL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UsernameL
        '
        Me.UsernameL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.UsernameL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UsernameL.Location = New System.Drawing.Point(15, 173)
        Me.UsernameL.Name = "UsernameL"
        Me.UsernameL.Size = New System.Drawing.Size(91, 23)
        Me.UsernameL.TabIndex = 60
        Me.UsernameL.Text = "Username"
        Me.UsernameL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PasswordT
        '
        Me.PasswordT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PasswordT.Location = New System.Drawing.Point(112, 202)
        Me.PasswordT.Name = "PasswordT"
        Me.PasswordT.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordT.Size = New System.Drawing.Size(225, 23)
        Me.PasswordT.TabIndex = 3
        Me.PasswordT.UseSystemPasswordChar = True
        '
        'UsernameT
        '
        Me.UsernameT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UsernameT.Location = New System.Drawing.Point(112, 173)
        Me.UsernameT.Name = "UsernameT"
        Me.UsernameT.Size = New System.Drawing.Size(225, 23)
        Me.UsernameT.TabIndex = 2
        '
        'DonationRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 266)
        Me.Controls.Add(Me.PasswordL)
        Me.Controls.Add(Me.UsernameL)
        Me.Controls.Add(Me.PasswordT)
        Me.Controls.Add(Me.UsernameT)
        Me.Controls.Add(Me.CreateAccountB)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.EmailL)
        Me.Controls.Add(Me.EmailT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DonationRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Donation Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CreateAccountB As Button
    Friend WithEvents LabelGuide As Label
    Friend WithEvents EmailL As Label
    Friend WithEvents EmailT As TextBox
    Friend WithEvents PasswordL As Label
    Friend WithEvents UsernameL As Label
    Friend WithEvents PasswordT As TextBox
    Friend WithEvents UsernameT As TextBox
End Class
