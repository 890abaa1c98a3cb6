<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecoveryFlasherGenericChooser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecoveryFlasherGenericChooser))
        Me.RecFlasher = New System.Windows.Forms.Button()
        Me.NewRecFlasher = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RecFlasher
        '
        Me.RecFlasher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecFlasher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecFlasher.Location = New System.Drawing.Point(132, 105)
        Me.RecFlasher.Name = "RecFlasher"
        Me.RecFlasher.Size = New System.Drawing.Size(223, 28)
        Me.RecFlasher.TabIndex = 112
        Me.RecFlasher.Text = "2) Normal Recovery Flasher"
        Me.RecFlasher.UseVisualStyleBackColor = True
        '
        'NewRecFlasher
        '
        Me.NewRecFlasher.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NewRecFlasher.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewRecFlasher.Location = New System.Drawing.Point(132, 71)
        Me.NewRecFlasher.Name = "NewRecFlasher"
        Me.NewRecFlasher.Size = New System.Drawing.Size(223, 28)
        Me.NewRecFlasher.TabIndex = 111
        Me.NewRecFlasher.Text = "1) New A/B Recovery Flasher"
        Me.NewRecFlasher.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(5, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(470, 65)
        Me.LabelGuide.TabIndex = 110
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RecoveryFlasherGenericChooser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 137)
        Me.Controls.Add(Me.RecFlasher)
        Me.Controls.Add(Me.NewRecFlasher)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecoveryFlasherGenericChooser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recovery Flasher Generic Chooser"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RecFlasher As System.Windows.Forms.Button
    Friend WithEvents NewRecFlasher As System.Windows.Forms.Button
    Friend WithEvents LabelGuide As System.Windows.Forms.Label
End Class
