<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RomAlreadyExist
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RomAlreadyExist))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.DeleteB = New System.Windows.Forms.Button()
        Me.StopB = New System.Windows.Forms.Button()
        Me.UseB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(12, 9)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(364, 35)
        Me.LabelGuide.TabIndex = 0
        Me.LabelGuide.Text = "Seems that the rom you are trying to flash is already extracted in the Tool folder" &
    ". What do you want to do?"
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeleteB
        '
        Me.DeleteB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.DeleteB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DeleteB.Location = New System.Drawing.Point(30, 46)
        Me.DeleteB.Name = "DeleteB"
        Me.DeleteB.Size = New System.Drawing.Size(331, 31)
        Me.DeleteB.TabIndex = 149
        Me.DeleteB.Text = "Delete the already extracted files and extract it again"
        Me.DeleteB.UseVisualStyleBackColor = True
        '
        'StopB
        '
        Me.StopB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.StopB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StopB.Location = New System.Drawing.Point(30, 120)
        Me.StopB.Name = "StopB"
        Me.StopB.Size = New System.Drawing.Size(331, 31)
        Me.StopB.TabIndex = 150
        Me.StopB.Text = "Stop the flash"
        Me.StopB.UseVisualStyleBackColor = True
        '
        'UseB
        '
        Me.UseB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UseB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.UseB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.UseB.Location = New System.Drawing.Point(30, 83)
        Me.UseB.Name = "UseB"
        Me.UseB.Size = New System.Drawing.Size(331, 31)
        Me.UseB.TabIndex = 151
        Me.UseB.Text = "Use the already extracted files"
        Me.UseB.UseVisualStyleBackColor = True
        '
        'RomAlreadyExist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 164)
        Me.Controls.Add(Me.UseB)
        Me.Controls.Add(Me.StopB)
        Me.Controls.Add(Me.DeleteB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RomAlreadyExist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rom Already Exist"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelGuide As System.Windows.Forms.Label
    Friend WithEvents DeleteB As System.Windows.Forms.Button
    Friend WithEvents StopB As System.Windows.Forms.Button
    Friend WithEvents UseB As System.Windows.Forms.Button
End Class
