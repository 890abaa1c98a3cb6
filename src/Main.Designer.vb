<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.DeviceList = New System.Windows.Forms.ListView()
        Me.SerialColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ModeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DeviceChooserB = New System.Windows.Forms.Button()
        Me.ApkInstallerB = New System.Windows.Forms.Button()
        Me.DebloatB = New System.Windows.Forms.Button()
        Me.ScreenShootsTakerB = New System.Windows.Forms.Button()
        Me.ScreenRecorderB = New System.Windows.Forms.Button()
        Me.RecoveryFlasherB = New System.Windows.Forms.Button()
        Me.ZipFlasherB = New System.Windows.Forms.Button()
        Me.FastbootRomFlasherB = New System.Windows.Forms.Button()
        Me.DataEraserB = New System.Windows.Forms.Button()
        Me.OnePlus6TB = New System.Windows.Forms.Button()
        Me.Zenfone6UnlockB = New System.Windows.Forms.Button()
        Me.DeleteFilesB = New System.Windows.Forms.Button()
        Me.AdvancedOptionsB = New System.Windows.Forms.Button()
        Me.RebootBootloader = New System.Windows.Forms.Button()
        Me.DonationB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DeviceList
        '
        Me.DeviceList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SerialColumn, Me.ModeColumn})
        Me.DeviceList.FullRowSelect = True
        Me.DeviceList.HideSelection = False
        Me.DeviceList.Location = New System.Drawing.Point(12, 12)
        Me.DeviceList.MultiSelect = False
        Me.DeviceList.Name = "DeviceList"
        Me.DeviceList.Size = New System.Drawing.Size(300, 402)
        Me.DeviceList.TabIndex = 0
        Me.DeviceList.UseCompatibleStateImageBehavior = False
        Me.DeviceList.View = System.Windows.Forms.View.Details
        '
        'SerialColumn
        '
        Me.SerialColumn.Text = "Serial"
        Me.SerialColumn.Width = 170
        '
        'ModeColumn
        '
        Me.ModeColumn.Text = "Mode"
        Me.ModeColumn.Width = 120
        '
        'PollTimer
        '
        Me.PollTimer.Interval = 3000
        '
        'DeviceChooserB
        '
        Me.DeviceChooserB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeviceChooserB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceChooserB.Location = New System.Drawing.Point(324, 12)
        Me.DeviceChooserB.Name = "DeviceChooserB"
        Me.DeviceChooserB.Size = New System.Drawing.Size(200, 40)
        Me.DeviceChooserB.TabIndex = 1
        Me.DeviceChooserB.Text = "Choose Device Model"
        Me.DeviceChooserB.UseVisualStyleBackColor = True
        '
        'ApkInstallerB
        '
        Me.ApkInstallerB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApkInstallerB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApkInstallerB.Location = New System.Drawing.Point(534, 12)
        Me.ApkInstallerB.Name = "ApkInstallerB"
        Me.ApkInstallerB.Size = New System.Drawing.Size(200, 40)
        Me.ApkInstallerB.TabIndex = 2
        Me.ApkInstallerB.Text = "Apk Installer"
        Me.ApkInstallerB.UseVisualStyleBackColor = True
        '
        'DebloatB
        '
        Me.DebloatB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DebloatB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DebloatB.Location = New System.Drawing.Point(324, 62)
        Me.DebloatB.Name = "DebloatB"
        Me.DebloatB.Size = New System.Drawing.Size(200, 40)
        Me.DebloatB.TabIndex = 3
        Me.DebloatB.Text = "Debloater"
        Me.DebloatB.UseVisualStyleBackColor = True
        '
        'ScreenShootsTakerB
        '
        Me.ScreenShootsTakerB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenShootsTakerB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenShootsTakerB.Location = New System.Drawing.Point(534, 62)
        Me.ScreenShootsTakerB.Name = "ScreenShootsTakerB"
        Me.ScreenShootsTakerB.Size = New System.Drawing.Size(200, 40)
        Me.ScreenShootsTakerB.TabIndex = 4
        Me.ScreenShootsTakerB.Text = "Screenshots Taker"
        Me.ScreenShootsTakerB.UseVisualStyleBackColor = True
        '
        'ScreenRecorderB
        '
        Me.ScreenRecorderB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScreenRecorderB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenRecorderB.Location = New System.Drawing.Point(324, 112)
        Me.ScreenRecorderB.Name = "ScreenRecorderB"
        Me.ScreenRecorderB.Size = New System.Drawing.Size(200, 40)
        Me.ScreenRecorderB.TabIndex = 5
        Me.ScreenRecorderB.Text = "Screen Recorder"
        Me.ScreenRecorderB.UseVisualStyleBackColor = True
        '
        'RecoveryFlasherB
        '
        Me.RecoveryFlasherB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RecoveryFlasherB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecoveryFlasherB.Location = New System.Drawing.Point(534, 112)
        Me.RecoveryFlasherB.Name = "RecoveryFlasherB"
        Me.RecoveryFlasherB.Size = New System.Drawing.Size(200, 40)
        Me.RecoveryFlasherB.TabIndex = 6
        Me.RecoveryFlasherB.Text = "Flash Recovery and Root"
        Me.RecoveryFlasherB.UseVisualStyleBackColor = True
        '
        'ZipFlasherB
        '
        Me.ZipFlasherB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZipFlasherB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZipFlasherB.Location = New System.Drawing.Point(324, 162)
        Me.ZipFlasherB.Name = "ZipFlasherB"
        Me.ZipFlasherB.Size = New System.Drawing.Size(200, 40)
        Me.ZipFlasherB.TabIndex = 7
        Me.ZipFlasherB.Text = "Zip Flasher"
        Me.ZipFlasherB.UseVisualStyleBackColor = True
        '
        'FastbootRomFlasherB
        '
        Me.FastbootRomFlasherB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FastbootRomFlasherB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FastbootRomFlasherB.Location = New System.Drawing.Point(534, 162)
        Me.FastbootRomFlasherB.Name = "FastbootRomFlasherB"
        Me.FastbootRomFlasherB.Size = New System.Drawing.Size(200, 40)
        Me.FastbootRomFlasherB.TabIndex = 8
        Me.FastbootRomFlasherB.Text = "Flash Fastboot Rom"
        Me.FastbootRomFlasherB.UseVisualStyleBackColor = True
        '
        'DataEraserB
        '
        Me.DataEraserB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataEraserB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataEraserB.Location = New System.Drawing.Point(324, 212)
        Me.DataEraserB.Name = "DataEraserB"
        Me.DataEraserB.Size = New System.Drawing.Size(200, 40)
        Me.DataEraserB.TabIndex = 9
        Me.DataEraserB.Text = "Erase Data"
        Me.DataEraserB.UseVisualStyleBackColor = True
        '
        'OnePlus6TB
        '
        Me.OnePlus6TB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OnePlus6TB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnePlus6TB.Location = New System.Drawing.Point(534, 212)
        Me.OnePlus6TB.Name = "OnePlus6TB"
        Me.OnePlus6TB.Size = New System.Drawing.Size(200, 40)
        Me.OnePlus6TB.TabIndex = 10
        Me.OnePlus6TB.Text = "OnePlus 6T Bootloader Unlock"
        Me.OnePlus6TB.UseVisualStyleBackColor = True
        '
        'Zenfone6UnlockB
        '
        Me.Zenfone6UnlockB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Zenfone6UnlockB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zenfone6UnlockB.Location = New System.Drawing.Point(324, 262)
        Me.Zenfone6UnlockB.Name = "Zenfone6UnlockB"
        Me.Zenfone6UnlockB.Size = New System.Drawing.Size(200, 40)
        Me.Zenfone6UnlockB.TabIndex = 11
        Me.Zenfone6UnlockB.Text = "Zenfone 6 Bootloader Unlock"
        Me.Zenfone6UnlockB.UseVisualStyleBackColor = True
        '
        'DeleteFilesB
        '
        Me.DeleteFilesB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteFilesB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteFilesB.Location = New System.Drawing.Point(534, 262)
        Me.DeleteFilesB.Name = "DeleteFilesB"
        Me.DeleteFilesB.Size = New System.Drawing.Size(200, 40)
        Me.DeleteFilesB.TabIndex = 12
        Me.DeleteFilesB.Text = "Delete Downloaded Files"
        Me.DeleteFilesB.UseVisualStyleBackColor = True
        '
        'AdvancedOptionsB
        '
        Me.AdvancedOptionsB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AdvancedOptionsB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvancedOptionsB.Location = New System.Drawing.Point(324, 312)
        Me.AdvancedOptionsB.Name = "AdvancedOptionsB"
        Me.AdvancedOptionsB.Size = New System.Drawing.Size(200, 40)
        Me.AdvancedOptionsB.TabIndex = 13
        Me.AdvancedOptionsB.Text = "Advanced Options"
        Me.AdvancedOptionsB.UseVisualStyleBackColor = True
        '
        'RebootBootloader
        '
        Me.RebootBootloader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RebootBootloader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RebootBootloader.Location = New System.Drawing.Point(534, 312)
        Me.RebootBootloader.Name = "RebootBootloader"
        Me.RebootBootloader.Size = New System.Drawing.Size(200, 40)
        Me.RebootBootloader.TabIndex = 14
        Me.RebootBootloader.Text = "Reboot to Bootloader"
        Me.RebootBootloader.UseVisualStyleBackColor = True
        '
        'DonationB
        '
        Me.DonationB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DonationB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DonationB.Location = New System.Drawing.Point(324, 362)
        Me.DonationB.Name = "DonationB"
        Me.DonationB.Size = New System.Drawing.Size(200, 40)
        Me.DonationB.TabIndex = 15
        Me.DonationB.Text = "Donate"
        Me.DonationB.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(746, 426)
        Me.Controls.Add(Me.DonationB)
        Me.Controls.Add(Me.RebootBootloader)
        Me.Controls.Add(Me.AdvancedOptionsB)
        Me.Controls.Add(Me.DeleteFilesB)
        Me.Controls.Add(Me.Zenfone6UnlockB)
        Me.Controls.Add(Me.OnePlus6TB)
        Me.Controls.Add(Me.DataEraserB)
        Me.Controls.Add(Me.FastbootRomFlasherB)
        Me.Controls.Add(Me.ZipFlasherB)
        Me.Controls.Add(Me.RecoveryFlasherB)
        Me.Controls.Add(Me.ScreenRecorderB)
        Me.Controls.Add(Me.ScreenShootsTakerB)
        Me.Controls.Add(Me.DebloatB)
        Me.Controls.Add(Me.ApkInstallerB)
        Me.Controls.Add(Me.DeviceChooserB)
        Me.Controls.Add(Me.DeviceList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TOOL ALL IN ONE"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DeviceList As System.Windows.Forms.ListView
    Friend WithEvents SerialColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ModeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    Friend WithEvents DeviceChooserB As System.Windows.Forms.Button
    Friend WithEvents ApkInstallerB As System.Windows.Forms.Button
    Friend WithEvents DebloatB As System.Windows.Forms.Button
    Friend WithEvents ScreenShootsTakerB As System.Windows.Forms.Button
    Friend WithEvents ScreenRecorderB As System.Windows.Forms.Button
    Friend WithEvents RecoveryFlasherB As System.Windows.Forms.Button
    Friend WithEvents ZipFlasherB As System.Windows.Forms.Button
    Friend WithEvents FastbootRomFlasherB As System.Windows.Forms.Button
    Friend WithEvents DataEraserB As System.Windows.Forms.Button
    Friend WithEvents OnePlus6TB As System.Windows.Forms.Button
    Friend WithEvents Zenfone6UnlockB As System.Windows.Forms.Button
    Friend WithEvents DeleteFilesB As System.Windows.Forms.Button
    Friend WithEvents AdvancedOptionsB As System.Windows.Forms.Button
    Friend WithEvents RebootBootloader As System.Windows.Forms.Button
    Friend WithEvents DonationB As System.Windows.Forms.Button
End Class
