<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Debloat
    Inherits System.Windows.Forms.Form

    'Form redefinì il metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Debloat))
        Me.DebloatL = New System.Windows.Forms.Label()
        Me.SelectDlist = New System.Windows.Forms.Button()
        Me.DListT = New System.Windows.Forms.TextBox()
        Me.DListFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.AdvancedGuideB = New System.Windows.Forms.Button()
        Me.DebloatB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DebloatL
        '
        Me.DebloatL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DebloatL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DebloatL.Location = New System.Drawing.Point(4, 3)
        Me.DebloatL.Name = "DebloatL"
        Me.DebloatL.Size = New System.Drawing.Size(453, 93)
        Me.DebloatL.TabIndex = 103
        Me.DebloatL.Text = resources.GetString("DebloatL.Text")
        Me.DebloatL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectDlist
        '
        Me.SelectDlist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelectDlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectDlist.Location = New System.Drawing.Point(359, 134)
        Me.SelectDlist.Name = "SelectDlist"
        Me.SelectDlist.Size = New System.Drawing.Size(25, 23)
        Me.SelectDlist.TabIndex = 102
        Me.SelectDlist.Text = "..."
        Me.SelectDlist.UseVisualStyleBackColor = True
        '
        'DListT
        '
        Me.DListT.AllowDrop = True
        Me.DListT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DListT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DListT.Location = New System.Drawing.Point(75, 135)
        Me.DListT.Name = "DListT"
        Me.DListT.Size = New System.Drawing.Size(278, 23)
        Me.DListT.TabIndex = 1
        Me.DListT.Text = "Example: C:\debloatlist.txt"
        '
        'AdvancedGuideB
        '
        Me.AdvancedGuideB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AdvancedGuideB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedGuideB.Location = New System.Drawing.Point(169, 100)
        Me.AdvancedGuideB.Margin = New System.Windows.Forms.Padding(4)
        Me.AdvancedGuideB.Name = "AdvancedGuideB"
        Me.AdvancedGuideB.Size = New System.Drawing.Size(120, 28)
        Me.AdvancedGuideB.TabIndex = 106
        Me.AdvancedGuideB.Text = "Advanced Guide"
        Me.AdvancedGuideB.UseVisualStyleBackColor = True
        '
        'DebloatB
        '
        Me.DebloatB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DebloatB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DebloatB.Location = New System.Drawing.Point(186, 165)
        Me.DebloatB.Margin = New System.Windows.Forms.Padding(4)
        Me.DebloatB.Name = "DebloatB"
        Me.DebloatB.Size = New System.Drawing.Size(91, 28)
        Me.DebloatB.TabIndex = 107
        Me.DebloatB.Text = "Debloat"
        Me.DebloatB.UseVisualStyleBackColor = True
        '
        'Debloat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 196)
        Me.Controls.Add(Me.DebloatB)
        Me.Controls.Add(Me.AdvancedGuideB)
        Me.Controls.Add(Me.DebloatL)
        Me.Controls.Add(Me.SelectDlist)
        Me.Controls.Add(Me.DListT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Debloat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debloater"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DebloatL As Label
    Friend WithEvents SelectDlist As Button
    Friend WithEvents DListT As TextBox
    Friend WithEvents DListFileDialog As OpenFileDialog
    Friend WithEvents AdvancedGuideB As Button
    Friend WithEvents DebloatB As Button
End Class
