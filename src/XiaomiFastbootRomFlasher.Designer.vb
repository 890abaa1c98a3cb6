<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class XiaomiFastbootRomFlasher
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
    'Può essere modificata tramite Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XiaomiFastbootRomFlasher))
        Me.DownloadChinaB = New System.Windows.Forms.Button()
        Me.AllDataR = New System.Windows.Forms.RadioButton()
        Me.AllR = New System.Windows.Forms.RadioButton()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.DownloadGlobalB = New System.Windows.Forms.Button()
        Me.DialogB = New System.Windows.Forms.Button()
        Me.RomPath = New System.Windows.Forms.TextBox()
        Me.FlashB = New System.Windows.Forms.Button()
        Me.RomPathDialoger = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'DownloadChinaB
        '
        Me.DownloadChinaB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownloadChinaB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadChinaB.Location = New System.Drawing.Point(89, 215)
        Me.DownloadChinaB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DownloadChinaB.Name = "DownloadChinaB"
        Me.DownloadChinaB.Size = New System.Drawing.Size(293, 31)
        Me.DownloadChinaB.TabIndex = 56
        Me.DownloadChinaB.Text = "Download Factory Image China"
        Me.DownloadChinaB.UseVisualStyleBackColor = True
        '
        'AllDataR
        '
        Me.AllDataR.AutoSize = True
        Me.AllDataR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllDataR.Location = New System.Drawing.Point(151, 286)
        Me.AllDataR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AllDataR.Name = "AllDataR"
        Me.AllDataR.Size = New System.Drawing.Size(163, 22)
        Me.AllDataR.TabIndex = 54
        Me.AllDataR.Text = "Flash All except data"
        Me.AllDataR.UseVisualStyleBackColor = True
        '
        'AllR
        '
        Me.AllR.AutoSize = True
        Me.AllR.Checked = True
        Me.AllR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllR.Location = New System.Drawing.Point(151, 255)
        Me.AllR.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.AllR.Name = "AllR"
        Me.AllR.Size = New System.Drawing.Size(84, 22)
        Me.AllR.TabIndex = 53
        Me.AllR.TabStop = True
        Me.AllR.Text = "Flash All"
        Me.AllR.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.LabelGuide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelGuide.Location = New System.Drawing.Point(3, 7)
        Me.LabelGuide.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(465, 166)
        Me.LabelGuide.TabIndex = 52
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DownloadGlobalB
        '
        Me.DownloadGlobalB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownloadGlobalB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadGlobalB.Location = New System.Drawing.Point(89, 177)
        Me.DownloadGlobalB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DownloadGlobalB.Name = "DownloadGlobalB"
        Me.DownloadGlobalB.Size = New System.Drawing.Size(293, 31)
        Me.DownloadGlobalB.TabIndex = 51
        Me.DownloadGlobalB.Text = "Download Factory Image Global"
        Me.DownloadGlobalB.UseVisualStyleBackColor = True
        '
        'DialogB
        '
        Me.DialogB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DialogB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DialogB.Location = New System.Drawing.Point(427, 316)
        Me.DialogB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DialogB.Name = "DialogB"
        Me.DialogB.Size = New System.Drawing.Size(41, 28)
        Me.DialogB.TabIndex = 59
        Me.DialogB.Text = "[...]"
        Me.DialogB.UseVisualStyleBackColor = True
        '
        'RomPath
        '
        Me.RomPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RomPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RomPath.Location = New System.Drawing.Point(7, 316)
        Me.RomPath.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RomPath.Name = "RomPath"
        Me.RomPath.Size = New System.Drawing.Size(411, 25)
        Me.RomPath.TabIndex = 58
        '
        'FlashB
        '
        Me.FlashB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlashB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlashB.Location = New System.Drawing.Point(133, 351)
        Me.FlashB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlashB.Name = "FlashB"
        Me.FlashB.Size = New System.Drawing.Size(200, 37)
        Me.FlashB.TabIndex = 57
        Me.FlashB.Text = "Flash Rom"
        Me.FlashB.UseVisualStyleBackColor = True
        '
        'XiaomiFastbootRomFlasher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 393)
        Me.Controls.Add(Me.DialogB)
        Me.Controls.Add(Me.RomPath)
        Me.Controls.Add(Me.FlashB)
        Me.Controls.Add(Me.DownloadChinaB)
        Me.Controls.Add(Me.AllDataR)
        Me.Controls.Add(Me.AllR)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.DownloadGlobalB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XiaomiFastbootRomFlasher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XiaomiFastbootRomFlasher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DownloadChinaB As Button
    Friend WithEvents AllDataR As RadioButton
    Friend WithEvents AllR As RadioButton
    Friend WithEvents LabelGuide As Label
    Friend WithEvents DownloadGlobalB As Button
    Friend WithEvents DialogB As Button
    Friend WithEvents RomPath As TextBox
    Friend WithEvents FlashB As Button
    Friend WithEvents RomPathDialoger As FolderBrowserDialog
End Class
