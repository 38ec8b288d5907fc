' Lets a user choose a recipe code, fills in that recipe's details and its synonym product, and
' prints a one-page order form from what the form's controls hold. Load fills the recipe-code list
' from the Recept database and the packaging list from products of type EMB in the NMny database.
' Picking a code runs getrecept, which stores the recipe's fields in shared variables, then
' getsynonym, which writes SynonymTB and so sets off the product-name lookup in its TextChanged
' handler. The print button sends PrintDocument1 to a preview or to the printer, and PrintPage
' draws boxes, text taken from the controls and blank signature lines.
Imports System.Data.Odbc

Public Class OmtappningsOrderF
    ''' <summary>
    ''' Set to "Batch" at the start of each print or preview.
    ''' </summary>
    Dim utsktyp As String


    ''' <summary>
    ''' Centres the form, fills the header labels from shared settings and loads both lists before
    ''' the prompt text goes into the recipe box.
    ''' </summary>
    Private Sub OmtappningsOrderF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screenRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Half the free height minus half the form height puts the form in the middle. For
        ' example, a working area 1040 high and a form 400 high give 520 - 200 = 320. The Double
        ' result is converted back to Integer.
        Me.Top = screenRectangle.Height / 2 - Me.Height / 2
        Me.Left = screenRectangle.Width / 2 - Me.Width / 2
        Ver.Text = "Version: " & vernr
        Huvud.Text = Prognamn & " - Omtappningsorder"
        datum.Text = today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & databasnamn
        Gnamn.Text = Firmanamn
        hamptainnerecept()
        hamptaemballagetyper()
        ReceptkodCB.Text = "Välj receptkod"

    End Sub

    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Close()
    End Sub

    ''' <summary>
    ''' Opens its own connection to the Recept database for this one query and fills ReceptkodCB, so
    ''' codes added later show only after the form is loaded again.
    ''' </summary>
    Sub hamptainnerecept()
        Dim cn As Odbc.OdbcConnection
        Dim SQLstring As String
        Dim kod As String
        Dim connstring As String = "DSN=" & odbcsourcer & "; Database=Recept;Uid=v2000;Pwd=" & odbclosen
        cn = New Odbc.OdbcConnection(connstring)
        cn.Open()
        ' DISTINCT applies to all three columns, so a receptnr whose rows differ in name or status
        ' comes more than once. The loop adds each code once.
        SQLstring = "SELECT distinct receptnr, receptnamn, status FROM recept"
        SQLstring = SQLstring & " order by receptnr"
        Dim cm As OdbcCommand = New OdbcCommand(SQLstring, cn)
        ' With CloseConnection, closing the reader would also close cn. Here cn.Close below ends
        ' the connection instead.
        Dim reader As OdbcDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
        ' An empty result leaves the list empty.
        If reader.HasRows = False Then
        Else
            Do While reader.Read()
                ' The Contains check below compares this converted value, so two raw values that
                ' convert to the same string give one entry.
                kod = nullhantering(reader("receptnr"), "S")
                If Not ReceptkodCB.Items.Contains(kod) Then ReceptkodCB.Items.Add(kod)
            Loop
        End If
        cn.Close()
    End Sub


    ''' <summary>
    ''' Draws the whole order on one page. On a printer page Graphics measures in hundredths of an
    ''' inch by default, so the header frame spans 7.4 inches. Text fields are read from the form's
    ''' controls at the moment the page is drawn.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim radavst As Integer
        ' Only the value 70 set further down is used, as the y position of the first heading.
        radavst = 8

        Dim Point1 As Point
        Dim Point2 As Point

        Dim startX As Integer
        Dim startY As Integer
        ' Each box below is drawn as four lines from its corner (startX, startY), bredd wide and
        ' hojd high.
        Dim hojd As Integer
        Dim bredd As Integer

        Dim FrPoint As Point
        Dim ToPoint As Point

        ' The logo is read from the sokvag folder each time a page is drawn. If the file is
        ' missing, FromFile throws and the page is not drawn. Disposing the image releases the
        ' file lock that FromFile holds.
        Dim myImage As Image = Image.FromFile(sokvag & "NMlogo.jpg")
        e.Graphics.DrawImage(myImage, 40, 40)
        myImage.Dispose()
        'sidhuvud
        startX = 40
        startY = 40
        hojd = 150
        bredd = 740

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)
        radavst = 70
        e.Graphics.DrawString("EXEMPEL KEMI", XLargeFontB, BlackFont, 96, radavst)
        e.Graphics.DrawString("OMTAPPNINGSORDER", XXLargeFontB, BlackFont, 240, 132)
        e.Graphics.DrawString("Batch:__________", LargeFontB, BlackFont, 410, 70)
        e.Graphics.DrawString("Datum: " & today, LargeFontB, BlackFont, 500, 200)
        e.Graphics.DrawString("1995:5", SmallFontR, BlackFont, 670, 74)

        ' This 410 by 56 box at (230,124) frames the title drawn at (240,132).
        startX = 230
        startY = 124
        hojd = 56
        bredd = 410

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        ' This box at (390,68) ends at x = 630 and frames the batch field drawn at (410,70).
        startX = 390
        startY = 68
        hojd = 36
        bredd = 240

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        ' This 60 by 26 box at (659,68) frames the short text drawn at (670,74).
        startX = 659
        startY = 68
        hojd = 26
        bredd = 60

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)


        ' The recipe name comes from ReceptnamnL, which ReceptkodCB_SelectedIndexChanged fills.
        ' The source line joins the synonym product name with the chosen packaging text.
        e.Graphics.DrawString(ReceptnamnL.Text, LargeFontB, BlackFont, 40, 220)
        e.Graphics.DrawString("Produktnamn + nummer", OrdFontB, BlackFont, 40, 244)
        e.Graphics.DrawString("Omtappas från: " & Synnamnl.Text & " i " & FrEmballageCB.Text, LargeFontB, BlackFont, 40, 280)
        e.Graphics.DrawString("Produktnamn + nummer", OrdFontB, BlackFont, 40, 304)

        ' This box reaches from y = 334 to 514 and encloses both signature captions at x = 520,
        ' from y = 350 to 460.
        startX = 500
        startY = 334
        hojd = 180
        bredd = 250

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)


        ' The count is printed exactly as typed, with no numeric check.
        e.Graphics.DrawString("Antal: " & AntalTB.Text & " stycken ", LargeFontB, BlackFont, 40, 340)
        e.Graphics.DrawString("Utskriven och", OrdFontB, BlackFont, 520, 350)
        e.Graphics.DrawString("granskad av: __________", OrdFontB, BlackFont, 520, 370)
        ' "###0.0##" keeps one to three decimals: 3 prints "3.0", 12.5 prints "12.5" and 1.23456
        ' prints "1.235". An empty or non-numeric weight and the tolerance are printed exactly as
        ' typed.
        e.Graphics.DrawString("Vikt: " & If(IsNumeric(ViktTB.Text), Format(CDbl(ViktTB.Text), "###0.0##"), ViktTB.Text) & " kg  +/-" & ToleransTB.Text & " gram", LargeFontB, BlackFont, 40, 400)
        e.Graphics.DrawString("Omtappas av: __________", OrdFontB, BlackFont, 520, 460)

        ' This 30 by 30 square at (40,434) is a tick box. The X at (42,434) lands inside it only
        ' when SpecViktCB is checked, and the caption starts at x = 76, just right of the box edge
        ' at 70.
        startX = 40
        startY = 434

        hojd = 30
        bredd = 30

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        e.Graphics.DrawString("Specialvikt", LargeFontB, BlackFont, 76, 434)
        If SpecViktCB.Checked = True Then
            e.Graphics.DrawString("X", LargeFontB, BlackFont, 42, 434)
        End If

        e.Graphics.DrawString("Emballage: " & EMBTB.Text, LargeFontB, BlackFont, 40, 464)
        e.Graphics.DrawString("Övrigt:" & OvrigtTB.Text, LargeFontB, BlackFont, 40, 530)
        ' This second tick box at (40,570) belongs to EjStandardCB.
        startX = 40
        startY = 570

        hojd = 30
        bredd = 30

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        ' The hardener and its weight are printed from HardareTB and HViktTB whether or not the
        ' box is ticked. Only the X depends on EjStandardCB.
        e.Graphics.DrawString("Ej standardetikett. Härdare " & HardareTB.Text & " skall användas. Vikt: " & HViktTB.Text & " kilo", LargeFontB, BlackFont, 76, 570)
        If EjStandardCB.Checked = True Then
            e.Graphics.DrawString("X", LargeFontB, BlackFont, 42, 570)
        End If

        ' These blank control rows are spaced 60 units apart, from y = 640 to 880, with a
        ' signature field at x = 540 on each.
        e.Graphics.DrawString("Viktkontroll:", LargeFontB, BlackFont, 40, 640)
        e.Graphics.DrawString("____________kg", LargeFontB, BlackFont, 260, 640)
        e.Graphics.DrawString("Sign:_____________", LargeFontB, BlackFont, 540, 640)

        e.Graphics.DrawString("Viktkontroll:", LargeFontB, BlackFont, 40, 700)
        e.Graphics.DrawString("____________kg", LargeFontB, BlackFont, 260, 700)
        e.Graphics.DrawString("Sign:_____________", LargeFontB, BlackFont, 540, 700)

        e.Graphics.DrawString("Etikettkontroll:", LargeFontB, BlackFont, 40, 760)
        e.Graphics.DrawString("Sign:_____________", LargeFontB, BlackFont, 540, 760)

        e.Graphics.DrawString("Nummerkontroll:", LargeFontB, BlackFont, 40, 820)
        e.Graphics.DrawString("Sign:_____________", LargeFontB, BlackFont, 540, 820)

        e.Graphics.DrawString("Batchnummerkontroll K2:", LargeFontB, BlackFont, 40, 880)
        e.Graphics.DrawString("Sign:_____________", LargeFontB, BlackFont, 540, 880)

        e.Graphics.DrawString("SKYDDSINFORMATION", LargeFontB, BlackFont, 40, 940)
        e.Graphics.DrawString("Bas:", LargeFontB, BlackFont, 40, 970)
        e.Graphics.DrawString("Skyddsblad1", LargeFontB, BlackFont, 300, 970)
        e.Graphics.DrawString("Pärm F1", LargeFontB, BlackFont, 540, 970)

        e.Graphics.DrawString("Härdare:", LargeFontB, BlackFont, 40, 1000)
        e.Graphics.DrawString("Skyddsblad2", LargeFontB, BlackFont, 300, 1000)
        e.Graphics.DrawString("Pärm F1", LargeFontB, BlackFont, 540, 1000)

        ' This frame runs from y = 930 to 1050 and encloses the safety rows at 940, 970 and 1000.
        ' The final heading at 1080 sits below it.
        startX = 38
        startY = 930

        hojd = 120
        bredd = 742

        FrPoint = New Point(startX, startY)
        ToPoint = New Point(startX + bredd, startY)

        e.Graphics.DrawLine(blackPen, FrPoint, ToPoint)

        Point1 = New Point(startX, startY + hojd)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX, startY)
        Point2 = New Point(startX, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        Point1 = New Point(startX + bredd, startY)
        Point2 = New Point(startX + bredd, startY + hojd)
        e.Graphics.DrawLine(blackPen, Point1, Point2)

        e.Graphics.DrawString("SLUTKONTROLL:", LargeFontB, BlackFont, 400, 1080)

        ' Setting this to False ends the job after this page, so both preview and print produce
        ' exactly one page.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' When FG1CB is checked the order is shown in a maximised preview. Otherwise one copy goes
    ''' straight to the printer.
    ''' </summary>
    Private Sub UtskriftB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtskriftB.Click
        utsktyp = "Batch"
        If FG1CB.CheckState = CheckState.Checked Then
            ' The preview dialog renders the page by raising PrintPage on PrintDocument1, so it
            ' shows the same drawing that a printout would.
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            ' Copies is reset to 1 before every direct print.
            Me.PrintDocument1.PrinterSettings.Copies = 1
            ' A preview leaves its own print controller on the document; a print goes to the printer
            ' through a standard one.
            Me.PrintDocument1.PrintController = New Printing.StandardPrintController()
            Me.PrintDocument1.Print()
        End If
        nolla()
    End Sub
    Sub nolla()
    End Sub

    Private Sub ReceptkodCB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceptkodCB.LostFocus
    End Sub

    ''' <summary>
    ''' The order matters here. getrecept must fill the shared variables before Rreceptnamn is read,
    ''' and getsynonym writes SynonymTB, whose TextChanged handler then fills Synnamnl.
    ''' </summary>
    Private Sub ReceptkodCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptkodCB.SelectedIndexChanged
        nolla()
        Rreceptnr = ReceptkodCB.Text
        getrecept(Rreceptnr)
        ReceptnamnL.Text = Rreceptnamn
        ' getrecept writes ReceptkodCB.Text row by row. This puts back the code held in Rreceptnr
        ' once all rows are read.
        ReceptkodCB.Text = Rreceptnr
        getsynonym(Rreceptnr)


        ' Moves focus to the next control in tab order, as if the user had pressed Tab.
        SendKeys.Send("{TAB}")


    End Sub

    ''' <summary>
    ''' Reads every row of the recipe in ordning order, and each row overwrites the same shared
    ''' variables, so the last row's values remain. For each row it also looks up the product name
    ''' and balance for that row's Prodnr. It always returns "Yes". The number of rows minus one
    ''' ends up in rr.
    ''' </summary>
    Function getrecept(ByVal receptnr As String)
        Dim i As Integer
        Dim SQLstring As String
        Dim cn As Odbc.OdbcConnection
        Dim connstring As String = "DSN=" & odbcsourcer & "; Database=Recept;Uid=v2000;Pwd=" & odbclosen
        cn = New Odbc.OdbcConnection(connstring)
        cn.Open()
        SQLstring = "SELECT * FROM recept "
        SQLstring = SQLstring & "Where receptnr = ?"
        SQLstring = SQLstring & " order by ordning "
        Dim cm As OdbcCommand = New OdbcCommand(SQLstring, cn)
        ' ODBC binds ? placeholders by position, so the order in which parameters are added
        ' matters, not their names.
        cm.Parameters.AddWithValue("receptnr", receptnr)
        Dim reader As OdbcDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
        i = 1
        getrecept = "Yes"
        Do While reader.Read()
            Rreceptnr = nullhantering(reader("Receptnr"), "S")
            ReceptkodCB.Text = Rreceptnr
            Rreceptnamn = nullhantering(reader("Receptnamn"), "S")
            Rprodnr = nullhantering(reader("Prodnr"), "S")
            ' hamptaprodukt is called with pprodnr already set, and pprodnamn is read afterwards.
            ' Those two shared variables carry the input and the result.
            pprodnr = Rprodnr
            hamptaprodukt("LikaNr")
            Rprodnamn = pprodnamn
            pantal = getproduktsaldo(Rprodnr)
            Rvikt = nullhantering(reader("Vikt"), "T")
            Rstvikt1 = nullhantering(reader("stvikt1"), "T")
            Rextratext = nullhantering(reader("Extratext"), "S")
            Rversion = nullhantering(reader("Version"), "S")
            Rlagertyp = nullhantering(reader("Lagertyp"), "S")
            Rfargkod = nullhantering(reader("Fargkod"), "S")
            Rstatus = nullhantering(reader("Status"), "S")
            RSIkod = nullhantering(reader("SIKod"), "S")
            i = i + 1
        Loop
        reader.Close()
        ' i starts at 1 and goes up once per row, so rr = rows - 1. For example, 3 rows give i = 4
        ' and rr = 2. No rows give rr = -1.
        rr = i - 2


    End Function
    ''' <summary>
    ''' When focus reaches the packaging list, the recipe box shows the loaded code again, replacing
    ''' anything typed over it.
    ''' </summary>
    Private Sub FrEmballageCB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FrEmballageCB.GotFocus
        ReceptkodCB.EndUpdate()
        ReceptkodCB.Text = Rreceptnr
    End Sub
    ''' <summary>
    ''' Fills FrEmballageCB with the names of all products of type EMB, sorted by name. Unlike the
    ''' recipe list there is no duplicate check, so a repeated name appears twice.
    ''' </summary>
    Sub hamptaemballagetyper()
        Dim cn As Odbc.OdbcConnection
        Dim SQLstring As String
        Dim connstring As String = "DSN=" & odbcsourcer & "; Database=NMny;Uid=v2000;Pwd=" & odbclosen
        cn = New Odbc.OdbcConnection(connstring)
        cn.Open()
        SQLstring = "SELECT prodnamn  FROM produktreg"
        SQLstring = SQLstring & " Where produkttyp = 'EMB' "
        SQLstring = SQLstring & " order by prodnamn"
        Dim cm As OdbcCommand = New OdbcCommand(SQLstring, cn)
        Dim reader As OdbcDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
        If reader.HasRows = False Then
        Else
            Do While reader.Read()
                FrEmballageCB.Items.Add(nullhantering(reader("Prodnamn"), "S"))
            Loop
        End If
        cn.Close()
    End Sub

    ''' <summary>
    ''' Takes the Synprodnr of the first matching synonym row only and returns " ". SynonymTB is
    ''' emptied first, so a recipe without a synonym leaves it blank rather than showing the
    ''' previous one.
    ''' </summary>
    Function getsynonym(ByVal kod As String)
        Dim SQLstring As String
        Dim cn As Odbc.OdbcConnection
        Dim connstring As String = "DSN=" & odbcsourcer & "; Database=Recept;Uid=v2000;Pwd=" & odbclosen
        cn = New Odbc.OdbcConnection(connstring)
        cn.Open()
        SQLstring = "SELECT * FROM synonymreg"
        SQLstring = SQLstring & "  where receptnr = ? "
        getsynonym = " "
        Dim cm As OdbcCommand = New OdbcCommand(SQLstring, cn)
        cm.Parameters.AddWithValue("receptnr", kod)
        Dim reader As OdbcDataReader = cm.ExecuteReader(CommandBehavior.CloseConnection)
        SynonymTB.Text = ""
        If reader.HasRows = True Then
            reader.Read()
            SynonymTB.Text = nullhantering(reader("Synprodnr"), "S")
            ' This Close runs only when rows were found. In every case, reader.Close below also
            ' closes the connection through CloseConnection.
            cn.Close()
        End If
        reader.Close()
    End Function

    Private Sub EmballageCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub EmballageregisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmballageregisterToolStripMenuItem.Click
        EmballageF.Show()
    End Sub
    Private Sub EmbB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbB.Click
        ' Hands the current recipe code to the packaging form before showing it.
        EmballageF.ReceptnrTB.Text = Rreceptnr
        EmballageF.Show()
    End Sub
    Private Sub SynonymregisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynonymregisterToolStripMenuItem.Click
        SynonymF.Show()
    End Sub

    ''' <summary>
    ''' Enter repeats the same lookup that TextChanged already runs on each edit.
    ''' </summary>
    Private Sub SynonymTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SynonymTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            pprodnr = SynonymTB.Text
            hamptaprodukt("LikaNr")
            Synnamnl.Text = pprodnamn
        End If

    End Sub


    ''' <summary>
    ''' Runs on every keystroke and whenever getsynonym assigns the box, including when it is set to
    ''' empty. Each time it sets pprodnr, looks the product up and copies pprodnamn into Synnamnl.
    ''' </summary>
    Private Sub SynonymTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SynonymTB.TextChanged
        pprodnr = SynonymTB.Text
        hamptaprodukt("LikaNr")
        Synnamnl.Text = pprodnamn

    End Sub

    Private Sub EMBTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EMBTB.TextChanged

    End Sub

    Private Sub ViktTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViktTB.TextChanged
    End Sub

End Class
