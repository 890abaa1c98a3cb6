<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Overwrite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Overwrite))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.YesB = New System.Windows.Forms.Button()
        Me.NoB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(7, 5)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(250, 50)
        Me.LabelGuide.TabIndex = 127
        Me.LabelGuide.Text = "Seems that already exist a file or folder in the destination path, do you want to " &
    "overwrite it?"
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YesB
        '
        Me.YesB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.YesB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesB.Location = New System.Drawing.Point(3, 58)
        Me.YesB.Name = "YesB"
        Me.YesB.Size = New System.Drawing.Size(103, 23)
        Me.YesB.TabIndex = 124
        Me.YesB.Text = "Yes, overwrite it"
        Me.YesB.UseVisualStyleBackColor = True
        '
        'NoB
        '
        Me.NoB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NoB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoB.Location = New System.Drawing.Point(112, 58)
        Me.NoB.Name = "NoB"
        Me.NoB.Size = New System.Drawing.Size(150, 23)
        Me.NoB.TabIndex = 129
        Me.NoB.Text = "No, block the operation"
        Me.NoB.UseVisualStyleBackColor = True
        '
        'Overwrite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 83)
        Me.Controls.Add(Me.NoB)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.YesB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Overwrite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Overwrite"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelGuide As Label
    Friend WithEvents YesB As Button
    Friend WithEvents NoB As Button
End Class
