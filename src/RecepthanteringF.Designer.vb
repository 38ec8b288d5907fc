Partial Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecepthanteringF))
        Me.RegLageGB = New System.Windows.Forms.GroupBox()
        Me.SatsHisRB = New System.Windows.Forms.RadioButton()
        Me.SatsRB = New System.Windows.Forms.RadioButton()
        Me.ReceptRegRB = New System.Windows.Forms.RadioButton()
        Me.Spara = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Ver = New System.Windows.Forms.GroupBox()
        Me.Gnamn = New System.Windows.Forms.Label()
        Me.KlientIdl = New System.Windows.Forms.Label()
        Me.odbcsource = New System.Windows.Forms.Label()
        Me.databas = New System.Windows.Forms.Label()
        Me.datum = New System.Windows.Forms.Label()
        Me.Versionl = New System.Windows.Forms.Label()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.Huvud = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.IngårIReceptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OmtappningsorderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkyddsinformationsRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LagerLoggToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceptnamnTB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReceptkodCB = New System.Windows.Forms.ComboBox()
        Me.ReceptViktL = New System.Windows.Forms.Label()
        Me.FargkodCB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Recept100B = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RaderaReceptB = New System.Windows.Forms.Button()
        Me.SparaReceptB = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SatsviktL = New System.Windows.Forms.Label()
        Me.SatsviktLL = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.rrl = New System.Windows.Forms.Label()
        Me.rmaxl = New System.Windows.Forms.Label()
        Me.ColL = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RVersionL = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NastasatsnrL = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.FG1CB = New System.Windows.Forms.CheckBox()
        Me.StatusCB = New System.Windows.Forms.ComboBox()
        Me.SatsinfoGB = New System.Windows.Forms.GroupBox()
        Me.EMBTotL = New System.Windows.Forms.Label()
        Me.EMB2SumL = New System.Windows.Forms.Label()
        Me.EMB1SumL = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LagerUppCB = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Embtol2TB = New System.Windows.Forms.TextBox()
        Me.Embtol1TB = New System.Windows.Forms.TextBox()
        Me.Embvikt2tb = New System.Windows.Forms.TextBox()
        Me.Embvikt1tb = New System.Windows.Forms.TextBox()
        Me.EmbAntal2TB = New System.Windows.Forms.TextBox()
        Me.EmbAntal1TB = New System.Windows.Forms.TextBox()
        Me.Embtext2TB = New System.Windows.Forms.TextBox()
        Me.Embtext1TB = New System.Windows.Forms.TextBox()
        Me.Emb2CB = New System.Windows.Forms.ComboBox()
        Me.Emb1CB = New System.Windows.Forms.ComboBox()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.SatsViktTB = New System.Windows.Forms.TextBox()
        Me.OnskSatsviktL = New System.Windows.Forms.Label()
        Me.ExtraMangdTB = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AnmarkningLL = New System.Windows.Forms.Label()
        Me.AnmarkningTB = New System.Windows.Forms.TextBox()
        Me.RaderaSatsB = New System.Windows.Forms.Button()
        Me.ProdnrL = New System.Windows.Forms.Label()
        Me.ProdnrTB = New System.Windows.Forms.TextBox()
        Me.ProdnrEnterL = New System.Windows.Forms.Label()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.RKodTB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RegLageGB.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ver.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SatsinfoGB.SuspendLayout()
        Me.SuspendLayout()
        '
        'RegLageGB
        '
        Me.RegLageGB.Controls.Add(Me.SatsHisRB)
        Me.RegLageGB.Controls.Add(Me.SatsRB)
        Me.RegLageGB.Controls.Add(Me.ReceptRegRB)
        Me.RegLageGB.Location = New System.Drawing.Point(19, 60)
        Me.RegLageGB.Name = "RegLageGB"
        Me.RegLageGB.Size = New System.Drawing.Size(172, 73)
        Me.RegLageGB.TabIndex = 324
        Me.RegLageGB.TabStop = False
        Me.RegLageGB.Text = "Registerläge"
        '
        'SatsHisRB
        '
        Me.SatsHisRB.AutoSize = True
        Me.SatsHisRB.Location = New System.Drawing.Point(14, 52)
        Me.SatsHisRB.Name = "SatsHisRB"
        Me.SatsHisRB.Size = New System.Drawing.Size(79, 17)
        Me.SatsHisRB.TabIndex = 2
        Me.SatsHisRB.Text = "Satshistorik"
        Me.SatsHisRB.UseVisualStyleBackColor = True
        Me.SatsHisRB.Visible = False
        '
        'SatsRB
        '
        Me.SatsRB.AutoSize = True
        Me.SatsRB.Checked = True
        Me.SatsRB.Location = New System.Drawing.Point(14, 35)
        Me.SatsRB.Name = "SatsRB"
        Me.SatsRB.Size = New System.Drawing.Size(86, 17)
        Me.SatsRB.TabIndex = 1
        Me.SatsRB.TabStop = True
        Me.SatsRB.Text = "Satsutskrifter"
        Me.SatsRB.UseVisualStyleBackColor = True
        '
        'ReceptRegRB
        '
        Me.ReceptRegRB.AutoSize = True
        Me.ReceptRegRB.Location = New System.Drawing.Point(14, 19)
        Me.ReceptRegRB.Name = "ReceptRegRB"
        Me.ReceptRegRB.Size = New System.Drawing.Size(94, 17)
        Me.ReceptRegRB.TabIndex = 0
        Me.ReceptRegRB.Text = "Receptregister"
        Me.ReceptRegRB.UseVisualStyleBackColor = True
        '
        'Spara
        '
        Me.Spara.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Spara.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Spara.ForeColor = System.Drawing.Color.Maroon
        Me.Spara.Location = New System.Drawing.Point(897, 615)
        Me.Spara.Name = "Spara"
        Me.Spara.Size = New System.Drawing.Size(95, 25)
        Me.Spara.TabIndex = 322
        Me.Spara.Text = "Utskrift"
        Me.Spara.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(-96, 139)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(614, 278)
        Me.DataGridView1.TabIndex = 321
        '
        'Ver
        '
        Me.Ver.Controls.Add(Me.Gnamn)
        Me.Ver.Controls.Add(Me.KlientIdl)
        Me.Ver.Controls.Add(Me.odbcsource)
        Me.Ver.Controls.Add(Me.databas)
        Me.Ver.Controls.Add(Me.datum)
        Me.Ver.Controls.Add(Me.Versionl)
        Me.Ver.ForeColor = System.Drawing.Color.Gray
        Me.Ver.Location = New System.Drawing.Point(0, 669)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(197, 73)
        Me.Ver.TabIndex = 320
        Me.Ver.TabStop = False
        Me.Ver.Text = "Version"
        '
        'Gnamn
        '
        Me.Gnamn.Location = New System.Drawing.Point(9, 57)
        Me.Gnamn.Name = "Gnamn"
        Me.Gnamn.Size = New System.Drawing.Size(182, 13)
        Me.Gnamn.TabIndex = 17
        Me.Gnamn.Text = "Företagsnamn"
        Me.Gnamn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KlientIdl
        '
        Me.KlientIdl.Location = New System.Drawing.Point(6, 13)
        Me.KlientIdl.Name = "KlientIdl"
        Me.KlientIdl.Size = New System.Drawing.Size(185, 13)
        Me.KlientIdl.TabIndex = 4
        Me.KlientIdl.Text = "Klientid"
        Me.KlientIdl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'odbcsource
        '
        Me.odbcsource.Location = New System.Drawing.Point(6, 42)
        Me.odbcsource.Name = "odbcsource"
        Me.odbcsource.Size = New System.Drawing.Size(185, 13)
        Me.odbcsource.TabIndex = 3
        Me.odbcsource.Text = "Odbcsource"
        Me.odbcsource.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'databas
        '
        Me.databas.Location = New System.Drawing.Point(6, 26)
        Me.databas.Name = "databas"
        Me.databas.Size = New System.Drawing.Size(185, 13)
        Me.databas.TabIndex = 2
        Me.databas.Text = "Databas"
        Me.databas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'datum
        '
        Me.datum.AutoSize = True
        Me.datum.Location = New System.Drawing.Point(120, 0)
        Me.datum.Name = "datum"
        Me.datum.Size = New System.Drawing.Size(38, 13)
        Me.datum.TabIndex = 1
        Me.datum.Text = "Datum"
        '
        'Versionl
        '
        Me.Versionl.AutoSize = True
        Me.Versionl.Location = New System.Drawing.Point(22, 16)
        Me.Versionl.Name = "Versionl"
        Me.Versionl.Size = New System.Drawing.Size(0, 13)
        Me.Versionl.TabIndex = 0
        '
        'AvslutaK
        '
        Me.AvslutaK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AvslutaK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvslutaK.ForeColor = System.Drawing.Color.Maroon
        Me.AvslutaK.Location = New System.Drawing.Point(894, 652)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 319
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'Huvud
        '
        Me.Huvud.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Huvud.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Huvud.ForeColor = System.Drawing.Color.Maroon
        Me.Huvud.Location = New System.Drawing.Point(236, 27)
        Me.Huvud.Name = "Huvud"
        Me.Huvud.Size = New System.Drawing.Size(474, 30)
        Me.Huvud.TabIndex = 318
        Me.Huvud.Text = "Recepthantering"
        Me.Huvud.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IngårIReceptToolStripMenuItem, Me.OmtappningsorderToolStripMenuItem, Me.SkyddsinformationsRegisterToolStripMenuItem, Me.LagerLoggToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1004, 24)
        Me.MenuStrip1.TabIndex = 325
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'IngårIReceptToolStripMenuItem
        '
        Me.IngårIReceptToolStripMenuItem.Name = "IngårIReceptToolStripMenuItem"
        Me.IngårIReceptToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.IngårIReceptToolStripMenuItem.Text = "Ingår i Recept"
        '
        'OmtappningsorderToolStripMenuItem
        '
        Me.OmtappningsorderToolStripMenuItem.Name = "OmtappningsorderToolStripMenuItem"
        Me.OmtappningsorderToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.OmtappningsorderToolStripMenuItem.Text = "Omtappningsorder"
        Me.OmtappningsorderToolStripMenuItem.Visible = False
        '
        'SkyddsinformationsRegisterToolStripMenuItem
        '
        Me.SkyddsinformationsRegisterToolStripMenuItem.Name = "SkyddsinformationsRegisterToolStripMenuItem"
        Me.SkyddsinformationsRegisterToolStripMenuItem.Size = New System.Drawing.Size(166, 20)
        Me.SkyddsinformationsRegisterToolStripMenuItem.Text = "SkyddsinformationsRegister"
        Me.SkyddsinformationsRegisterToolStripMenuItem.Visible = False
        '
        'LagerLoggToolStripMenuItem
        '
        Me.LagerLoggToolStripMenuItem.Name = "LagerLoggToolStripMenuItem"
        Me.LagerLoggToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.LagerLoggToolStripMenuItem.Text = "LagerLogg"
        Me.LagerLoggToolStripMenuItem.Visible = False
        '
        'ReceptnamnTB
        '
        Me.ReceptnamnTB.Location = New System.Drawing.Point(273, 113)
        Me.ReceptnamnTB.Name = "ReceptnamnTB"
        Me.ReceptnamnTB.Size = New System.Drawing.Size(513, 20)
        Me.ReceptnamnTB.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(233, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 14)
        Me.Label4.TabIndex = 327
        Me.Label4.Text = "Namn"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(197, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 14)
        Me.Label1.TabIndex = 329
        Me.Label1.Text = "Receptväljare"
        '
        'ReceptkodCB
        '
        Me.ReceptkodCB.FormattingEnabled = True
        Me.ReceptkodCB.Location = New System.Drawing.Point(273, 60)
        Me.ReceptkodCB.Name = "ReceptkodCB"
        Me.ReceptkodCB.Size = New System.Drawing.Size(513, 21)
        Me.ReceptkodCB.TabIndex = 1
        '
        'ReceptViktL
        '
        Me.ReceptViktL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ReceptViktL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceptViktL.Location = New System.Drawing.Point(547, 458)
        Me.ReceptViktL.Name = "ReceptViktL"
        Me.ReceptViktL.Size = New System.Drawing.Size(77, 20)
        Me.ReceptViktL.TabIndex = 331
        Me.ReceptViktL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FargkodCB
        '
        Me.FargkodCB.FormattingEnabled = True
        Me.FargkodCB.Location = New System.Drawing.Point(802, 444)
        Me.FargkodCB.Name = "FargkodCB"
        Me.FargkodCB.Size = New System.Drawing.Size(158, 21)
        Me.FargkodCB.TabIndex = 333
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(750, 451)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 14)
        Me.Label2.TabIndex = 332
        Me.Label2.Text = "Färgkod"
        '
        'Recept100B
        '
        Me.Recept100B.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Recept100B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recept100B.ForeColor = System.Drawing.Color.Maroon
        Me.Recept100B.Location = New System.Drawing.Point(822, 61)
        Me.Recept100B.Name = "Recept100B"
        Me.Recept100B.Size = New System.Drawing.Size(120, 25)
        Me.Recept100B.TabIndex = 334
        Me.Recept100B.Text = "Receptvikt 100 kg"
        Me.Recept100B.UseVisualStyleBackColor = True
        Me.Recept100B.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(131, 442)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(361, 20)
        Me.TextBox1.TabIndex = 336
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(91, 445)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 14)
        Me.Label3.TabIndex = 335
        Me.Label3.Text = "Fritext"
        '
        'RaderaReceptB
        '
        Me.RaderaReceptB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RaderaReceptB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaderaReceptB.ForeColor = System.Drawing.Color.Maroon
        Me.RaderaReceptB.Location = New System.Drawing.Point(891, 488)
        Me.RaderaReceptB.Name = "RaderaReceptB"
        Me.RaderaReceptB.Size = New System.Drawing.Size(101, 25)
        Me.RaderaReceptB.TabIndex = 338
        Me.RaderaReceptB.Text = "Radera recept"
        Me.RaderaReceptB.UseVisualStyleBackColor = True
        '
        'SparaReceptB
        '
        Me.SparaReceptB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SparaReceptB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SparaReceptB.ForeColor = System.Drawing.Color.Maroon
        Me.SparaReceptB.Location = New System.Drawing.Point(891, 519)
        Me.SparaReceptB.Name = "SparaReceptB"
        Me.SparaReceptB.Size = New System.Drawing.Size(101, 25)
        Me.SparaReceptB.TabIndex = 337
        Me.SparaReceptB.Text = "Spara recept"
        Me.SparaReceptB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(567, 442)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.TabIndex = 339
        Me.Label5.Text = "Receptvikt"
        '
        'SatsviktL
        '
        Me.SatsviktL.AutoSize = True
        Me.SatsviktL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SatsviktL.Location = New System.Drawing.Point(665, 442)
        Me.SatsviktL.Name = "SatsviktL"
        Me.SatsviktL.Size = New System.Drawing.Size(45, 14)
        Me.SatsviktL.TabIndex = 342
        Me.SatsviktL.Text = "Satsvikt"
        '
        'SatsviktLL
        '
        Me.SatsviktLL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SatsviktLL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SatsviktLL.Location = New System.Drawing.Point(633, 458)
        Me.SatsviktLL.Name = "SatsviktLL"
        Me.SatsviktLL.Size = New System.Drawing.Size(77, 20)
        Me.SatsviktLL.TabIndex = 341
        Me.SatsviktLL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(379, 472)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox4.TabIndex = 357
        Me.ComboBox4.Text = "Välj kod"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(277, 476)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 14)
        Me.Label12.TabIndex = 356
        Me.Label12.Text = "Skyddsinformation"
        '
        'rrl
        '
        Me.rrl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rrl.Location = New System.Drawing.Point(9, 445)
        Me.rrl.Name = "rrl"
        Me.rrl.Size = New System.Drawing.Size(28, 20)
        Me.rrl.TabIndex = 364
        Me.rrl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rmaxl
        '
        Me.rmaxl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rmaxl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rmaxl.Location = New System.Drawing.Point(9, 471)
        Me.rmaxl.Name = "rmaxl"
        Me.rmaxl.Size = New System.Drawing.Size(28, 20)
        Me.rmaxl.TabIndex = 363
        Me.rmaxl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ColL
        '
        Me.ColL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ColL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColL.Location = New System.Drawing.Point(941, 421)
        Me.ColL.Name = "ColL"
        Me.ColL.Size = New System.Drawing.Size(19, 20)
        Me.ColL.TabIndex = 365
        Me.ColL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(514, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 14)
        Me.Label7.TabIndex = 367
        Me.Label7.Text = "Version"
        '
        'RVersionL
        '
        Me.RVersionL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RVersionL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RVersionL.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.RVersionL.Location = New System.Drawing.Point(564, 87)
        Me.RVersionL.Name = "RVersionL"
        Me.RVersionL.Size = New System.Drawing.Size(90, 20)
        Me.RVersionL.TabIndex = 366
        Me.RVersionL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(772, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 14)
        Me.Label8.TabIndex = 369
        Me.Label8.Text = "Nästa satsnr."
        Me.Label8.Visible = False
        '
        'NastasatsnrL
        '
        Me.NastasatsnrL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NastasatsnrL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NastasatsnrL.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.NastasatsnrL.Location = New System.Drawing.Point(847, 33)
        Me.NastasatsnrL.Name = "NastasatsnrL"
        Me.NastasatsnrL.Size = New System.Drawing.Size(90, 20)
        Me.NastasatsnrL.TabIndex = 368
        Me.NastasatsnrL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.NastasatsnrL.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'FG1CB
        '
        Me.FG1CB.AutoSize = True
        Me.FG1CB.Checked = True
        Me.FG1CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FG1CB.Enabled = False
        Me.FG1CB.Location = New System.Drawing.Point(870, 592)
        Me.FG1CB.Name = "FG1CB"
        Me.FG1CB.Size = New System.Drawing.Size(122, 17)
        Me.FG1CB.TabIndex = 372
        Me.FG1CB.Text = "Förhandsgranskning"
        Me.FG1CB.UseVisualStyleBackColor = True
        '
        'StatusCB
        '
        Me.StatusCB.FormattingEnabled = True
        Me.StatusCB.Items.AddRange(New Object() {"Aktiv", "Inaktiv"})
        Me.StatusCB.Location = New System.Drawing.Point(660, 87)
        Me.StatusCB.Name = "StatusCB"
        Me.StatusCB.Size = New System.Drawing.Size(126, 21)
        Me.StatusCB.TabIndex = 373
        Me.StatusCB.Text = "Aktiv"
        Me.StatusCB.Visible = False
        '
        'SatsinfoGB
        '
        Me.SatsinfoGB.Controls.Add(Me.EMBTotL)
        Me.SatsinfoGB.Controls.Add(Me.EMB2SumL)
        Me.SatsinfoGB.Controls.Add(Me.EMB1SumL)
        Me.SatsinfoGB.Controls.Add(Me.Label15)
        Me.SatsinfoGB.Controls.Add(Me.LagerUppCB)
        Me.SatsinfoGB.Controls.Add(Me.Label11)
        Me.SatsinfoGB.Controls.Add(Me.Label10)
        Me.SatsinfoGB.Controls.Add(Me.Label9)
        Me.SatsinfoGB.Controls.Add(Me.Embtol2TB)
        Me.SatsinfoGB.Controls.Add(Me.Embtol1TB)
        Me.SatsinfoGB.Controls.Add(Me.Embvikt2tb)
        Me.SatsinfoGB.Controls.Add(Me.Embvikt1tb)
        Me.SatsinfoGB.Controls.Add(Me.EmbAntal2TB)
        Me.SatsinfoGB.Controls.Add(Me.EmbAntal1TB)
        Me.SatsinfoGB.Controls.Add(Me.Embtext2TB)
        Me.SatsinfoGB.Controls.Add(Me.Embtext1TB)
        Me.SatsinfoGB.Controls.Add(Me.Emb2CB)
        Me.SatsinfoGB.Controls.Add(Me.Emb1CB)
        Me.SatsinfoGB.Location = New System.Drawing.Point(9, 551)
        Me.SatsinfoGB.Name = "SatsinfoGB"
        Me.SatsinfoGB.Size = New System.Drawing.Size(814, 115)
        Me.SatsinfoGB.TabIndex = 375
        Me.SatsinfoGB.TabStop = False
        Me.SatsinfoGB.Text = "Sats info"
        Me.SatsinfoGB.Visible = False
        '
        'EMBTotL
        '
        Me.EMBTotL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EMBTotL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EMBTotL.Location = New System.Drawing.Point(737, 92)
        Me.EMBTotL.Name = "EMBTotL"
        Me.EMBTotL.Size = New System.Drawing.Size(61, 20)
        Me.EMBTotL.TabIndex = 409
        Me.EMBTotL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EMB2SumL
        '
        Me.EMB2SumL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EMB2SumL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EMB2SumL.Location = New System.Drawing.Point(737, 67)
        Me.EMB2SumL.Name = "EMB2SumL"
        Me.EMB2SumL.Size = New System.Drawing.Size(61, 20)
        Me.EMB2SumL.TabIndex = 408
        Me.EMB2SumL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EMB1SumL
        '
        Me.EMB1SumL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EMB1SumL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EMB1SumL.Location = New System.Drawing.Point(737, 41)
        Me.EMB1SumL.Name = "EMB1SumL"
        Me.EMB1SumL.Size = New System.Drawing.Size(61, 20)
        Me.EMB1SumL.TabIndex = 407
        Me.EMB1SumL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(532, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 12)
        Me.Label15.TabIndex = 406
        Me.Label15.Text = "Enter"
        '
        'LagerUppCB
        '
        Me.LagerUppCB.AutoSize = True
        Me.LagerUppCB.Checked = True
        Me.LagerUppCB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LagerUppCB.Location = New System.Drawing.Point(23, 19)
        Me.LagerUppCB.Name = "LagerUppCB"
        Me.LagerUppCB.Size = New System.Drawing.Size(109, 17)
        Me.LagerUppCB.TabIndex = 375
        Me.LagerUppCB.Text = "Lageruppdatering"
        Me.LagerUppCB.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(666, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 14)
        Me.Label11.TabIndex = 374
        Me.Label11.Text = "Tolerans gr"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(595, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 14)
        Me.Label10.TabIndex = 373
        Me.Label10.Text = "Vikt i Kg"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(499, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 14)
        Me.Label9.TabIndex = 372
        Me.Label9.Text = "Antal"
        '
        'Embtol2TB
        '
        Me.Embtol2TB.Location = New System.Drawing.Point(651, 68)
        Me.Embtol2TB.Name = "Embtol2TB"
        Me.Embtol2TB.Size = New System.Drawing.Size(80, 20)
        Me.Embtol2TB.TabIndex = 371
        '
        'Embtol1TB
        '
        Me.Embtol1TB.Location = New System.Drawing.Point(651, 42)
        Me.Embtol1TB.Name = "Embtol1TB"
        Me.Embtol1TB.Size = New System.Drawing.Size(80, 20)
        Me.Embtol1TB.TabIndex = 370
        '
        'Embvikt2tb
        '
        Me.Embvikt2tb.Location = New System.Drawing.Point(565, 69)
        Me.Embvikt2tb.Name = "Embvikt2tb"
        Me.Embvikt2tb.Size = New System.Drawing.Size(80, 20)
        Me.Embvikt2tb.TabIndex = 369
        Me.Embvikt2tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Embvikt1tb
        '
        Me.Embvikt1tb.Location = New System.Drawing.Point(565, 43)
        Me.Embvikt1tb.Name = "Embvikt1tb"
        Me.Embvikt1tb.Size = New System.Drawing.Size(80, 20)
        Me.Embvikt1tb.TabIndex = 368
        Me.Embvikt1tb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EmbAntal2TB
        '
        Me.EmbAntal2TB.Location = New System.Drawing.Point(479, 69)
        Me.EmbAntal2TB.Name = "EmbAntal2TB"
        Me.EmbAntal2TB.Size = New System.Drawing.Size(80, 20)
        Me.EmbAntal2TB.TabIndex = 367
        Me.EmbAntal2TB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EmbAntal1TB
        '
        Me.EmbAntal1TB.Location = New System.Drawing.Point(479, 43)
        Me.EmbAntal1TB.Name = "EmbAntal1TB"
        Me.EmbAntal1TB.Size = New System.Drawing.Size(80, 20)
        Me.EmbAntal1TB.TabIndex = 366
        Me.EmbAntal1TB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Embtext2TB
        '
        Me.Embtext2TB.Location = New System.Drawing.Point(264, 71)
        Me.Embtext2TB.Name = "Embtext2TB"
        Me.Embtext2TB.Size = New System.Drawing.Size(209, 20)
        Me.Embtext2TB.TabIndex = 365
        '
        'Embtext1TB
        '
        Me.Embtext1TB.Location = New System.Drawing.Point(264, 43)
        Me.Embtext1TB.Name = "Embtext1TB"
        Me.Embtext1TB.Size = New System.Drawing.Size(209, 20)
        Me.Embtext1TB.TabIndex = 364
        '
        'Emb2CB
        '
        Me.Emb2CB.FormattingEnabled = True
        Me.Emb2CB.Location = New System.Drawing.Point(19, 70)
        Me.Emb2CB.Name = "Emb2CB"
        Me.Emb2CB.Size = New System.Drawing.Size(239, 21)
        Me.Emb2CB.TabIndex = 363
        Me.Emb2CB.Text = "Välj förpackning"
        '
        'Emb1CB
        '
        Me.Emb1CB.FormattingEnabled = True
        Me.Emb1CB.Location = New System.Drawing.Point(19, 44)
        Me.Emb1CB.Name = "Emb1CB"
        Me.Emb1CB.Size = New System.Drawing.Size(239, 21)
        Me.Emb1CB.TabIndex = 362
        Me.Emb1CB.Text = "Välj förpackning"
        '
        'SatsViktTB
        '
        Me.SatsViktTB.Location = New System.Drawing.Point(633, 525)
        Me.SatsViktTB.Name = "SatsViktTB"
        Me.SatsViktTB.Size = New System.Drawing.Size(79, 20)
        Me.SatsViktTB.TabIndex = 323
        Me.SatsViktTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OnskSatsviktL
        '
        Me.OnskSatsviktL.AutoSize = True
        Me.OnskSatsviktL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OnskSatsviktL.Location = New System.Drawing.Point(629, 508)
        Me.OnskSatsviktL.Name = "OnskSatsviktL"
        Me.OnskSatsviktL.Size = New System.Drawing.Size(81, 14)
        Me.OnskSatsviktL.TabIndex = 340
        Me.OnskSatsviktL.Text = "Önskat satsvikt"
        '
        'ExtraMangdTB
        '
        Me.ExtraMangdTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraMangdTB.Location = New System.Drawing.Point(131, 468)
        Me.ExtraMangdTB.Name = "ExtraMangdTB"
        Me.ExtraMangdTB.Size = New System.Drawing.Size(79, 20)
        Me.ExtraMangdTB.TabIndex = 359
        Me.ExtraMangdTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(58, 471)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 14)
        Me.Label13.TabIndex = 360
        Me.Label13.Text = "Extra mängd"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(718, 528)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 12)
        Me.Label6.TabIndex = 405
        Me.Label6.Text = "Enter"
        '
        'AnmarkningLL
        '
        Me.AnmarkningLL.AutoSize = True
        Me.AnmarkningLL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnmarkningLL.Location = New System.Drawing.Point(665, 209)
        Me.AnmarkningLL.Name = "AnmarkningLL"
        Me.AnmarkningLL.Size = New System.Drawing.Size(75, 14)
        Me.AnmarkningLL.TabIndex = 407
        Me.AnmarkningLL.Text = "Anmärkning"
        '
        'AnmarkningTB
        '
        Me.AnmarkningTB.Location = New System.Drawing.Point(667, 226)
        Me.AnmarkningTB.Multiline = True
        Me.AnmarkningTB.Name = "AnmarkningTB"
        Me.AnmarkningTB.Size = New System.Drawing.Size(293, 105)
        Me.AnmarkningTB.TabIndex = 409
        '
        'RaderaSatsB
        '
        Me.RaderaSatsB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RaderaSatsB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaderaSatsB.ForeColor = System.Drawing.Color.Maroon
        Me.RaderaSatsB.Location = New System.Drawing.Point(784, 488)
        Me.RaderaSatsB.Name = "RaderaSatsB"
        Me.RaderaSatsB.Size = New System.Drawing.Size(101, 25)
        Me.RaderaSatsB.TabIndex = 410
        Me.RaderaSatsB.Text = "Radera sats"
        Me.RaderaSatsB.UseVisualStyleBackColor = True
        Me.RaderaSatsB.Visible = False
        '
        'ProdnrL
        '
        Me.ProdnrL.AutoSize = True
        Me.ProdnrL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdnrL.Location = New System.Drawing.Point(39, 23)
        Me.ProdnrL.Name = "ProdnrL"
        Me.ProdnrL.Size = New System.Drawing.Size(39, 14)
        Me.ProdnrL.TabIndex = 412
        Me.ProdnrL.Text = "Prodnr"
        Me.ProdnrL.Visible = False
        '
        'ProdnrTB
        '
        Me.ProdnrTB.Location = New System.Drawing.Point(19, 37)
        Me.ProdnrTB.Name = "ProdnrTB"
        Me.ProdnrTB.Size = New System.Drawing.Size(85, 20)
        Me.ProdnrTB.TabIndex = 411
        Me.ProdnrTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProdnrTB.Visible = False
        '
        'ProdnrEnterL
        '
        Me.ProdnrEnterL.AutoSize = True
        Me.ProdnrEnterL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ProdnrEnterL.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProdnrEnterL.Location = New System.Drawing.Point(110, 41)
        Me.ProdnrEnterL.Name = "ProdnrEnterL"
        Me.ProdnrEnterL.Size = New System.Drawing.Size(27, 12)
        Me.ProdnrEnterL.TabIndex = 413
        Me.ProdnrEnterL.Text = "Enter"
        Me.ProdnrEnterL.Visible = False
        '
        'RKodTB
        '
        Me.RKodTB.Location = New System.Drawing.Point(273, 87)
        Me.RKodTB.Name = "RKodTB"
        Me.RKodTB.Size = New System.Drawing.Size(219, 20)
        Me.RKodTB.TabIndex = 414
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(233, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(26, 14)
        Me.Label16.TabIndex = 415
        Me.Label16.Text = "Kod"
        '
        'RecepthanteringF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Wheat
        Me.ClientSize = New System.Drawing.Size(1004, 733)
        Me.Controls.Add(Me.RKodTB)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ProdnrEnterL)
        Me.Controls.Add(Me.ProdnrL)
        Me.Controls.Add(Me.ProdnrTB)
        Me.Controls.Add(Me.RaderaSatsB)
        Me.Controls.Add(Me.AnmarkningTB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SatsinfoGB)
        Me.Controls.Add(Me.StatusCB)
        Me.Controls.Add(Me.FG1CB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NastasatsnrL)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.RVersionL)
        Me.Controls.Add(Me.ColL)
        Me.Controls.Add(Me.rrl)
        Me.Controls.Add(Me.rmaxl)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ExtraMangdTB)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.SatsviktL)
        Me.Controls.Add(Me.SatsviktLL)
        Me.Controls.Add(Me.OnskSatsviktL)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RaderaReceptB)
        Me.Controls.Add(Me.SparaReceptB)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Recept100B)
        Me.Controls.Add(Me.FargkodCB)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ReceptViktL)
        Me.Controls.Add(Me.ReceptkodCB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ReceptnamnTB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.RegLageGB)
        Me.Controls.Add(Me.SatsViktTB)
        Me.Controls.Add(Me.Spara)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Huvud)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.AnmarkningLL)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "RecepthanteringF"
        Me.Text = "Recepthantering"
        Me.RegLageGB.ResumeLayout(False)
        Me.RegLageGB.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ver.ResumeLayout(False)
        Me.Ver.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SatsinfoGB.ResumeLayout(False)
        Me.SatsinfoGB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
