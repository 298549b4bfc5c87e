<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAritmetiche2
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
        Me.txtEspressione = New System.Windows.Forms.TextBox()
        Me.txtRisultato = New System.Windows.Forms.TextBox()
        Me.btnRisolvi = New System.Windows.Forms.Button()
        Me.btnNuova = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_destra = New System.Windows.Forms.Button()
        Me.btn_sinistra = New System.Windows.Forms.Button()
        Me.btn_molt = New System.Windows.Forms.Button()
        Me.btn_virgola = New System.Windows.Forms.Button()
        Me.btn_pot = New System.Windows.Forms.Button()
        Me.btn_0 = New System.Windows.Forms.Button()
        Me.btn_div = New System.Windows.Forms.Button()
        Me.btn_per = New System.Windows.Forms.Button()
        Me.btn_meno = New System.Windows.Forms.Button()
        Me.btn_piu = New System.Windows.Forms.Button()
        Me.btn_3 = New System.Windows.Forms.Button()
        Me.btn_2 = New System.Windows.Forms.Button()
        Me.btn_1 = New System.Windows.Forms.Button()
        Me.btn_6 = New System.Windows.Forms.Button()
        Me.btn_5 = New System.Windows.Forms.Button()
        Me.btn_4 = New System.Windows.Forms.Button()
        Me.btn_9 = New System.Windows.Forms.Button()
        Me.btn_8 = New System.Windows.Forms.Button()
        Me.btn_7 = New System.Windows.Forms.Button()
        Me.btn_quadre_chiuse = New System.Windows.Forms.Button()
        Me.btn_quadre_aperte = New System.Windows.Forms.Button()
        Me.btn_tonde_chiuse = New System.Windows.Forms.Button()
        Me.btn_tonde_aperte = New System.Windows.Forms.Button()
        Me.btn_graffa_chiusa = New System.Windows.Forms.Button()
        Me.btn_graffa_aperta = New System.Windows.Forms.Button()
        Me.btn_backspace = New System.Windows.Forms.Button()
        Me.prnDoc = New System.Drawing.Printing.PrintDocument()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMess = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_mod = New System.Windows.Forms.Button()
        Me.pcb_smile = New System.Windows.Forms.PictureBox()
        Me.pcbAeA = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pcb_smile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbAeA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEspressione
        '
        Me.txtEspressione.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtEspressione.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEspressione.Location = New System.Drawing.Point(94, 71)
        Me.txtEspressione.Name = "txtEspressione"
        Me.txtEspressione.Size = New System.Drawing.Size(600, 34)
        Me.txtEspressione.TabIndex = 0
        '
        'txtRisultato
        '
        Me.txtRisultato.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtRisultato.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRisultato.Location = New System.Drawing.Point(20, 189)
        Me.txtRisultato.Multiline = True
        Me.txtRisultato.Name = "txtRisultato"
        Me.txtRisultato.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRisultato.Size = New System.Drawing.Size(740, 391)
        Me.txtRisultato.TabIndex = 1
        '
        'btnRisolvi
        '
        Me.btnRisolvi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRisolvi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRisolvi.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRisolvi.Location = New System.Drawing.Point(574, 122)
        Me.btnRisolvi.Name = "btnRisolvi"
        Me.btnRisolvi.Size = New System.Drawing.Size(99, 51)
        Me.btnRisolvi.TabIndex = 2
        Me.btnRisolvi.Text = "Risolvi"
        Me.btnRisolvi.UseVisualStyleBackColor = True
        '
        'btnNuova
        '
        Me.btnNuova.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNuova.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNuova.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuova.Location = New System.Drawing.Point(123, 122)
        Me.btnNuova.Name = "btnNuova"
        Me.btnNuova.Size = New System.Drawing.Size(99, 51)
        Me.btnNuova.TabIndex = 3
        Me.btnNuova.Text = "Nuova"
        Me.btnNuova.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(574, 602)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(99, 51)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "Esci"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.btn_destra)
        Me.GroupBox1.Controls.Add(Me.btn_sinistra)
        Me.GroupBox1.Controls.Add(Me.btn_molt)
        Me.GroupBox1.Controls.Add(Me.btn_virgola)
        Me.GroupBox1.Controls.Add(Me.btn_pot)
        Me.GroupBox1.Controls.Add(Me.btn_0)
        Me.GroupBox1.Controls.Add(Me.btn_div)
        Me.GroupBox1.Controls.Add(Me.btn_per)
        Me.GroupBox1.Controls.Add(Me.btn_meno)
        Me.GroupBox1.Controls.Add(Me.btn_piu)
        Me.GroupBox1.Controls.Add(Me.btn_3)
        Me.GroupBox1.Controls.Add(Me.btn_2)
        Me.GroupBox1.Controls.Add(Me.btn_1)
        Me.GroupBox1.Controls.Add(Me.btn_6)
        Me.GroupBox1.Controls.Add(Me.btn_5)
        Me.GroupBox1.Controls.Add(Me.btn_4)
        Me.GroupBox1.Controls.Add(Me.btn_9)
        Me.GroupBox1.Controls.Add(Me.btn_8)
        Me.GroupBox1.Controls.Add(Me.btn_7)
        Me.GroupBox1.Controls.Add(Me.btn_quadre_chiuse)
        Me.GroupBox1.Controls.Add(Me.btn_quadre_aperte)
        Me.GroupBox1.Controls.Add(Me.btn_tonde_chiuse)
        Me.GroupBox1.Controls.Add(Me.btn_tonde_aperte)
        Me.GroupBox1.Controls.Add(Me.btn_graffa_chiusa)
        Me.GroupBox1.Controls.Add(Me.btn_graffa_aperta)
        Me.GroupBox1.Controls.Add(Me.btn_backspace)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(775, 175)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 405)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'btn_destra
        '
        Me.btn_destra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_destra.Location = New System.Drawing.Point(65, 132)
        Me.btn_destra.Name = "btn_destra"
        Me.btn_destra.Size = New System.Drawing.Size(49, 49)
        Me.btn_destra.TabIndex = 34
        Me.btn_destra.Text = "-->"
        Me.btn_destra.UseVisualStyleBackColor = True
        '
        'btn_sinistra
        '
        Me.btn_sinistra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_sinistra.Location = New System.Drawing.Point(10, 132)
        Me.btn_sinistra.Name = "btn_sinistra"
        Me.btn_sinistra.Size = New System.Drawing.Size(49, 49)
        Me.btn_sinistra.TabIndex = 33
        Me.btn_sinistra.Text = "<--"
        Me.btn_sinistra.UseVisualStyleBackColor = True
        '
        'btn_molt
        '
        Me.btn_molt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_molt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_molt.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_molt.Location = New System.Drawing.Point(172, 350)
        Me.btn_molt.Name = "btn_molt"
        Me.btn_molt.Size = New System.Drawing.Size(49, 49)
        Me.btn_molt.TabIndex = 32
        Me.btn_molt.Text = "*"
        Me.ToolTip1.SetToolTip(Me.btn_molt, "Moltiplicazione")
        Me.btn_molt.UseVisualStyleBackColor = True
        '
        'btn_virgola
        '
        Me.btn_virgola.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_virgola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_virgola.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_virgola.Location = New System.Drawing.Point(118, 350)
        Me.btn_virgola.Name = "btn_virgola"
        Me.btn_virgola.Size = New System.Drawing.Size(49, 49)
        Me.btn_virgola.TabIndex = 31
        Me.btn_virgola.Text = ","
        Me.ToolTip1.SetToolTip(Me.btn_virgola, "Virgola decimale")
        Me.btn_virgola.UseVisualStyleBackColor = True
        '
        'btn_pot
        '
        Me.btn_pot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_pot.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_pot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_pot.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_pot.Location = New System.Drawing.Point(118, 132)
        Me.btn_pot.Name = "btn_pot"
        Me.btn_pot.Size = New System.Drawing.Size(49, 49)
        Me.btn_pot.TabIndex = 30
        Me.btn_pot.Text = "^"
        Me.ToolTip1.SetToolTip(Me.btn_pot, "Elevamento a potenza")
        Me.btn_pot.UseVisualStyleBackColor = True
        '
        'btn_0
        '
        Me.btn_0.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_0.Location = New System.Drawing.Point(10, 350)
        Me.btn_0.Name = "btn_0"
        Me.btn_0.Size = New System.Drawing.Size(104, 49)
        Me.btn_0.TabIndex = 28
        Me.btn_0.Text = "0"
        Me.btn_0.UseVisualStyleBackColor = True
        '
        'btn_div
        '
        Me.btn_div.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_div.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_div.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_div.Location = New System.Drawing.Point(172, 297)
        Me.btn_div.Name = "btn_div"
        Me.btn_div.Size = New System.Drawing.Size(49, 49)
        Me.btn_div.TabIndex = 27
        Me.btn_div.Text = ":"
        Me.ToolTip1.SetToolTip(Me.btn_div, "Divisione")
        Me.btn_div.UseVisualStyleBackColor = True
        '
        'btn_per
        '
        Me.btn_per.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_per.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_per.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_per.Location = New System.Drawing.Point(172, 242)
        Me.btn_per.Name = "btn_per"
        Me.btn_per.Size = New System.Drawing.Size(49, 49)
        Me.btn_per.TabIndex = 26
        Me.btn_per.Text = "x"
        Me.ToolTip1.SetToolTip(Me.btn_per, "Moltiplicazione")
        Me.btn_per.UseVisualStyleBackColor = True
        '
        'btn_meno
        '
        Me.btn_meno.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_meno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_meno.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_meno.Location = New System.Drawing.Point(172, 187)
        Me.btn_meno.Name = "btn_meno"
        Me.btn_meno.Size = New System.Drawing.Size(49, 49)
        Me.btn_meno.TabIndex = 25
        Me.btn_meno.Text = "-"
        Me.ToolTip1.SetToolTip(Me.btn_meno, "Sottrazione")
        Me.btn_meno.UseVisualStyleBackColor = True
        '
        'btn_piu
        '
        Me.btn_piu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_piu.Font = New System.Drawing.Font("Comic Sans MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_piu.Location = New System.Drawing.Point(172, 132)
        Me.btn_piu.Name = "btn_piu"
        Me.btn_piu.Size = New System.Drawing.Size(49, 49)
        Me.btn_piu.TabIndex = 24
        Me.btn_piu.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btn_piu, "Addizione")
        Me.btn_piu.UseVisualStyleBackColor = True
        '
        'btn_3
        '
        Me.btn_3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_3.Location = New System.Drawing.Point(118, 297)
        Me.btn_3.Name = "btn_3"
        Me.btn_3.Size = New System.Drawing.Size(49, 49)
        Me.btn_3.TabIndex = 23
        Me.btn_3.Text = "3"
        Me.btn_3.UseVisualStyleBackColor = True
        '
        'btn_2
        '
        Me.btn_2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_2.Location = New System.Drawing.Point(65, 297)
        Me.btn_2.Name = "btn_2"
        Me.btn_2.Size = New System.Drawing.Size(49, 49)
        Me.btn_2.TabIndex = 22
        Me.btn_2.Text = "2"
        Me.btn_2.UseVisualStyleBackColor = True
        '
        'btn_1
        '
        Me.btn_1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_1.Location = New System.Drawing.Point(10, 297)
        Me.btn_1.Name = "btn_1"
        Me.btn_1.Size = New System.Drawing.Size(49, 49)
        Me.btn_1.TabIndex = 21
        Me.btn_1.Text = "1"
        Me.btn_1.UseVisualStyleBackColor = True
        '
        'btn_6
        '
        Me.btn_6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_6.Location = New System.Drawing.Point(118, 242)
        Me.btn_6.Name = "btn_6"
        Me.btn_6.Size = New System.Drawing.Size(49, 49)
        Me.btn_6.TabIndex = 20
        Me.btn_6.Text = "6"
        Me.btn_6.UseVisualStyleBackColor = True
        '
        'btn_5
        '
        Me.btn_5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_5.Location = New System.Drawing.Point(65, 242)
        Me.btn_5.Name = "btn_5"
        Me.btn_5.Size = New System.Drawing.Size(49, 49)
        Me.btn_5.TabIndex = 19
        Me.btn_5.Text = "5"
        Me.btn_5.UseVisualStyleBackColor = True
        '
        'btn_4
        '
        Me.btn_4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_4.Location = New System.Drawing.Point(10, 242)
        Me.btn_4.Name = "btn_4"
        Me.btn_4.Size = New System.Drawing.Size(49, 49)
        Me.btn_4.TabIndex = 18
        Me.btn_4.Text = "4"
        Me.btn_4.UseVisualStyleBackColor = True
        '
        'btn_9
        '
        Me.btn_9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_9.Location = New System.Drawing.Point(118, 187)
        Me.btn_9.Name = "btn_9"
        Me.btn_9.Size = New System.Drawing.Size(49, 49)
        Me.btn_9.TabIndex = 17
        Me.btn_9.Text = "9"
        Me.btn_9.UseVisualStyleBackColor = True
        '
        'btn_8
        '
        Me.btn_8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_8.Location = New System.Drawing.Point(65, 187)
        Me.btn_8.Name = "btn_8"
        Me.btn_8.Size = New System.Drawing.Size(49, 49)
        Me.btn_8.TabIndex = 16
        Me.btn_8.Text = "8"
        Me.btn_8.UseVisualStyleBackColor = True
        '
        'btn_7
        '
        Me.btn_7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_7.Location = New System.Drawing.Point(10, 187)
        Me.btn_7.Name = "btn_7"
        Me.btn_7.Size = New System.Drawing.Size(49, 49)
        Me.btn_7.TabIndex = 15
        Me.btn_7.Text = "7"
        Me.btn_7.UseVisualStyleBackColor = True
        '
        'btn_quadre_chiuse
        '
        Me.btn_quadre_chiuse.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_quadre_chiuse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_quadre_chiuse.Location = New System.Drawing.Point(172, 77)
        Me.btn_quadre_chiuse.Name = "btn_quadre_chiuse"
        Me.btn_quadre_chiuse.Size = New System.Drawing.Size(49, 49)
        Me.btn_quadre_chiuse.TabIndex = 14
        Me.btn_quadre_chiuse.Text = "]"
        Me.btn_quadre_chiuse.UseVisualStyleBackColor = True
        '
        'btn_quadre_aperte
        '
        Me.btn_quadre_aperte.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_quadre_aperte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_quadre_aperte.Location = New System.Drawing.Point(118, 77)
        Me.btn_quadre_aperte.Name = "btn_quadre_aperte"
        Me.btn_quadre_aperte.Size = New System.Drawing.Size(49, 49)
        Me.btn_quadre_aperte.TabIndex = 13
        Me.btn_quadre_aperte.Text = "["
        Me.btn_quadre_aperte.UseVisualStyleBackColor = True
        '
        'btn_tonde_chiuse
        '
        Me.btn_tonde_chiuse.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_tonde_chiuse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_tonde_chiuse.Location = New System.Drawing.Point(172, 22)
        Me.btn_tonde_chiuse.Name = "btn_tonde_chiuse"
        Me.btn_tonde_chiuse.Size = New System.Drawing.Size(49, 49)
        Me.btn_tonde_chiuse.TabIndex = 12
        Me.btn_tonde_chiuse.Text = ")"
        Me.btn_tonde_chiuse.UseVisualStyleBackColor = True
        '
        'btn_tonde_aperte
        '
        Me.btn_tonde_aperte.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_tonde_aperte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_tonde_aperte.Location = New System.Drawing.Point(118, 22)
        Me.btn_tonde_aperte.Name = "btn_tonde_aperte"
        Me.btn_tonde_aperte.Size = New System.Drawing.Size(49, 49)
        Me.btn_tonde_aperte.TabIndex = 11
        Me.btn_tonde_aperte.Text = "("
        Me.btn_tonde_aperte.UseVisualStyleBackColor = True
        '
        'btn_graffa_chiusa
        '
        Me.btn_graffa_chiusa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_graffa_chiusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_graffa_chiusa.Location = New System.Drawing.Point(65, 77)
        Me.btn_graffa_chiusa.Name = "btn_graffa_chiusa"
        Me.btn_graffa_chiusa.Size = New System.Drawing.Size(49, 49)
        Me.btn_graffa_chiusa.TabIndex = 10
        Me.btn_graffa_chiusa.Text = "}"
        Me.btn_graffa_chiusa.UseVisualStyleBackColor = True
        '
        'btn_graffa_aperta
        '
        Me.btn_graffa_aperta.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_graffa_aperta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_graffa_aperta.Location = New System.Drawing.Point(10, 77)
        Me.btn_graffa_aperta.Name = "btn_graffa_aperta"
        Me.btn_graffa_aperta.Size = New System.Drawing.Size(49, 49)
        Me.btn_graffa_aperta.TabIndex = 9
        Me.btn_graffa_aperta.Text = "{"
        Me.btn_graffa_aperta.UseVisualStyleBackColor = True
        '
        'btn_backspace
        '
        Me.btn_backspace.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_backspace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_backspace.Font = New System.Drawing.Font("Comic Sans MS", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_backspace.Location = New System.Drawing.Point(7, 22)
        Me.btn_backspace.Name = "btn_backspace"
        Me.btn_backspace.Size = New System.Drawing.Size(103, 49)
        Me.btn_backspace.TabIndex = 8
        Me.btn_backspace.Text = "<---"
        Me.btn_backspace.UseVisualStyleBackColor = True
        '
        'btnFont
        '
        Me.btnFont.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFont.Location = New System.Drawing.Point(12, 9)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(39, 35)
        Me.btnFont.TabIndex = 12
        Me.btnFont.UseVisualStyleBackColor = True
        Me.btnFont.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(123, 602)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(99, 51)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.Text = "Stampa"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(312, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Inserisci un'espressione"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Comic Sans MS", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(199, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(395, 51)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Espressioni fai da te"
        '
        'lblMess
        '
        Me.lblMess.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMess.Font = New System.Drawing.Font("Comic Sans MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMess.ForeColor = System.Drawing.Color.Blue
        Me.lblMess.Location = New System.Drawing.Point(775, 586)
        Me.lblMess.Name = "lblMess"
        Me.lblMess.Size = New System.Drawing.Size(229, 110)
        Me.lblMess.TabIndex = 21
        Me.lblMess.Text = "Ciao"
        Me.lblMess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_mod
        '
        Me.btn_mod.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_mod.Location = New System.Drawing.Point(770, 212)
        Me.btn_mod.Name = "btn_mod"
        Me.btn_mod.Size = New System.Drawing.Size(61, 20)
        Me.btn_mod.TabIndex = 28
        Me.btn_mod.Text = "Button1"
        Me.btn_mod.UseVisualStyleBackColor = True
        Me.btn_mod.Visible = False
        '
        'pcb_smile
        '
        Me.pcb_smile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pcb_smile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pcb_smile.Location = New System.Drawing.Point(349, 602)
        Me.pcb_smile.Name = "pcb_smile"
        Me.pcb_smile.Size = New System.Drawing.Size(101, 51)
        Me.pcb_smile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcb_smile.TabIndex = 29
        Me.pcb_smile.TabStop = False
        '
        'pcbAeA
        '
        Me.pcbAeA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pcbAeA.Location = New System.Drawing.Point(782, 31)
        Me.pcbAeA.Name = "pcbAeA"
        Me.pcbAeA.Size = New System.Drawing.Size(213, 124)
        Me.pcbAeA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcbAeA.TabIndex = 15
        Me.pcbAeA.TabStop = False
        '
        'frmAritmetiche2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.pcb_smile)
        Me.Controls.Add(Me.btn_mod)
        Me.Controls.Add(Me.lblMess)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pcbAeA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnFont)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnNuova)
        Me.Controls.Add(Me.btnRisolvi)
        Me.Controls.Add(Me.txtRisultato)
        Me.Controls.Add(Me.txtEspressione)
        Me.Name = "frmAritmetiche2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Espressioni aritmetiche"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pcb_smile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbAeA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEspressione As System.Windows.Forms.TextBox
    Friend WithEvents txtRisultato As System.Windows.Forms.TextBox
    Friend WithEvents btnRisolvi As System.Windows.Forms.Button
    Friend WithEvents btnNuova As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_pot As System.Windows.Forms.Button
    Friend WithEvents btn_0 As System.Windows.Forms.Button
    Friend WithEvents btn_div As System.Windows.Forms.Button
    Friend WithEvents btn_per As System.Windows.Forms.Button
    Friend WithEvents btn_meno As System.Windows.Forms.Button
    Friend WithEvents btn_piu As System.Windows.Forms.Button
    Friend WithEvents btn_3 As System.Windows.Forms.Button
    Friend WithEvents btn_2 As System.Windows.Forms.Button
    Friend WithEvents btn_1 As System.Windows.Forms.Button
    Friend WithEvents btn_6 As System.Windows.Forms.Button
    Friend WithEvents btn_5 As System.Windows.Forms.Button
    Friend WithEvents btn_4 As System.Windows.Forms.Button
    Friend WithEvents btn_9 As System.Windows.Forms.Button
    Friend WithEvents btn_8 As System.Windows.Forms.Button
    Friend WithEvents btn_7 As System.Windows.Forms.Button
    Friend WithEvents btn_quadre_chiuse As System.Windows.Forms.Button
    Friend WithEvents btn_quadre_aperte As System.Windows.Forms.Button
    Friend WithEvents btn_tonde_chiuse As System.Windows.Forms.Button
    Friend WithEvents btn_tonde_aperte As System.Windows.Forms.Button
    Friend WithEvents btn_graffa_chiusa As System.Windows.Forms.Button
    Friend WithEvents btn_graffa_aperta As System.Windows.Forms.Button
    Friend WithEvents btn_backspace As System.Windows.Forms.Button
    Friend WithEvents prnDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btn_virgola As System.Windows.Forms.Button
    Friend WithEvents btn_molt As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_destra As System.Windows.Forms.Button
    Friend WithEvents btn_sinistra As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMess As System.Windows.Forms.Label
    Friend WithEvents pcbAeA As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn_mod As System.Windows.Forms.Button
    Friend WithEvents pcb_smile As System.Windows.Forms.PictureBox
End Class
