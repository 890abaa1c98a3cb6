<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataEraser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataEraser))
        Me.BackButton = New System.Windows.Forms.Button()
        Me.WipeButton = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BackButton
        '
        Me.BackButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Location = New System.Drawing.Point(156, 93)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(87, 36)
        Me.BackButton.TabIndex = 24
        Me.BackButton.Text = "No"
        Me.BackButton.UseVisualStyleBackColor = True
        '
        'WipeButton
        '
        Me.WipeButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WipeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WipeButton.Location = New System.Drawing.Point(39, 93)
        Me.WipeButton.Name = "WipeButton"
        Me.WipeButton.Size = New System.Drawing.Size(87, 36)
        Me.WipeButton.TabIndex = 23
        Me.WipeButton.Text = "Yes"
        Me.WipeButton.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(12, 6)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(260, 84)
        Me.LabelGuide.TabIndex = 22
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataEraser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 134)
        Me.Controls.Add(Me.BackButton)
        Me.Controls.Add(Me.WipeButton)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DataEraser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Eraser"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackButton As Button
    Friend WithEvents WipeButton As Button
    Friend WithEvents LabelGuide As Label
End Class
