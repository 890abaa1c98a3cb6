<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnePlus6TBootLoaderChoice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OnePlus6TBootLoaderChoice))
        Me.NormalUnlockB = New System.Windows.Forms.Button()
        Me.BrandedUnlockB = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'NormalUnlockB
        '
        Me.NormalUnlockB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NormalUnlockB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.NormalUnlockB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NormalUnlockB.Location = New System.Drawing.Point(178, 103)
        Me.NormalUnlockB.Name = "NormalUnlockB"
        Me.NormalUnlockB.Size = New System.Drawing.Size(160, 32)
        Me.NormalUnlockB.TabIndex = 37
        Me.NormalUnlockB.Text = "I have a Normal Device"
        Me.NormalUnlockB.UseVisualStyleBackColor = True
        '
        'BrandedUnlockB
        '
        Me.BrandedUnlockB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BrandedUnlockB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.BrandedUnlockB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BrandedUnlockB.Location = New System.Drawing.Point(8, 103)
        Me.BrandedUnlockB.Name = "BrandedUnlockB"
        Me.BrandedUnlockB.Size = New System.Drawing.Size(164, 32)
        Me.BrandedUnlockB.TabIndex = 36
        Me.BrandedUnlockB.Text = "I have a Branded Device"
        Me.BrandedUnlockB.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(339, 96)
        Me.LabelGuide.TabIndex = 35
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OnePlus6TBootLoaderChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 139)
        Me.Controls.Add(Me.NormalUnlockB)
        Me.Controls.Add(Me.BrandedUnlockB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OnePlus6TBootLoaderChoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OnePlus Bootloader Unlock Choice"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NormalUnlockB As Button
    Friend WithEvents BrandedUnlockB As Button
    Friend WithEvents LabelGuide As Label
End Class
