<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADBFileManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ADBFileManager))
        Me.WindowView = New System.Windows.Forms.ListView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStripItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToPcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.PathText = New System.Windows.Forms.TextBox()
        Me.ShowB = New System.Windows.Forms.Button()
        Me.MenuStripEmpty = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportFromPcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateNewFolderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.MenuStripItem.SuspendLayout()
        Me.MenuStripEmpty.SuspendLayout()
        Me.SuspendLayout()
        '
        'WindowView
        '
        Me.WindowView.AllowDrop = True
        Me.WindowView.HideSelection = False
        Me.WindowView.LargeImageList = Me.ImageList
        Me.WindowView.Location = New System.Drawing.Point(0, 84)
        Me.WindowView.MultiSelect = False
        Me.WindowView.Name = "WindowView"
        Me.WindowView.ShowItemToolTips = True
        Me.WindowView.Size = New System.Drawing.Size(1087, 493)
        Me.WindowView.SmallImageList = Me.ImageList
        Me.WindowView.TabIndex = 0
        Me.WindowView.TileSize = New System.Drawing.Size(216, 52)
        Me.WindowView.UseCompatibleStateImageBehavior = False
        Me.WindowView.View = System.Windows.Forms.View.Tile
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "95.ico")
        Me.ImageList.Images.SetKeyName(1, "71.ico")
        '
        'MenuStripItem
        '
        Me.MenuStripItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyStripMenuItem, Me.CutToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.RenameToolStripMenuItem, Me.ExportToPcToolStripMenuItem})
        Me.MenuStripItem.Name = "ContextMenuStrip1"
        Me.MenuStripItem.Size = New System.Drawing.Size(139, 114)
        '
        'CopyStripMenuItem
        '
        Me.CopyStripMenuItem.Name = "CopyStripMenuItem"
        Me.CopyStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CopyStripMenuItem.Text = "copy"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.CutToolStripMenuItem.Text = "cut"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.DeleteToolStripMenuItem.Text = "delete"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.RenameToolStripMenuItem.Text = "rename"
        '
        'ExportToPcToolStripMenuItem
        '
        Me.ExportToPcToolStripMenuItem.Name = "ExportToPcToolStripMenuItem"
        Me.ExportToPcToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.ExportToPcToolStripMenuItem.Text = "export to pc"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "All files|*.*"
        '
        'PathText
        '
        Me.PathText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathText.Location = New System.Drawing.Point(12, 56)
        Me.PathText.Name = "PathText"
        Me.PathText.Size = New System.Drawing.Size(955, 21)
        Me.PathText.TabIndex = 15
        '
        'ShowB
        '
        Me.ShowB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ShowB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowB.Location = New System.Drawing.Point(973, 55)
        Me.ShowB.Name = "ShowB"
        Me.ShowB.Size = New System.Drawing.Size(102, 23)
        Me.ShowB.TabIndex = 14
        Me.ShowB.Text = "Show Path"
        Me.ShowB.UseVisualStyleBackColor = True
        '
        'MenuStripEmpty
        '
        Me.MenuStripEmpty.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasteToolStripMenuItem, Me.ImportFromPcToolStripMenuItem, Me.CreateNewFolderToolStripMenuItem1})
        Me.MenuStripEmpty.Name = "ContextMenuStrip1"
        Me.MenuStripEmpty.Size = New System.Drawing.Size(166, 70)
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PasteToolStripMenuItem.Text = "paste"
        '
        'ImportFromPcToolStripMenuItem
        '
        Me.ImportFromPcToolStripMenuItem.Name = "ImportFromPcToolStripMenuItem"
        Me.ImportFromPcToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ImportFromPcToolStripMenuItem.Text = "import from pc"
        '
        'CreateNewFolderToolStripMenuItem1
        '
        Me.CreateNewFolderToolStripMenuItem1.Name = "CreateNewFolderToolStripMenuItem1"
        Me.CreateNewFolderToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.CreateNewFolderToolStripMenuItem1.Text = "create new folder"
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(1079, 49)
        Me.LabelGuide.TabIndex = 111
        Me.LabelGuide.Text = resources.GetString("LabelGuide.Text")
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ADBFileManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1087, 577)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.PathText)
        Me.Controls.Add(Me.ShowB)
        Me.Controls.Add(Me.WindowView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ADBFileManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ADB File Manager"
        Me.MenuStripItem.ResumeLayout(False)
        Me.MenuStripEmpty.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents WindowView As ListView
    Friend WithEvents ImageList As ImageList
    Friend WithEvents FolderBrowserDialog As FolderBrowserDialog
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents PathText As TextBox
    Friend WithEvents ShowB As Button
    Friend WithEvents MenuStripItem As ContextMenuStrip
    Friend WithEvents CopyStripMenuItem As ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStripEmpty As ContextMenuStrip
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportFromPcToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CreateNewFolderToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents RenameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToPcToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelGuide As Label
End Class
