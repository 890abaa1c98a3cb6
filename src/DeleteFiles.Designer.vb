<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeleteFiles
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeleteFiles))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.DeleteB = New System.Windows.Forms.Button()
        Me.ComboDeleteChoose = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(265, 89)
        Me.LabelGuide.TabIndex = 93
        Me.LabelGuide.Text = "This procedure will delete the already downloaded files, like TWRP, Stock Recover" &
    "y, Drivers for all devices supported. Just select the what you want to delete."
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeleteB
        '
        Me.DeleteB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteB.Location = New System.Drawing.Point(78, 127)
        Me.DeleteB.Name = "DeleteB"
        Me.DeleteB.Size = New System.Drawing.Size(114, 32)
        Me.DeleteB.TabIndex = 95
        Me.DeleteB.Text = "Delete"
        Me.DeleteB.UseVisualStyleBackColor = True
        '
        'ComboDeleteChoose
        '
        Me.ComboDeleteChoose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboDeleteChoose.FormattingEnabled = True
        Me.ComboDeleteChoose.Items.AddRange(New Object() {"Drivers", "Recoverys", "Factory Image", "Magisk", "All"})
        Me.ComboDeleteChoose.Location = New System.Drawing.Point(6, 95)
        Me.ComboDeleteChoose.Name = "ComboDeleteChoose"
        Me.ComboDeleteChoose.Size = New System.Drawing.Size(259, 26)
        Me.ComboDeleteChoose.TabIndex = 94
        Me.ComboDeleteChoose.Text = "Select what you want to delete"
        '
        'DeleteFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 164)
        Me.Controls.Add(Me.DeleteB)
        Me.Controls.Add(Me.ComboDeleteChoose)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeleteFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Files"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelGuide As Label
    Friend WithEvents DeleteB As Button
    Friend WithEvents ComboDeleteChoose As ComboBox
End Class
