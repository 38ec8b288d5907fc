<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OmtappningsOrderF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OmtappningsOrderF))
        Me.ReceptkodCB = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Huvud = New System.Windows.Forms.Button()
        Me.Ver = New System.Windows.Forms.GroupBox()
        Me.Gnamn = New System.Windows.Forms.Label()
        Me.KlientIdl = New System.Windows.Forms.Label()
        Me.odbcsource = New System.Windows.Forms.Label()
        Me.databas = New System.Windows.Forms.Label()
        Me.datum = New System.Windows.Forms.Label()
        Me.Versionl = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AntalTB = New System.Windows.Forms.TextBox()
        Me.FG1CB = New System.Windows.Forms.CheckBox()
        Me.UtskriftB = New System.Windows.Forms.Button()
        Me.AvslutaK = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ReceptnamnL = New System.Windows.Forms.Label()
        Me.FrEmballageCB = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ViktTB = New System.Windows.Forms.TextBox()
        Me.SpecViktCB = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OvrigtTB = New System.Windows.Forms.TextBox()
        Me.EjStandardCB = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.HViktTB = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HardareTB = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SynonymTB = New System.Windows.Forms.TextBox()
        Me.Synnamnl = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ToleransTB = New System.Windows.Forms.TextBox()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.EmballageregisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SynonymregisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmbB = New System.Windows.Forms.Button()
        Me.EMBTB = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Ver.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReceptkodCB
        '
        Me.ReceptkodCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceptkodCB.FormattingEnabled = True
        Me.ReceptkodCB.Location = New System.Drawing.Point(94, 74)
        Me.ReceptkodCB.Name = "ReceptkodCB"
        Me.ReceptkodCB.Size = New System.Drawing.Size(407, 21)
        Me.ReceptkodCB.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 14)
        Me.Label1.TabIndex = 332
        Me.Label1.Text = "Receptkod"
        '
        'Huvud
        '
        Me.Huvud.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Huvud.ForeColor = System.Drawing.Color.Maroon
        Me.Huvud.Location = New System.Drawing.Point(255, 12)
        Me.Huvud.Name = "Huvud"
        Me.Huvud.Size = New System.Drawing.Size(474, 36)
        Me.Huvud.TabIndex = 331
        Me.Huvud.Text = "Recepthantering"
        Me.Huvud.UseVisualStyleBackColor = True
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
        Me.Ver.Location = New System.Drawing.Point(12, 488)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(197, 73)
        Me.Ver.TabIndex = 334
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
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(56, 175)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 14)
        Me.Label13.TabIndex = 362
        Me.Label13.Text = "Antal"
        '
        'AntalTB
        '
        Me.AntalTB.Location = New System.Drawing.Point(94, 175)
        Me.AntalTB.Name = "AntalTB"
        Me.AntalTB.Size = New System.Drawing.Size(79, 20)
        Me.AntalTB.TabIndex = 361
        Me.AntalTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FG1CB
        '
        Me.FG1CB.AutoSize = True
        Me.FG1CB.Checked = True
        Me.FG1CB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FG1CB.Location = New System.Drawing.Point(847, 468)
        Me.FG1CB.Name = "FG1CB"
        Me.FG1CB.Size = New System.Drawing.Size(122, 17)
        Me.FG1CB.TabIndex = 375
        Me.FG1CB.Text = "Förhandsgranskning"
        Me.FG1CB.UseVisualStyleBackColor = True
        '
        'UtskriftB
        '
        Me.UtskriftB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtskriftB.ForeColor = System.Drawing.Color.Maroon
        Me.UtskriftB.Location = New System.Drawing.Point(856, 493)
        Me.UtskriftB.Name = "UtskriftB"
        Me.UtskriftB.Size = New System.Drawing.Size(95, 25)
        Me.UtskriftB.TabIndex = 374
        Me.UtskriftB.Text = "Utskrift"
        Me.UtskriftB.UseVisualStyleBackColor = True
        '
        'AvslutaK
        '
        Me.AvslutaK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvslutaK.ForeColor = System.Drawing.Color.Maroon
        Me.AvslutaK.Location = New System.Drawing.Point(856, 538)
        Me.AvslutaK.Name = "AvslutaK"
        Me.AvslutaK.Size = New System.Drawing.Size(98, 25)
        Me.AvslutaK.TabIndex = 373
        Me.AvslutaK.Text = "Avsluta"
        Me.AvslutaK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(54, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 14)
        Me.Label2.TabIndex = 376
        Me.Label2.Text = "Namn"
        '
        'ReceptnamnL
        '
        Me.ReceptnamnL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ReceptnamnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceptnamnL.Location = New System.Drawing.Point(94, 104)
        Me.ReceptnamnL.Name = "ReceptnamnL"
        Me.ReceptnamnL.Size = New System.Drawing.Size(274, 20)
        Me.ReceptnamnL.TabIndex = 377
        Me.ReceptnamnL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrEmballageCB
        '
        Me.FrEmballageCB.FormattingEnabled = True
        Me.FrEmballageCB.Location = New System.Drawing.Point(95, 139)
        Me.FrEmballageCB.Name = "FrEmballageCB"
        Me.FrEmballageCB.Size = New System.Drawing.Size(274, 21)
        Me.FrEmballageCB.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 14)
        Me.Label3.TabIndex = 378
        Me.Label3.Text = "Omtappas  från"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 381
        Me.Label4.Text = "Vikt"
        '
        'ViktTB
        '
        Me.ViktTB.Location = New System.Drawing.Point(94, 212)
        Me.ViktTB.Name = "ViktTB"
        Me.ViktTB.Size = New System.Drawing.Size(79, 20)
        Me.ViktTB.TabIndex = 380
        Me.ViktTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SpecViktCB
        '
        Me.SpecViktCB.AutoSize = True
        Me.SpecViktCB.Location = New System.Drawing.Point(94, 247)
        Me.SpecViktCB.Name = "SpecViktCB"
        Me.SpecViktCB.Size = New System.Drawing.Size(78, 17)
        Me.SpecViktCB.TabIndex = 382
        Me.SpecViktCB.Text = "Specialvikt"
        Me.SpecViktCB.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 14)
        Me.Label5.TabIndex = 383
        Me.Label5.Text = "Emballage"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(52, 324)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 14)
        Me.Label6.TabIndex = 386
        Me.Label6.Text = "Övrigt"
        '
        'OvrigtTB
        '
        Me.OvrigtTB.Location = New System.Drawing.Point(94, 321)
        Me.OvrigtTB.Name = "OvrigtTB"
        Me.OvrigtTB.Size = New System.Drawing.Size(274, 20)
        Me.OvrigtTB.TabIndex = 385
        '
        'EjStandardCB
        '
        Me.EjStandardCB.AutoSize = True
        Me.EjStandardCB.Location = New System.Drawing.Point(95, 357)
        Me.EjStandardCB.Name = "EjStandardCB"
        Me.EjStandardCB.Size = New System.Drawing.Size(108, 17)
        Me.EjStandardCB.TabIndex = 387
        Me.EjStandardCB.Text = "Ej standardetikett"
        Me.EjStandardCB.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(57, 426)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 14)
        Me.Label7.TabIndex = 391
        Me.Label7.Text = "Vikt"
        '
        'HViktTB
        '
        Me.HViktTB.Location = New System.Drawing.Point(95, 426)
        Me.HViktTB.Name = "HViktTB"
        Me.HViktTB.Size = New System.Drawing.Size(60, 20)
        Me.HViktTB.TabIndex = 390
        Me.HViktTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(43, 392)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 14)
        Me.Label8.TabIndex = 389
        Me.Label8.Text = "Härdare"
        '
        'HardareTB
        '
        Me.HardareTB.Location = New System.Drawing.Point(95, 389)
        Me.HardareTB.Name = "HardareTB"
        Me.HardareTB.Size = New System.Drawing.Size(273, 20)
        Me.HardareTB.TabIndex = 388
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(161, 429)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 14)
        Me.Label9.TabIndex = 392
        Me.Label9.Text = "kilo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(507, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 14)
        Me.Label10.TabIndex = 394
        Me.Label10.Text = "Produkt synonym (prod. nr.)"
        '
        'SynonymTB
        '
        Me.SynonymTB.Location = New System.Drawing.Point(654, 74)
        Me.SynonymTB.Name = "SynonymTB"
        Me.SynonymTB.Size = New System.Drawing.Size(114, 20)
        Me.SynonymTB.TabIndex = 393
        Me.SynonymTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Synnamnl
        '
        Me.Synnamnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Synnamnl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Synnamnl.Location = New System.Drawing.Point(654, 108)
        Me.Synnamnl.Name = "Synnamnl"
        Me.Synnamnl.Size = New System.Drawing.Size(274, 20)
        Me.Synnamnl.TabIndex = 397
        Me.Synnamnl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(614, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 14)
        Me.Label12.TabIndex = 396
        Me.Label12.Text = "Namn"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(374, 215)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 14)
        Me.Label14.TabIndex = 400
        Me.Label14.Text = "gram"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(252, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 14)
        Me.Label15.TabIndex = 399
        Me.Label15.Text = "KG     +/-"
        '
        'ToleransTB
        '
        Me.ToleransTB.Location = New System.Drawing.Point(308, 212)
        Me.ToleransTB.Name = "ToleransTB"
        Me.ToleransTB.Size = New System.Drawing.Size(60, 20)
        Me.ToleransTB.TabIndex = 398
        Me.ToleransTB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmballageregisterToolStripMenuItem, Me.SynonymregisterToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(992, 24)
        Me.MenuStrip1.TabIndex = 401
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EmballageregisterToolStripMenuItem
        '
        Me.EmballageregisterToolStripMenuItem.Name = "EmballageregisterToolStripMenuItem"
        Me.EmballageregisterToolStripMenuItem.Size = New System.Drawing.Size(113, 20)
        Me.EmballageregisterToolStripMenuItem.Text = "Emballageregister"
        '
        'SynonymregisterToolStripMenuItem
        '
        Me.SynonymregisterToolStripMenuItem.Name = "SynonymregisterToolStripMenuItem"
        Me.SynonymregisterToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.SynonymregisterToolStripMenuItem.Text = "Synonymregister"
        '
        'EmbB
        '
        Me.EmbB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmbB.ForeColor = System.Drawing.Color.Maroon
        Me.EmbB.Location = New System.Drawing.Point(316, 279)
        Me.EmbB.Name = "EmbB"
        Me.EmbB.Size = New System.Drawing.Size(52, 31)
        Me.EmbB.TabIndex = 402
        Me.EmbB.Text = "Välj "
        Me.EmbB.UseVisualStyleBackColor = True
        '
        'EMBTB
        '
        Me.EMBTB.Location = New System.Drawing.Point(95, 286)
        Me.EMBTB.Name = "EMBTB"
        Me.EMBTB.Size = New System.Drawing.Size(223, 20)
        Me.EMBTB.TabIndex = 403
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(774, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 12)
        Me.Label11.TabIndex = 404
        Me.Label11.Text = "Enter"
        '
        'OmtappningsOrderF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 575)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.EMBTB)
        Me.Controls.Add(Me.EmbB)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.ToleransTB)
        Me.Controls.Add(Me.Synnamnl)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.SynonymTB)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.HViktTB)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.HardareTB)
        Me.Controls.Add(Me.EjStandardCB)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.OvrigtTB)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SpecViktCB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ViktTB)
        Me.Controls.Add(Me.FrEmballageCB)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ReceptnamnL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FG1CB)
        Me.Controls.Add(Me.UtskriftB)
        Me.Controls.Add(Me.AvslutaK)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.AntalTB)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.ReceptkodCB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Huvud)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "OmtappningsOrderF"
        Me.Text = "Omtappningorder"
        Me.Ver.ResumeLayout(False)
        Me.Ver.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ReceptkodCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Huvud As System.Windows.Forms.Button
    Friend WithEvents Ver As System.Windows.Forms.GroupBox
    Friend WithEvents Gnamn As System.Windows.Forms.Label
    Friend WithEvents KlientIdl As System.Windows.Forms.Label
    Friend WithEvents odbcsource As System.Windows.Forms.Label
    Friend WithEvents databas As System.Windows.Forms.Label
    Friend WithEvents datum As System.Windows.Forms.Label
    Friend WithEvents Versionl As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents AntalTB As System.Windows.Forms.TextBox
    Friend WithEvents FG1CB As System.Windows.Forms.CheckBox
    Friend WithEvents UtskriftB As System.Windows.Forms.Button
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReceptnamnL As System.Windows.Forms.Label
    Friend WithEvents FrEmballageCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ViktTB As System.Windows.Forms.TextBox
    Friend WithEvents SpecViktCB As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OvrigtTB As System.Windows.Forms.TextBox
    Friend WithEvents EjStandardCB As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents HViktTB As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HardareTB As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SynonymTB As System.Windows.Forms.TextBox
    Friend WithEvents Synnamnl As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ToleransTB As System.Windows.Forms.TextBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents EmballageregisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmbB As System.Windows.Forms.Button
    Friend WithEvents EMBTB As System.Windows.Forms.TextBox
    Friend WithEvents SynonymregisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
