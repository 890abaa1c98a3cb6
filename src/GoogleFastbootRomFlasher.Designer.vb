<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GoogleFastbootRomFlasher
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GoogleFastbootRomFlasher))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.DialogB = New System.Windows.Forms.Button()
        Me.RomPath = New System.Windows.Forms.TextBox()
        Me.FlashB = New System.Windows.Forms.Button()
        Me.DownloadB = New System.Windows.Forms.Button()
        Me.RomDialoger = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(3, 5)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(437, 137)
        Me.LabelGuide.TabIndex = 41
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DialogB
        '
        Me.DialogB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DialogB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DialogB.Location = New System.Drawing.Point(409, 171)
        Me.DialogB.Name = "DialogB"
        Me.DialogB.Size = New System.Drawing.Size(31, 23)
        Me.DialogB.TabIndex = 45
        Me.DialogB.Text = "[...]"
        Me.DialogB.UseVisualStyleBackColor = True
        '
        'RomPath
        '
        Me.RomPath.AllowDrop = True
        Me.RomPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RomPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RomPath.Location = New System.Drawing.Point(6, 172)
        Me.RomPath.Name = "RomPath"
        Me.RomPath.Size = New System.Drawing.Size(397, 22)
        Me.RomPath.TabIndex = 44
        '
        'FlashB
        '
        Me.FlashB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashB.Location = New System.Drawing.Point(146, 200)
        Me.FlashB.Name = "FlashB"
        Me.FlashB.Size = New System.Drawing.Size(150, 30)
        Me.FlashB.TabIndex = 43
        Me.FlashB.Text = "Flash Rom"
        Me.FlashB.UseVisualStyleBackColor = True
        '
        'DownloadB
        '
        Me.DownloadB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownloadB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadB.Location = New System.Drawing.Point(146, 136)
        Me.DownloadB.Name = "DownloadB"
        Me.DownloadB.Size = New System.Drawing.Size(150, 30)
        Me.DownloadB.TabIndex = 42
        Me.DownloadB.Text = "Download Stock Rom"
        Me.DownloadB.UseVisualStyleBackColor = True
        '
        'RomDialoger
        '
        '
        'GoogleFastbootRomFlasher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 234)
        Me.Controls.Add(Me.DialogB)
        Me.Controls.Add(Me.RomPath)
        Me.Controls.Add(Me.FlashB)
        Me.Controls.Add(Me.DownloadB)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GoogleFastbootRomFlasher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Google Fastboot Rom Flasher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelGuide As Label
    Friend WithEvents DialogB As Button
    Friend WithEvents RomPath As TextBox
    Friend WithEvents FlashB As Button
    Friend WithEvents DownloadB As Button
    Friend WithEvents RomDialoger As OpenFileDialog
End Class
