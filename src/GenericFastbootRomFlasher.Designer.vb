<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GenericFastbootRomFlasher
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GenericFastbootRomFlasher))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.RebootBox = New System.Windows.Forms.CheckBox()
        Me.WipeBox = New System.Windows.Forms.CheckBox()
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
        Me.LabelGuide.Location = New System.Drawing.Point(4, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(348, 176)
        Me.LabelGuide.TabIndex = 44
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RebootBox
        '
        Me.RebootBox.AutoSize = True
        Me.RebootBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RebootBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.RebootBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RebootBox.Location = New System.Drawing.Point(127, 272)
        Me.RebootBox.Name = "RebootBox"
        Me.RebootBox.Size = New System.Drawing.Size(132, 20)
        Me.RebootBox.TabIndex = 43
        Me.RebootBox.Text = "Reboot after flash"
        Me.RebootBox.UseVisualStyleBackColor = True
        '
        'WipeBox
        '
        Me.WipeBox.AutoSize = True
        Me.WipeBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WipeBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.WipeBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.WipeBox.Location = New System.Drawing.Point(127, 246)
        Me.WipeBox.Name = "WipeBox"
        Me.WipeBox.Size = New System.Drawing.Size(106, 20)
        Me.WipeBox.TabIndex = 42
        Me.WipeBox.Text = "Wipe all data"
        Me.WipeBox.UseVisualStyleBackColor = True
        '
        'DialogB
        '
        Me.DialogB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DialogB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DialogB.Location = New System.Drawing.Point(321, 218)
        Me.DialogB.Name = "DialogB"
        Me.DialogB.Size = New System.Drawing.Size(31, 23)
        Me.DialogB.TabIndex = 41
        Me.DialogB.Text = "[...]"
        Me.DialogB.UseVisualStyleBackColor = True
        '
        'RomPath
        '
        Me.RomPath.AllowDrop = True
        Me.RomPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RomPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RomPath.Location = New System.Drawing.Point(7, 218)
        Me.RomPath.Name = "RomPath"
        Me.RomPath.Size = New System.Drawing.Size(308, 22)
        Me.RomPath.TabIndex = 40
        '
        'FlashB
        '
        Me.FlashB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashB.Location = New System.Drawing.Point(116, 295)
        Me.FlashB.Name = "FlashB"
        Me.FlashB.Size = New System.Drawing.Size(150, 30)
        Me.FlashB.TabIndex = 39
        Me.FlashB.Text = "Flash Rom"
        Me.FlashB.UseVisualStyleBackColor = True
        '
        'DownloadB
        '
        Me.DownloadB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownloadB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadB.Location = New System.Drawing.Point(110, 182)
        Me.DownloadB.Name = "DownloadB"
        Me.DownloadB.Size = New System.Drawing.Size(150, 30)
        Me.DownloadB.TabIndex = 38
        Me.DownloadB.Text = "Download Stock Rom"
        Me.DownloadB.UseVisualStyleBackColor = True
        '
        'GenericFastbootRomFlasher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 329)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.RebootBox)
        Me.Controls.Add(Me.WipeBox)
        Me.Controls.Add(Me.DialogB)
        Me.Controls.Add(Me.RomPath)
        Me.Controls.Add(Me.FlashB)
        Me.Controls.Add(Me.DownloadB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GenericFastbootRomFlasher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generic Fastboot Rom Flasher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuide As System.Windows.Forms.Label
    Friend WithEvents RebootBox As System.Windows.Forms.CheckBox
    Friend WithEvents WipeBox As System.Windows.Forms.CheckBox
    Friend WithEvents DialogB As System.Windows.Forms.Button
    Friend WithEvents RomPath As System.Windows.Forms.TextBox
    Friend WithEvents FlashB As System.Windows.Forms.Button
    Friend WithEvents DownloadB As System.Windows.Forms.Button
    Friend WithEvents RomDialoger As System.Windows.Forms.OpenFileDialog
End Class
