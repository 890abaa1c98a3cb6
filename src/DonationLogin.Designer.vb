<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DonationLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DonationLogin))
        Me.PasswordL = New System.Windows.Forms.Label()
        Me.UsernameL = New System.Windows.Forms.Label()
        Me.PasswordT = New System.Windows.Forms.TextBox()
        Me.RegisterB = New System.Windows.Forms.Button()
        Me.LoginB = New System.Windows.Forms.Button()
        Me.UsernameT = New System.Windows.Forms.TextBox()
        Me.DonationB = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PasswordL
        '
        Me.PasswordL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.PasswordL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PasswordL.Location = New System.Drawing.Point(100, 212)
        Me.PasswordL.Name = "PasswordL"
        Me.PasswordL.Size = New System.Drawing.Size(91, 23)
        Me.PasswordL.TabIndex = 48
        Me.PasswordL.Text = "Password"
        Me.PasswordL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UsernameL
        '
        Me.UsernameL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.UsernameL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UsernameL.Location = New System.Drawing.Point(100, 183)
        Me.UsernameL.Name = "UsernameL"
        Me.UsernameL.Size = New System.Drawing.Size(91, 23)
        Me.UsernameL.TabIndex = 47
        Me.UsernameL.Text = "Username"
        Me.UsernameL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PasswordT
        '
        Me.PasswordT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PasswordT.Location = New System.Drawing.Point(197, 212)
        Me.PasswordT.Name = "PasswordT"
        Me.PasswordT.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordT.Size = New System.Drawing.Size(225, 23)
        Me.PasswordT.TabIndex = 2
        Me.PasswordT.UseSystemPasswordChar = True
        '
        'RegisterB
        '
        Me.RegisterB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegisterB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.RegisterB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RegisterB.Location = New System.Drawing.Point(264, 144)
        Me.RegisterB.Name = "RegisterB"
        Me.RegisterB.Size = New System.Drawing.Size(166, 34)
        Me.RegisterB.TabIndex = 46
        Me.RegisterB.TabStop = False
        Me.RegisterB.Text = "Register a New Account"
        Me.RegisterB.UseVisualStyleBackColor = True
        '
        'LoginB
        '
        Me.LoginB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LoginB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LoginB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LoginB.Location = New System.Drawing.Point(184, 238)
        Me.LoginB.Name = "LoginB"
        Me.LoginB.Size = New System.Drawing.Size(166, 27)
        Me.LoginB.TabIndex = 3
        Me.LoginB.Text = "Login"
        Me.LoginB.UseVisualStyleBackColor = True
        '
        'UsernameT
        '
        Me.UsernameT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UsernameT.Location = New System.Drawing.Point(197, 183)
        Me.UsernameT.Name = "UsernameT"
        Me.UsernameT.Size = New System.Drawing.Size(225, 23)
        Me.UsernameT.TabIndex = 1
        '
        'DonationB
        '
        Me.DonationB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.DonationB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DonationB.Location = New System.Drawing.Point(84, 144)
        Me.DonationB.Name = "DonationB"
        Me.DonationB.Size = New System.Drawing.Size(166, 34)
        Me.DonationB.TabIndex = 45
        Me.DonationB.TabStop = False
        Me.DonationB.Text = "Make a PayPal Donation"
        Me.DonationB.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(5, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(497, 138)
        Me.LabelGuide.TabIndex = 41
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DonationLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 268)
        Me.Controls.Add(Me.PasswordL)
        Me.Controls.Add(Me.UsernameL)
        Me.Controls.Add(Me.PasswordT)
        Me.Controls.Add(Me.RegisterB)
        Me.Controls.Add(Me.LoginB)
        Me.Controls.Add(Me.UsernameT)
        Me.Controls.Add(Me.DonationB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DonationLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Donation Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PasswordL As Label
    Friend WithEvents UsernameL As Label
    Friend WithEvents PasswordT As TextBox
    Friend WithEvents RegisterB As Button
    Friend WithEvents LoginB As Button
    Friend WithEvents UsernameT As TextBox
    Friend WithEvents DonationB As Button
    Friend WithEvents LabelGuide As Label
End Class
