Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrandedOnePlus6TBootLoaderUnlocker
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(BrandedOnePlus6TBootLoaderUnlocker))
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.CheckUnlockCodeB = New System.Windows.Forms.Button()
        Me.BootLoaderUnlockPageLink = New System.Windows.Forms.LinkLabel()
        Me.UnlockButton = New System.Windows.Forms.Button()
        Me.LabelGuide2 = New System.Windows.Forms.Label()
        Me.SelectToken = New System.Windows.Forms.Button()
        Me.TextBoxTokenPath = New System.Windows.Forms.TextBox()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.OpenFileDialogToken = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'TextBoxCode
        '
        Me.TextBoxCode.AllowDrop = True
        Me.TextBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxCode.Location = New System.Drawing.Point(6, 102)
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(280, 23)
        Me.TextBoxCode.TabIndex = 41
        '
        'CheckUnlockCodeB
        '
        Me.CheckUnlockCodeB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckUnlockCodeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckUnlockCodeB.Location = New System.Drawing.Point(292, 100)
        Me.CheckUnlockCodeB.Name = "CheckUnlockCodeB"
        Me.CheckUnlockCodeB.Size = New System.Drawing.Size(136, 26)
        Me.CheckUnlockCodeB.TabIndex = 40
        Me.CheckUnlockCodeB.Text = "Check Unlock Code"
        Me.CheckUnlockCodeB.UseVisualStyleBackColor = True
        '
        'BootLoaderUnlockPageLink
        '
        Me.BootLoaderUnlockPageLink.AutoSize = True
        Me.BootLoaderUnlockPageLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold)
        Me.BootLoaderUnlockPageLink.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BootLoaderUnlockPageLink.LinkColor = System.Drawing.Color.Blue
        Me.BootLoaderUnlockPageLink.Location = New System.Drawing.Point(98, 83)
        Me.BootLoaderUnlockPageLink.Name = "BootLoaderUnlockPageLink"
        Me.BootLoaderUnlockPageLink.Size = New System.Drawing.Size(240, 16)
        Me.BootLoaderUnlockPageLink.TabIndex = 39
        Me.BootLoaderUnlockPageLink.TabStop = True
        Me.BootLoaderUnlockPageLink.Text = "Unlock Bootloader Request Page"
        Me.BootLoaderUnlockPageLink.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'UnlockButton
        '
        Me.UnlockButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UnlockButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnlockButton.Location = New System.Drawing.Point(175, 182)
        Me.UnlockButton.Name = "UnlockButton"
        Me.UnlockButton.Size = New System.Drawing.Size(87, 30)
        Me.UnlockButton.TabIndex = 38
        Me.UnlockButton.Text = "Unlock"
        Me.UnlockButton.UseVisualStyleBackColor = True
        '
        'LabelGuide2
        '
        Me.LabelGuide2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelGuide2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide2.Location = New System.Drawing.Point(136, 129)
        Me.LabelGuide2.Name = "LabelGuide2"
        Me.LabelGuide2.Size = New System.Drawing.Size(172, 21)
        Me.LabelGuide2.TabIndex = 37
        Me.LabelGuide2.Text = "Select Your unlock_token.bin:"
        Me.LabelGuide2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectToken
        '
        Me.SelectToken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectToken.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectToken.Location = New System.Drawing.Point(403, 153)
        Me.SelectToken.Name = "SelectToken"
        Me.SelectToken.Size = New System.Drawing.Size(25, 23)
        Me.SelectToken.TabIndex = 36
        Me.SelectToken.Text = "..."
        Me.SelectToken.UseVisualStyleBackColor = True
        '
        'TextBoxTokenPath
        '
        Me.TextBoxTokenPath.AllowDrop = True
        Me.TextBoxTokenPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTokenPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBoxTokenPath.Location = New System.Drawing.Point(6, 153)
        Me.TextBoxTokenPath.Name = "TextBoxTokenPath"
        Me.TextBoxTokenPath.Size = New System.Drawing.Size(391, 23)
        Me.TextBoxTokenPath.TabIndex = 35
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(3, 2)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(425, 78)
        Me.LabelGuide.TabIndex = 34
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFileDialogToken
        '
        '
        'BrandedOnePlus6TBootLoaderUnlocker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 216)
        Me.Controls.Add(Me.TextBoxCode)
        Me.Controls.Add(Me.CheckUnlockCodeB)
        Me.Controls.Add(Me.BootLoaderUnlockPageLink)
        Me.Controls.Add(Me.UnlockButton)
        Me.Controls.Add(Me.LabelGuide2)
        Me.Controls.Add(Me.SelectToken)
        Me.Controls.Add(Me.TextBoxTokenPath)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BrandedOnePlus6TBootLoaderUnlocker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Branded OnePlus Unlock Bootloader"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxCode As TextBox
    Friend WithEvents CheckUnlockCodeB As Button
    Friend WithEvents BootLoaderUnlockPageLink As LinkLabel
    Friend WithEvents UnlockButton As Button
    Friend WithEvents LabelGuide2 As Label
    Friend WithEvents TextBoxTokenPath As TextBox
    Friend WithEvents LabelGuide As Label
    Friend WithEvents OpenFileDialogToken As OpenFileDialog
    Friend WithEvents SelectToken As Button
End Class
