<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScreenShootsTaker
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScreenShootsTaker))
        Me.LabelGuide2 = New System.Windows.Forms.Label()
        Me.OpenFolderBox = New System.Windows.Forms.CheckBox()
        Me.RemoveBox = New System.Windows.Forms.CheckBox()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FolderChooser = New System.Windows.Forms.Button()
        Me.DestPathBox = New System.Windows.Forms.TextBox()
        Me.OnlyScreenshootsImporterB = New System.Windows.Forms.Button()
        Me.ScreenShootandImportB = New System.Windows.Forms.Button()
        Me.TakeFastScreenShootB = New System.Windows.Forms.Button()
        Me.FolderChooserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LabelGuide2
        '
        Me.LabelGuide2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide2.Location = New System.Drawing.Point(3, 271)
        Me.LabelGuide2.Name = "LabelGuide2"
        Me.LabelGuide2.Size = New System.Drawing.Size(364, 55)
        Me.LabelGuide2.TabIndex = 144
        Me.LabelGuide2.Text = "If you want you can import the already existing Screenshots on you PC. Clicking t" &
    "he button below you will choose wich Screenshots to import"
        Me.LabelGuide2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OpenFolderBox
        '
        Me.OpenFolderBox.AutoSize = True
        Me.OpenFolderBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenFolderBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFolderBox.Location = New System.Drawing.Point(9, 201)
        Me.OpenFolderBox.Name = "OpenFolderBox"
        Me.OpenFolderBox.Size = New System.Drawing.Size(237, 20)
        Me.OpenFolderBox.TabIndex = 143
        Me.OpenFolderBox.Text = "After importing it, open the PC folder"
        Me.OpenFolderBox.UseVisualStyleBackColor = True
        '
        'RemoveBox
        '
        Me.RemoveBox.AutoSize = True
        Me.RemoveBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveBox.Location = New System.Drawing.Point(9, 178)
        Me.RemoveBox.Name = "RemoveBox"
        Me.RemoveBox.Size = New System.Drawing.Size(359, 20)
        Me.RemoveBox.TabIndex = 142
        Me.RemoveBox.Text = "After importing it, remove the Screenshot from the device"
        Me.RemoveBox.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 2)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(364, 113)
        Me.LabelGuide.TabIndex = 141
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FolderChooser
        '
        Me.FolderChooser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FolderChooser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FolderChooser.Location = New System.Drawing.Point(337, 148)
        Me.FolderChooser.Name = "FolderChooser"
        Me.FolderChooser.Size = New System.Drawing.Size(25, 23)
        Me.FolderChooser.TabIndex = 140
        Me.FolderChooser.Text = "..."
        Me.FolderChooser.UseVisualStyleBackColor = True
        '
        'DestPathBox
        '
        Me.DestPathBox.AllowDrop = True
        Me.DestPathBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DestPathBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DestPathBox.Location = New System.Drawing.Point(9, 149)
        Me.DestPathBox.Name = "DestPathBox"
        Me.DestPathBox.Size = New System.Drawing.Size(322, 23)
        Me.DestPathBox.TabIndex = 139
        '
        'OnlyScreenshootsImporterB
        '
        Me.OnlyScreenshootsImporterB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OnlyScreenshootsImporterB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnlyScreenshootsImporterB.Location = New System.Drawing.Point(96, 329)
        Me.OnlyScreenshootsImporterB.Name = "OnlyScreenshootsImporterB"
        Me.OnlyScreenshootsImporterB.Size = New System.Drawing.Size(176, 41)
        Me.OnlyScreenshootsImporterB.TabIndex = 138
        Me.OnlyScreenshootsImporterB.Text = "Imports All Existing Screenshots on the PC"
        Me.OnlyScreenshootsImporterB.UseVisualStyleBackColor = True
        '
        'ScreenShootandImportB
        '
        Me.ScreenShootandImportB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenShootandImportB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenShootandImportB.Location = New System.Drawing.Point(96, 227)
        Me.ScreenShootandImportB.Name = "ScreenShootandImportB"
        Me.ScreenShootandImportB.Size = New System.Drawing.Size(176, 41)
        Me.ScreenShootandImportB.TabIndex = 137
        Me.ScreenShootandImportB.Text = "Take a Screenshoot and import it on PC"
        Me.ScreenShootandImportB.UseVisualStyleBackColor = True
        '
        'TakeFastScreenShootB
        '
        Me.TakeFastScreenShootB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TakeFastScreenShootB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TakeFastScreenShootB.Location = New System.Drawing.Point(96, 118)
        Me.TakeFastScreenShootB.Name = "TakeFastScreenShootB"
        Me.TakeFastScreenShootB.Size = New System.Drawing.Size(176, 25)
        Me.TakeFastScreenShootB.TabIndex = 136
        Me.TakeFastScreenShootB.Text = "Take a Fast Screenshoot"
        Me.TakeFastScreenShootB.UseVisualStyleBackColor = True
        '
        'ScreenShootsTaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 373)
        Me.Controls.Add(Me.LabelGuide2)
        Me.Controls.Add(Me.OpenFolderBox)
        Me.Controls.Add(Me.RemoveBox)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.FolderChooser)
        Me.Controls.Add(Me.DestPathBox)
        Me.Controls.Add(Me.OnlyScreenshootsImporterB)
        Me.Controls.Add(Me.ScreenShootandImportB)
        Me.Controls.Add(Me.TakeFastScreenShootB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScreenShootsTaker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ScreenShoots Taker"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelGuide2 As Label
    Friend WithEvents OpenFolderBox As CheckBox
    Friend WithEvents RemoveBox As CheckBox
    Friend WithEvents LabelGuide As Label
    Friend WithEvents FolderChooser As Button
    Friend WithEvents DestPathBox As TextBox
    Friend WithEvents OnlyScreenshootsImporterB As Button
    Friend WithEvents ScreenShootandImportB As Button
    Friend WithEvents TakeFastScreenShootB As Button
    Friend WithEvents FolderChooserDialog As FolderBrowserDialog
    Friend WithEvents ToolTip1 As ToolTip
End Class
