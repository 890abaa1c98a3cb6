<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GenericRecovery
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
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GenericRecovery))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.NormalB = New System.Windows.Forms.Button()
        Me.OtherB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(299, 95)
        Me.LabelGuide.TabIndex = 57
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NormalB
        '
        Me.NormalB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NormalB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.NormalB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NormalB.Location = New System.Drawing.Point(65, 102)
        Me.NormalB.Name = "NormalB"
        Me.NormalB.Size = New System.Drawing.Size(181, 27)
        Me.NormalB.TabIndex = 58
        Me.NormalB.Text = "Normal Recovery Flasher"
        Me.NormalB.UseVisualStyleBackColor = True
        '
        'OtherB
        '
        Me.OtherB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OtherB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.OtherB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OtherB.Location = New System.Drawing.Point(65, 135)
        Me.OtherB.Name = "OtherB"
        Me.OtherB.Size = New System.Drawing.Size(181, 27)
        Me.OtherB.TabIndex = 59
        Me.OtherB.Text = "A/B Recovery Flasher"
        Me.OtherB.UseVisualStyleBackColor = True
        '
        'GenericRecovery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 167)
        Me.Controls.Add(Me.OtherB)
        Me.Controls.Add(Me.NormalB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GenericRecovery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generic Recovery Chooser"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelGuide As System.Windows.Forms.Label
    Friend WithEvents NormalB As System.Windows.Forms.Button
    Friend WithEvents OtherB As System.Windows.Forms.Button
End Class
