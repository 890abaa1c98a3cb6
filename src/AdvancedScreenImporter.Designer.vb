<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvancedScreenImporter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdvancedScreenImporter))
        Me.ImportB = New System.Windows.Forms.Button()
        Me.CheckB = New System.Windows.Forms.Button()
        Me.ScreenList = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OpenFolderBox = New System.Windows.Forms.CheckBox()
        Me.RemoveBox = New System.Windows.Forms.CheckBox()
        Me.DialogButton = New System.Windows.Forms.Button()
        Me.Destbox = New System.Windows.Forms.TextBox()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.FolderChooserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'ImportB
        '
        Me.ImportB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportB.Location = New System.Drawing.Point(146, 293)
        Me.ImportB.Name = "ImportB"
        Me.ImportB.Size = New System.Drawing.Size(78, 31)
        Me.ImportB.TabIndex = 151
        Me.ImportB.Text = "Import"
        Me.ImportB.UseVisualStyleBackColor = True
        '
        'CheckB
        '
        Me.CheckB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckB.Location = New System.Drawing.Point(278, 128)
        Me.CheckB.Name = "CheckB"
        Me.CheckB.Size = New System.Drawing.Size(78, 28)
        Me.CheckB.TabIndex = 150
        Me.CheckB.Text = "Check"
        Me.CheckB.UseVisualStyleBackColor = True
        '
        'ScreenList
        '
        Me.ScreenList.Alignment = System.Windows.Forms.ListViewAlignment.Default
        Me.ScreenList.AutoArrange = False
        Me.ScreenList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ScreenList.CheckBoxes = True
        Me.ScreenList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ScreenList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScreenList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ScreenList.Location = New System.Drawing.Point(13, 74)
        Me.ScreenList.Margin = New System.Windows.Forms.Padding(4)
        Me.ScreenList.Name = "ScreenList"
        Me.ScreenList.Size = New System.Drawing.Size(258, 134)
        Me.ScreenList.TabIndex = 149
        Me.ScreenList.UseCompatibleStateImageBehavior = False
        Me.ScreenList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ""
        Me.ColumnHeader4.Width = 17
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 230
        '
        'OpenFolderBox
        '
        Me.OpenFolderBox.AutoSize = True
        Me.OpenFolderBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenFolderBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenFolderBox.Location = New System.Drawing.Point(10, 267)
        Me.OpenFolderBox.Name = "OpenFolderBox"
        Me.OpenFolderBox.Size = New System.Drawing.Size(237, 20)
        Me.OpenFolderBox.TabIndex = 148
        Me.OpenFolderBox.Text = "After importing it, open the PC folder"
        Me.OpenFolderBox.UseVisualStyleBackColor = True
        '
        'RemoveBox
        '
        Me.RemoveBox.AutoSize = True
        Me.RemoveBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RemoveBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveBox.Location = New System.Drawing.Point(10, 244)
        Me.RemoveBox.Name = "RemoveBox"
        Me.RemoveBox.Size = New System.Drawing.Size(359, 20)
        Me.RemoveBox.TabIndex = 147
        Me.RemoveBox.Text = "After importing it, remove the Screenshot from the device"
        Me.RemoveBox.UseVisualStyleBackColor = True
        '
        'DialogButton
        '
        Me.DialogButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DialogButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DialogButton.Location = New System.Drawing.Point(338, 214)
        Me.DialogButton.Name = "DialogButton"
        Me.DialogButton.Size = New System.Drawing.Size(25, 23)
        Me.DialogButton.TabIndex = 146
        Me.DialogButton.Text = "..."
        Me.DialogButton.UseVisualStyleBackColor = True
        '
        'Destbox
        '
        Me.Destbox.AllowDrop = True
        Me.Destbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Destbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Destbox.Location = New System.Drawing.Point(10, 215)
        Me.Destbox.Name = "Destbox"
        Me.Destbox.Size = New System.Drawing.Size(322, 23)
        Me.Destbox.TabIndex = 145
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(0, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(364, 66)
        Me.LabelGuide.TabIndex = 144
        Me.LabelGuide.Text = "Click check to see what screenshots are available, choose a folder where place the" &
    " Screenshots on you PC, select the Screenshots you want to import on your PC and" &
    " then click ""Import""."
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AdvancedScreenImporter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 327)
        Me.Controls.Add(Me.ImportB)
        Me.Controls.Add(Me.CheckB)
        Me.Controls.Add(Me.ScreenList)
        Me.Controls.Add(Me.OpenFolderBox)
        Me.Controls.Add(Me.RemoveBox)
        Me.Controls.Add(Me.DialogButton)
        Me.Controls.Add(Me.Destbox)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvancedScreenImporter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Screen Importer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImportB As Button
    Friend WithEvents CheckB As Button
    Friend WithEvents ScreenList As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents OpenFolderBox As CheckBox
    Friend WithEvents RemoveBox As CheckBox
    Friend WithEvents DialogButton As Button
    Friend WithEvents Destbox As TextBox
    Friend WithEvents LabelGuide As Label
    Friend WithEvents FolderChooserDialog As FolderBrowserDialog
End Class
