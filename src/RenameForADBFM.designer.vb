<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RenameForADBFM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RenameForADBFM))
        Me.OldName = New System.Windows.Forms.TextBox()
        Me.RenameB = New System.Windows.Forms.Button()
        Me.NewName = New System.Windows.Forms.TextBox()
        Me.OldLabel = New System.Windows.Forms.Label()
        Me.NewLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OldName
        '
        Me.OldName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OldName.Location = New System.Drawing.Point(3, 26)
        Me.OldName.Name = "OldName"
        Me.OldName.Size = New System.Drawing.Size(187, 21)
        Me.OldName.TabIndex = 17
        '
        'RenameB
        '
        Me.RenameB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RenameB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenameB.Location = New System.Drawing.Point(63, 110)
        Me.RenameB.Name = "RenameB"
        Me.RenameB.Size = New System.Drawing.Size(65, 23)
        Me.RenameB.TabIndex = 16
        Me.RenameB.Text = "Rename"
        Me.RenameB.UseVisualStyleBackColor = True
        '
        'NewName
        '
        Me.NewName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewName.Location = New System.Drawing.Point(3, 83)
        Me.NewName.Name = "NewName"
        Me.NewName.Size = New System.Drawing.Size(187, 21)
        Me.NewName.TabIndex = 18
        '
        'OldLabel
        '
        Me.OldLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OldLabel.Location = New System.Drawing.Point(51, 5)
        Me.OldLabel.Name = "OldLabel"
        Me.OldLabel.Size = New System.Drawing.Size(90, 18)
        Me.OldLabel.TabIndex = 122
        Me.OldLabel.Text = "Actual Name:"
        Me.OldLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewLabel
        '
        Me.NewLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewLabel.Location = New System.Drawing.Point(51, 62)
        Me.NewLabel.Name = "NewLabel"
        Me.NewLabel.Size = New System.Drawing.Size(90, 18)
        Me.NewLabel.TabIndex = 123
        Me.NewLabel.Text = "New Name:"
        Me.NewLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RenameForADBFM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(193, 136)
        Me.Controls.Add(Me.NewLabel)
        Me.Controls.Add(Me.OldLabel)
        Me.Controls.Add(Me.NewName)
        Me.Controls.Add(Me.OldName)
        Me.Controls.Add(Me.RenameB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RenameForADBFM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rename"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OldName As System.Windows.Forms.TextBox
    Friend WithEvents RenameB As System.Windows.Forms.Button
    Friend WithEvents NewName As System.Windows.Forms.TextBox
    Friend WithEvents OldLabel As System.Windows.Forms.Label
    Friend WithEvents NewLabel As System.Windows.Forms.Label
End Class
