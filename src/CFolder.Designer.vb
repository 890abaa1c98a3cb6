Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFolder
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
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(CFolder))
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.NewName = New System.Windows.Forms.TextBox()
        Me.CreateB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(4, 4)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(206, 18)
        Me.LabelGuide.TabIndex = 125
        Me.LabelGuide.Text = "Chose the name of the new folder"
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewName
        '
        Me.NewName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewName.Location = New System.Drawing.Point(12, 25)
        Me.NewName.Name = "NewName"
        Me.NewName.Size = New System.Drawing.Size(187, 21)
        Me.NewName.TabIndex = 124
        '
        'CreateB
        '
        Me.CreateB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreateB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateB.Location = New System.Drawing.Point(57, 52)
        Me.CreateB.Name = "CreateB"
        Me.CreateB.Size = New System.Drawing.Size(90, 23)
        Me.CreateB.TabIndex = 123
        Me.CreateB.Text = "Create Folder"
        Me.CreateB.UseVisualStyleBackColor = True
        '
        'CFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(210, 78)
        Me.Controls.Add(Me.LabelGuide)
        Me.Controls.Add(Me.NewName)
        Me.Controls.Add(Me.CreateB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Folder"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelGuide As Label
    Friend WithEvents NewName As TextBox
    Friend WithEvents CreateB As Button
End Class
