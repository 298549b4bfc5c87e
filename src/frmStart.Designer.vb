<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFaDaSe = New System.Windows.Forms.Button()
        Me.btnFaiDaTe = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Espressioni aritmetiche"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFaDaSe
        '
        Me.btnFaDaSe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaDaSe.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaDaSe.Location = New System.Drawing.Point(40, 110)
        Me.btnFaDaSe.Name = "btnFaDaSe"
        Me.btnFaDaSe.Size = New System.Drawing.Size(230, 80)
        Me.btnFaDaSe.TabIndex = 1
        Me.btnFaDaSe.Text = "Espressioni fa da sé"
        Me.btnFaDaSe.UseVisualStyleBackColor = True
        '
        'btnFaiDaTe
        '
        Me.btnFaiDaTe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFaiDaTe.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFaiDaTe.Location = New System.Drawing.Point(314, 110)
        Me.btnFaiDaTe.Name = "btnFaiDaTe"
        Me.btnFaiDaTe.Size = New System.Drawing.Size(230, 80)
        Me.btnFaiDaTe.TabIndex = 2
        Me.btnFaiDaTe.Text = "Espressioni fai da te"
        Me.btnFaiDaTe.UseVisualStyleBackColor = True
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(584, 231)
        Me.Controls.Add(Me.btnFaiDaTe)
        Me.Controls.Add(Me.btnFaDaSe)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Espressioni aritmetiche 2.0"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFaDaSe As System.Windows.Forms.Button
    Friend WithEvents btnFaiDaTe As System.Windows.Forms.Button
End Class
