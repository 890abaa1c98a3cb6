<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WideAdbManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WideAdbManager))
        Me.SetButton = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'SetButton
        '
        Me.SetButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SetButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.SetButton.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SetButton.Location = New System.Drawing.Point(35, 54)
        Me.SetButton.Name = "SetButton"
        Me.SetButton.Size = New System.Drawing.Size(235, 33)
        Me.SetButton.TabIndex = 34
        Me.SetButton.Text = "Set Adb and Fastboot System Wide"
        Me.SetButton.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(3, 3)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(304, 48)
        Me.LabelGuide.TabIndex = 33
        Me.LabelGuide.Text = "Adds the tool folder to your PATH, so adb and fastboot can be called from any con" &
    "sole. Open a new console afterwards."
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'WideAdbManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 89)
        Me.Controls.Add(Me.SetButton)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WideAdbManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adb and Fastboot System Wide"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SetButton As Button
    Friend WithEvents LabelGuide As Label
End Class
