<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zenfone6Unlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zenfone6Unlock))
        Me.ButtonPage = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonPage
        '
        Me.ButtonPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.ButtonPage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPage.Location = New System.Drawing.Point(35, 54)
        Me.ButtonPage.Name = "ButtonPage"
        Me.ButtonPage.Size = New System.Drawing.Size(235, 33)
        Me.ButtonPage.TabIndex = 34
        Me.ButtonPage.Text = "How to Unlock Zenfone 6 Bootloader "
        Me.ButtonPage.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(304, 48)
        Me.LabelGuide.TabIndex = 33
        Me.LabelGuide.Text = "Unfortunately this tool can't help you to bypass official Bootloader Unlock proce" &
    "dure. You can find the official procedure clicking the button."
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Zenfone6Unlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 89)
        Me.Controls.Add(Me.ButtonPage)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Zenfone6Unlock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zenfone 6 Unlock Bootloader"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonPage As Button
    Friend WithEvents LabelGuide As Label
End Class
