<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModal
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnTonde = New System.Windows.Forms.Button()
        Me.btnQuadre = New System.Windows.Forms.Button()
        Me.btnGraffe = New System.Windows.Forms.Button()
        Me.btnPotenza = New System.Windows.Forms.Button()
        Me.btnMoltiplicazione = New System.Windows.Forms.Button()
        Me.btnDivisione = New System.Windows.Forms.Button()
        Me.btnAddizione = New System.Windows.Forms.Button()
        Me.btnSottrazione = New System.Windows.Forms.Button()
        Me.btnFine = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Che cosa risolvi adesso?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTonde
        '
        Me.btnTonde.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTonde.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTonde.Location = New System.Drawing.Point(12, 60)
        Me.btnTonde.Name = "btnTonde"
        Me.btnTonde.Size = New System.Drawing.Size(180, 50)
        Me.btnTonde.TabIndex = 1
        Me.btnTonde.Tag = "t"
        Me.btnTonde.Text = "Parentesi tonde"
        Me.btnTonde.UseVisualStyleBackColor = True
        '
        'btnQuadre
        '
        Me.btnQuadre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnQuadre.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuadre.Location = New System.Drawing.Point(202, 60)
        Me.btnQuadre.Name = "btnQuadre"
        Me.btnQuadre.Size = New System.Drawing.Size(180, 50)
        Me.btnQuadre.TabIndex = 2
        Me.btnQuadre.Tag = "q"
        Me.btnQuadre.Text = "Parentesi quadre"
        Me.btnQuadre.UseVisualStyleBackColor = True
        '
        'btnGraffe
        '
        Me.btnGraffe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGraffe.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGraffe.Location = New System.Drawing.Point(392, 60)
        Me.btnGraffe.Name = "btnGraffe"
        Me.btnGraffe.Size = New System.Drawing.Size(180, 50)
        Me.btnGraffe.TabIndex = 3
        Me.btnGraffe.Tag = "g"
        Me.btnGraffe.Text = "Parentesi graffe"
        Me.btnGraffe.UseVisualStyleBackColor = True
        '
        'btnPotenza
        '
        Me.btnPotenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPotenza.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPotenza.Location = New System.Drawing.Point(12, 120)
        Me.btnPotenza.Name = "btnPotenza"
        Me.btnPotenza.Size = New System.Drawing.Size(180, 50)
        Me.btnPotenza.TabIndex = 4
        Me.btnPotenza.Tag = "p"
        Me.btnPotenza.Text = "Potenza"
        Me.btnPotenza.UseVisualStyleBackColor = True
        '
        'btnMoltiplicazione
        '
        Me.btnMoltiplicazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMoltiplicazione.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoltiplicazione.Location = New System.Drawing.Point(202, 120)
        Me.btnMoltiplicazione.Name = "btnMoltiplicazione"
        Me.btnMoltiplicazione.Size = New System.Drawing.Size(180, 50)
        Me.btnMoltiplicazione.TabIndex = 5
        Me.btnMoltiplicazione.Tag = "m"
        Me.btnMoltiplicazione.Text = "Moltiplicazione"
        Me.btnMoltiplicazione.UseVisualStyleBackColor = True
        '
        'btnDivisione
        '
        Me.btnDivisione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDivisione.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDivisione.Location = New System.Drawing.Point(392, 120)
        Me.btnDivisione.Name = "btnDivisione"
        Me.btnDivisione.Size = New System.Drawing.Size(180, 50)
        Me.btnDivisione.TabIndex = 6
        Me.btnDivisione.Tag = "d"
        Me.btnDivisione.Text = "Divisione"
        Me.btnDivisione.UseVisualStyleBackColor = True
        '
        'btnAddizione
        '
        Me.btnAddizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddizione.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddizione.Location = New System.Drawing.Point(12, 180)
        Me.btnAddizione.Name = "btnAddizione"
        Me.btnAddizione.Size = New System.Drawing.Size(180, 50)
        Me.btnAddizione.TabIndex = 7
        Me.btnAddizione.Tag = "a"
        Me.btnAddizione.Text = "Addizione"
        Me.btnAddizione.UseVisualStyleBackColor = True
        '
        'btnSottrazione
        '
        Me.btnSottrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSottrazione.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSottrazione.Location = New System.Drawing.Point(202, 180)
        Me.btnSottrazione.Name = "btnSottrazione"
        Me.btnSottrazione.Size = New System.Drawing.Size(180, 50)
        Me.btnSottrazione.TabIndex = 8
        Me.btnSottrazione.Tag = "s"
        Me.btnSottrazione.Text = "Sottrazione"
        Me.btnSottrazione.UseVisualStyleBackColor = True
        '
        'btnFine
        '
        Me.btnFine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFine.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFine.Location = New System.Drawing.Point(392, 180)
        Me.btnFine.Name = "btnFine"
        Me.btnFine.Size = New System.Drawing.Size(180, 50)
        Me.btnFine.TabIndex = 9
        Me.btnFine.Tag = "e"
        Me.btnFine.Text = "Basta, smetto"
        Me.btnFine.UseVisualStyleBackColor = True
        '
        'frmModal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(584, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFine)
        Me.Controls.Add(Me.btnSottrazione)
        Me.Controls.Add(Me.btnAddizione)
        Me.Controls.Add(Me.btnDivisione)
        Me.Controls.Add(Me.btnMoltiplicazione)
        Me.Controls.Add(Me.btnPotenza)
        Me.Controls.Add(Me.btnGraffe)
        Me.Controls.Add(Me.btnQuadre)
        Me.Controls.Add(Me.btnTonde)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmModal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Espressioni fai da te"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTonde As System.Windows.Forms.Button
    Friend WithEvents btnQuadre As System.Windows.Forms.Button
    Friend WithEvents btnGraffe As System.Windows.Forms.Button
    Friend WithEvents btnPotenza As System.Windows.Forms.Button
    Friend WithEvents btnMoltiplicazione As System.Windows.Forms.Button
    Friend WithEvents btnDivisione As System.Windows.Forms.Button
    Friend WithEvents btnAddizione As System.Windows.Forms.Button
    Friend WithEvents btnSottrazione As System.Windows.Forms.Button
    Friend WithEvents btnFine As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
