<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactForm
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Finally runs the base Dispose even if disposing the components throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContactForm))
        Me.SendMail = New System.Windows.Forms.Button()
        Me.LabelGuide = New System.Windows.Forms.Label()
        Me.GoogleFormOpener = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SendMail
        '
        Me.SendMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SendMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendMail.Location = New System.Drawing.Point(93, 72)
        Me.SendMail.Name = "SendMail"
        Me.SendMail.Size = New System.Drawing.Size(140, 27)
        Me.SendMail.TabIndex = 41
        Me.SendMail.Text = "Send a Direct Mail"
        Me.SendMail.UseVisualStyleBackColor = True
        '
        'LabelGuide
        '
        Me.LabelGuide.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGuide.Location = New System.Drawing.Point(5, 5)
        Me.LabelGuide.Name = "LabelGuide"
        Me.LabelGuide.Size = New System.Drawing.Size(318, 64)
        Me.LabelGuide.TabIndex = 40
        Me.LabelGuide.Text = "If you want to report a bug or you want that i will add another phone to official " &
    "support or for something else you can contact me on tool's email support or thro" &
    "ugh the google form." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LabelGuide.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GoogleFormOpener
        '
        Me.GoogleFormOpener.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GoogleFormOpener.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoogleFormOpener.Location = New System.Drawing.Point(51, 105)
        Me.GoogleFormOpener.Name = "GoogleFormOpener"
        Me.GoogleFormOpener.Size = New System.Drawing.Size(225, 27)
        Me.GoogleFormOpener.TabIndex = 42
        Me.GoogleFormOpener.Text = "Google Form For New Device"
        Me.GoogleFormOpener.UseVisualStyleBackColor = True
        '
        'ContactForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 135)
        Me.Controls.Add(Me.GoogleFormOpener)
        Me.Controls.Add(Me.SendMail)
        Me.Controls.Add(Me.LabelGuide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContactForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contact Form"
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses in ContactForm bind the Click handlers, so renaming a
    ''' field breaks them.
    ''' </summary>
    Friend WithEvents SendMail As Button
    Friend WithEvents LabelGuide As Label
    Friend WithEvents GoogleFormOpener As Button
End Class
