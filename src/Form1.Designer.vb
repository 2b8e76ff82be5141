<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.codart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Descr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ean = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.um = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrpMerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.A_iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.confez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.listino = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.costoultimo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.costostandard = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.esis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.disponibilita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prodotto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.confezione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.quantita = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prezzo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sconto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.iva = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ts_PosCarrello = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tbExpo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel19.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(180, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(800, 650)
        Me.Panel2.TabIndex = 0
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Location = New System.Drawing.Point(109, 170)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 60)
        Me.Panel1.TabIndex = 1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(10, 17)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(290, 20)
        Me.TextBox3.TabIndex = 2
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(310, 8)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 40)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Cerca"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Label63)
        Me.Panel15.Controls.Add(Me.Label67)
        Me.Panel15.Controls.Add(Me.Label62)
        Me.Panel15.Controls.Add(Me.Label66)
        Me.Panel15.Controls.Add(Me.Label61)
        Me.Panel15.Controls.Add(Me.Label65)
        Me.Panel15.Controls.Add(Me.Label60)
        Me.Panel15.Controls.Add(Me.Label64)
        Me.Panel15.Location = New System.Drawing.Point(724, 453)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(280, 130)
        Me.Panel15.TabIndex = 4
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Visible = False
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(10, 10)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(150, 20)
        Me.Label63.TabIndex = 5
        Me.Label63.Text = "Esistenza:"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(170, 10)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(100, 20)
        Me.Label67.TabIndex = 6
        Me.Label67.Text = "0"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(10, 38)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(150, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Disponibile:"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(170, 38)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(100, 20)
        Me.Label66.TabIndex = 8
        Me.Label66.Text = "0"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(10, 66)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(150, 20)
        Me.Label61.TabIndex = 9
        Me.Label61.Text = "Impegnato+Ordinato:"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(170, 66)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(100, 20)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "0"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(10, 94)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(150, 20)
        Me.Label60.TabIndex = 11
        Me.Label60.Text = "Disponibilità netta:"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(170, 94)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(100, 20)
        Me.Label64.TabIndex = 12
        Me.Label64.Text = "0"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DataGridView2)
        Me.Panel3.Controls.Add(Me.Button22)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button26)
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.TextBox5)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Controls.Add(Me.Button12)
        Me.Panel3.Controls.Add(Me.GroupBox12)
        Me.Panel3.Controls.Add(Me.StatusStrip2)
        Me.Panel3.Location = New System.Drawing.Point(100, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(900, 700)
        Me.Panel3.TabIndex = 13
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cliente, Me.prodotto, Me.descrizione, Me.confezione, Me.quantita, Me.prezzo, Me.sconto, Me.iva})
        Me.DataGridView2.Location = New System.Drawing.Point(10, 10)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(878, 440)
        Me.DataGridView2.TabIndex = 14
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(10, 460)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(90, 40)
        Me.Button22.TabIndex = 15
        Me.Button22.Text = "Su"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(105, 460)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 40)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Giù"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(200, 460)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(120, 40)
        Me.Button26.TabIndex = 17
        Me.Button26.Text = "Elimina riga"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(340, 470)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(170, 20)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Sconto su tutte le righe:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(515, 468)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(80, 20)
        Me.TextBox5.TabIndex = 19
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(600, 460)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(120, 40)
        Me.Button9.TabIndex = 20
        Me.Button9.Text = "Applica sconto"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(10, 515)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(300, 20)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "Imponibile - IVA - Totale:"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 540)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 25)
        Me.Label41.TabIndex = 22
        Me.Label41.Text = "0"
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(140, 540)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 25)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "0"
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(270, 540)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(120, 25)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "0"
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(10, 580)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(250, 60)
        Me.Button12.TabIndex = 25
        Me.Button12.Text = "Conferma Ordine"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label68)
        Me.GroupBox12.Controls.Add(Me.TextBox8)
        Me.GroupBox12.Controls.Add(Me.Label69)
        Me.GroupBox12.Controls.Add(Me.ComboBox1)
        Me.GroupBox12.Controls.Add(Me.Button13)
        Me.GroupBox12.Controls.Add(Me.Label70)
        Me.GroupBox12.Location = New System.Drawing.Point(420, 505)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(468, 150)
        Me.GroupBox12.TabIndex = 26
        Me.GroupBox12.Text = "Ordine"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(10, 25)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(60, 20)
        Me.Label68.TabIndex = 27
        Me.Label68.Text = "Note:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(80, 22)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(375, 20)
        Me.TextBox8.TabIndex = 28
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(10, 62)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(90, 20)
        Me.Label69.TabIndex = 29
        Me.Label69.Text = "Pagamento:"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(100, 59)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(250, 21)
        Me.ComboBox1.TabIndex = 30
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(360, 52)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(95, 35)
        Me.Button13.TabIndex = 31
        Me.Button13.Text = "Pagamenti"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(100, 100)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(100, 20)
        Me.Label70.TabIndex = 32
        Me.Label70.Text = "0"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3, Me.ts_PosCarrello, Me.ToolStripStatusLabel4, Me.tbExpo})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 676)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(898, 22)
        Me.StatusStrip2.TabIndex = 33
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label59)
        Me.GroupBox11.Controls.Add(Me.Label58)
        Me.GroupBox11.Location = New System.Drawing.Point(790, 250)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(220, 70)
        Me.GroupBox11.TabIndex = 34
        Me.GroupBox11.Text = "Costi"
        Me.GroupBox11.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(10, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(200, 20)
        Me.Label59.TabIndex = 35
        Me.Label59.Text = "C.Ult.:"
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(10, 42)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(200, 20)
        Me.Label58.TabIndex = 36
        Me.Label58.Text = "C.Std:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(570, 250)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.Text = "Articolo"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(10, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(65, 20)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Codice:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = ""
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(250, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 20)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "EAN:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(295, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 20)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(440, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(550, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = ""
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 20)
        Me.Label12.TabIndex = 44
        Me.Label12.Text = "Gruppo:"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(80, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 20)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(385, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 20)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Conf.:"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(435, 70)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 20)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 95)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 20)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Listino:"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(80, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(190, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "IVA %:"
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(245, 95)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 20)
        Me.Label48.TabIndex = 51
        Me.Label48.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 20)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Prezzo:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(80, 122)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 53
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(190, 125)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 20)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 20)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Quantità:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80, 152)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(190, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Sconto:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(250, 152)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 58
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 20)
        Me.Label17.TabIndex = 59
        Me.Label17.Text = "Netto:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(80, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 25)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "€ 0,00"
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(210, 190)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 20)
        Me.Label22.TabIndex = 61
        Me.Label22.Text = "Ivato:"
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(265, 185)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(120, 25)
        Me.Label51.TabIndex = 62
        Me.Label51.Text = ""
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(390, 140)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(170, 60)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = "Aggiungi al carrello (F12)"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(580, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(205, 200)
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Location = New System.Drawing.Point(790, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(220, 55)
        Me.GroupBox6.TabIndex = 65
        Me.GroupBox6.Text = "Ultimo Prezzo ..."
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(205, 20)
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "-"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Location = New System.Drawing.Point(790, 65)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(220, 75)
        Me.GroupBox3.TabIndex = 67
        Me.GroupBox3.Text = "Giacenza"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(10, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 20)
        Me.Label25.TabIndex = 68
        Me.Label25.Text = "Esistenza:"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(110, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 20)
        Me.Label26.TabIndex = 69
        Me.Label26.Text = "0"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(10, 47)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 20)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "Disponibile:"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(110, 47)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 20)
        Me.Label30.TabIndex = 71
        Me.Label30.Text = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Location = New System.Drawing.Point(790, 145)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(220, 100)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.Text = "Venduto"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(10, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(200, 20)
        Me.Label23.TabIndex = 73
        Me.Label23.Text = "Quantità 1 / 2 / 3:"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 20)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "0"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(75, 45)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 20)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "0"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(140, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 20)
        Me.Label19.TabIndex = 76
        Me.Label19.Text = "0"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(10, 70)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(200, 20)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = ""
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.Label57)
        Me.Panel19.Controls.Add(Me.Label34)
        Me.Panel19.Controls.Add(Me.Label29)
        Me.Panel19.Controls.Add(Me.Label31)
        Me.Panel19.Controls.Add(Me.Label42)
        Me.Panel19.Controls.Add(Me.Label4)
        Me.Panel19.Controls.Add(Me.Label32)
        Me.Panel19.Controls.Add(Me.Label53)
        Me.Panel19.Controls.Add(Me.Label54)
        Me.Panel19.Controls.Add(Me.Label55)
        Me.Panel19.Controls.Add(Me.Label56)
        Me.Panel19.Location = New System.Drawing.Point(5, 258)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1005, 28)
        Me.Panel19.TabIndex = 78
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(5, 5)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(55, 18)
        Me.Label57.TabIndex = 79
        Me.Label57.Text = "Cliente:"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(60, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(120, 18)
        Me.Label34.TabIndex = 80
        Me.Label34.Text = ""
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(190, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 18)
        Me.Label29.TabIndex = 81
        Me.Label29.Text = "Filtro:"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(255, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(150, 18)
        Me.Label31.TabIndex = 82
        Me.Label31.Text = "0"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(410, 5)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(80, 18)
        Me.Label42.TabIndex = 83
        Me.Label42.Text = "-"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(495, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 18)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "0"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(540, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 18)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "0"
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(585, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(60, 18)
        Me.Label53.TabIndex = 86
        Me.Label53.Text = "-"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(650, 5)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 18)
        Me.Label54.TabIndex = 87
        Me.Label54.Text = "-"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(755, 5)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 18)
        Me.Label55.TabIndex = 88
        Me.Label55.Text = "0"
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(800, 5)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(200, 18)
        Me.Label56.TabIndex = 89
        Me.Label56.Text = ""
        '
        'DataGridView1
        '
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codart, Me.Descr, Me.Ean, Me.um, Me.GrpMerc, Me.A_iva, Me.confez, Me.listino, Me.costoultimo, Me.costostandard, Me.esis, Me.disponibilita})
        Me.DataGridView1.Location = New System.Drawing.Point(5, 290)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1005, 300)
        Me.DataGridView1.TabIndex = 90
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(5, 595)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(122, 42)
        Me.Button11.TabIndex = 91
        Me.Button11.Text = "Elenco articoli"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(131, 595)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(122, 42)
        Me.Button25.TabIndex = 92
        Me.Button25.Text = "Tutti (Filtro)"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(257, 595)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(122, 42)
        Me.Button5.TabIndex = 93
        Me.Button5.Text = "Cerca testo"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(383, 595)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(122, 42)
        Me.Button4.TabIndex = 94
        Me.Button4.Text = "Gruppi merceologici"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(509, 595)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(122, 42)
        Me.Button17.TabIndex = 95
        Me.Button17.Text = "< Precedente"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(635, 595)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(122, 42)
        Me.Button16.TabIndex = 96
        Me.Button16.Text = "Successivo >"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(761, 595)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(122, 42)
        Me.Button19.TabIndex = 97
        Me.Button19.Text = "Ultima selezione"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(887, 595)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 42)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "Ripeti ricerca"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(5, 640)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(122, 42)
        Me.Button7.TabIndex = 99
        Me.Button7.Text = "Carrello"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(131, 640)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(122, 42)
        Me.Button24.TabIndex = 100
        Me.Button24.Text = "Giacenze / Ultimo prezzo"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(257, 640)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(122, 42)
        Me.Button21.TabIndex = 101
        Me.Button21.Text = "Disponibilità"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(383, 640)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(122, 42)
        Me.Button18.TabIndex = 102
        Me.Button18.Text = "Costi"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Location = New System.Drawing.Point(509, 640)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(122, 42)
        Me.Button61.TabIndex = 103
        Me.Button61.Text = "Tastiera"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(635, 640)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(122, 42)
        Me.Button10.TabIndex = 104
        Me.Button10.Text = "Ricarica carrello"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(761, 640)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(122, 42)
        Me.Button27.TabIndex = 105
        Me.Button27.Text = "Salva carrello"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(887, 640)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(122, 42)
        Me.Button8.TabIndex = 106
        Me.Button8.Text = "Chiudi"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(5, 688)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(120, 20)
        Me.TextBox4.TabIndex = 107
        Me.TextBox4.ReadOnly = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(130, 686)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(122, 24)
        Me.Button15.TabIndex = 108
        Me.Button15.Text = "Riprendi riga carrello"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(260, 688)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(745, 20)
        Me.TextBox7.TabIndex = 109
        Me.TextBox7.ReadOnly = True
        '
        'Button79
        '
        Me.Button79.Location = New System.Drawing.Point(0, 0)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(10, 10)
        Me.Button79.TabIndex = 110
        Me.Button79.Text = ""
        Me.Button79.UseVisualStyleBackColor = True
        Me.Button79.Visible = False
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(0, 0)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(10, 10)
        Me.Button33.TabIndex = 111
        Me.Button33.Text = ""
        Me.Button33.UseVisualStyleBackColor = True
        Me.Button33.Visible = False
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(0, 0)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(10, 10)
        Me.Button14.TabIndex = 112
        Me.Button14.Text = ""
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 10)
        Me.Panel8.TabIndex = 113
        Me.Panel8.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 712)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip1.TabIndex = 114
        '
        'codart
        '
        Me.codart.HeaderText = "Codice"
        Me.codart.Name = "codart"
        Me.codart.Width = 90
        '
        'Descr
        '
        Me.Descr.HeaderText = "Descrizione"
        Me.Descr.Name = "Descr"
        Me.Descr.Width = 250
        '
        'Ean
        '
        Me.Ean.HeaderText = "EAN"
        Me.Ean.Name = "Ean"
        Me.Ean.Width = 100
        '
        'um
        '
        Me.um.HeaderText = "UM"
        Me.um.Name = "um"
        Me.um.Width = 40
        '
        'GrpMerc
        '
        Me.GrpMerc.HeaderText = "Gruppo"
        Me.GrpMerc.Name = "GrpMerc"
        Me.GrpMerc.Width = 130
        '
        'A_iva
        '
        Me.A_iva.HeaderText = "IVA"
        Me.A_iva.Name = "A_iva"
        Me.A_iva.Width = 40
        '
        'confez
        '
        Me.confez.HeaderText = "Conf."
        Me.confez.Name = "confez"
        Me.confez.Width = 50
        '
        'listino
        '
        Me.listino.HeaderText = "Listino"
        Me.listino.Name = "listino"
        Me.listino.Width = 70
        '
        'costoultimo
        '
        Me.costoultimo.HeaderText = "C.Ult."
        Me.costoultimo.Name = "costoultimo"
        Me.costoultimo.Width = 60
        '
        'costostandard
        '
        Me.costostandard.HeaderText = "C.Std."
        Me.costostandard.Name = "costostandard"
        Me.costostandard.Width = 60
        '
        'esis
        '
        Me.esis.HeaderText = "Esist."
        Me.esis.Name = "esis"
        Me.esis.Width = 50
        '
        'disponibilita
        '
        Me.disponibilita.HeaderText = "Disp."
        Me.disponibilita.Name = "disponibilita"
        Me.disponibilita.Width = 50
        '
        'cliente
        '
        Me.cliente.HeaderText = "Cliente"
        Me.cliente.Name = "cliente"
        Me.cliente.Width = 70
        '
        'prodotto
        '
        Me.prodotto.HeaderText = "Codice"
        Me.prodotto.Name = "prodotto"
        Me.prodotto.Width = 90
        '
        'descrizione
        '
        Me.descrizione.HeaderText = "Descrizione"
        Me.descrizione.Name = "descrizione"
        Me.descrizione.Width = 260
        '
        'confezione
        '
        Me.confezione.HeaderText = "Conf."
        Me.confezione.Name = "confezione"
        Me.confezione.Width = 60
        '
        'quantita
        '
        Me.quantita.HeaderText = "Quantità"
        Me.quantita.Name = "quantita"
        Me.quantita.Width = 70
        '
        'prezzo
        '
        Me.prezzo.HeaderText = "Prezzo"
        Me.prezzo.Name = "prezzo"
        Me.prezzo.Width = 80
        '
        'sconto
        '
        Me.sconto.HeaderText = "Sconto"
        Me.sconto.Name = "sconto"
        Me.sconto.Width = 90
        '
        'iva
        '
        Me.iva.HeaderText = "IVA"
        Me.iva.Name = "iva"
        Me.iva.Width = 50
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Text = "Riga carrello:"
        '
        'ts_PosCarrello
        '
        Me.ts_PosCarrello.Name = "ts_PosCarrello"
        Me.ts_PosCarrello.Text = "0"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Text = "Export:"
        '
        'tbExpo
        '
        Me.tbExpo.Name = "tbExpo"
        Me.tbExpo.Text = "-"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button61)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Button79)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendita"
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Button4 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label42 As Label
    Friend WithEvents Button79 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Button6 As Button
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label41 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Button14 As Button
    Friend WithEvents Label46 As Label
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents ts_PosCarrello As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents tbExpo As ToolStripStatusLabel
    Friend WithEvents Button12 As Button
    Friend WithEvents Label47 As Label
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents Button2 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button61 As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label56 As Label
    Friend WithEvents cliente As DataGridViewTextBoxColumn
    Friend WithEvents prodotto As DataGridViewTextBoxColumn
    Friend WithEvents descrizione As DataGridViewTextBoxColumn
    Friend WithEvents confezione As DataGridViewTextBoxColumn
    Friend WithEvents quantita As DataGridViewTextBoxColumn
    Friend WithEvents prezzo As DataGridViewTextBoxColumn
End Class
