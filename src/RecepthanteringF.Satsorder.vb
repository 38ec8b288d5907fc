' Prints a one-page batch order or recipe sheet from the ingredient grid, saves a printed batch
' order's rows to the Satsark table, and loads a chosen recipe and its packaging choices. Picking
' a recipe in ReceptkodCB fills the form and the packaging lists, and clicking grid rows raises
' rr, the last row index that both printing and saving walk. Spara sets utsktyp, which the page
' handler reads to choose between the recipe and the batch layout; it then previews and, for a
' batch, prints. For a new batch the page handler refreshes the next batch number label, savesats
' stores the rows under that number, and only afterwards is the number taken.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a single page at fixed coordinates: header text, a 32-line ruled grid, ingredient rows
    ''' 0 to rr and a control footer; utsktyp picks the recipe or the batch variant of the weight
    ''' and text columns.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'utskrift för orderhantering
        On Error Resume Next
        Dim Yaxis As Integer = 5

        Yaxis = 8
        e.Graphics.DrawString("EXEMPELBOLAGET", LargeFontB, BlackFont, 40, Yaxis)
        '******************************************************************************************************************************
        'RAD 2
        If utsktyp = "Batch" Then
            ' Reads the next batch number into the label on each page render, preview and print
            ' alike; savesats later saves under this label's text.
            NastasatsnrL.Text = getnummer("Kolla", "Nästa satsnr")
            NastasatsnrL.Refresh()
            ' In batch history mode the combo text names an existing batch, so it is printed as
            ' the batch number instead of the next one.
            If SatsHisRB.Checked = True Then
                e.Graphics.DrawString("Batch nr: " & ReceptkodCB.Text, LargeFontB, BlackFont, 580, Yaxis)
                Yaxis = Yaxis + 20
            Else
                e.Graphics.DrawString("Batch nr: " & NastasatsnrL.Text, LargeFontB, BlackFont, 580, Yaxis)
                Yaxis = Yaxis + 20
            End If

        Else
            e.Graphics.DrawString("Receptutskrift:", LargeFontB, BlackFont, 580, Yaxis)
            Yaxis = Yaxis + 20
        End If

        ' Lands at y 28, since either branch above adds 20 to 8.
        e.Graphics.DrawString("Datum: " & today, SmallFontR, BlackFont, 580, Yaxis)
        'RAD 3
        Yaxis = 60

        e.Graphics.DrawString("Recept ", LargeFontB, BlackFont, 40, Yaxis)
        e.Graphics.DrawString(Rreceptnamn, LargeFontB, BlackFont, 260, Yaxis)
        '******************************************************************************************************************************
        'rREveriSE RAD 
        Yaxis = 126
        e.Graphics.DrawString("Datum ", OrdFontB, BlackFont, 44, Yaxis)
        e.Graphics.DrawString("Kärl", OrdFontB, BlackFont, 252, Yaxis)
        e.Graphics.DrawString("Version:" & RVersionL.Text, OrdFontB, BlackFont, 610, Yaxis)
        'RAD 
        Yaxis = 156
        e.Graphics.DrawString("Uppv. ", OrdFontB, BlackFont, 48, Yaxis)
        e.Graphics.DrawString("Sats", OrdFontB, BlackFont, 122, Yaxis)
        e.Graphics.DrawString("Vikt", OrdFontB, BlackFont, 198, Yaxis)
        e.Graphics.DrawString("Vara", OrdFontB, BlackFont, 252, Yaxis)
        '*****************************************************************************************************************************
        'Övrig information

        e.Graphics.DrawString("Satsvikt: ", OrdFontB, BlackFont, 42, 788)
        ' Recipe sheets show the recipe weight label and batch orders the batch weight label,
        ' drawn at x 160 like the per-row weights.
        If utsktyp = "Recept" Then
            e.Graphics.DrawString(rightpad(ReceptViktL.Text), SmallFontB, BlackFont, 160, 788)
        Else
            e.Graphics.DrawString(rightpad(SatsviktLL.Text), SmallFontB, BlackFont, 160, 788)
        End If

        e.Graphics.DrawString("Övrigt: ", OrdFontB, BlackFont, 252, 788)


        e.Graphics.DrawString("Totalvikt: ", OrdFontB, BlackFont, 42, 818)

        e.Graphics.DrawString("Överskott från föregående tillverkning: ", OrdFontB, BlackFont, 252, 818)
        e.Graphics.DrawString("kg", OrdFontB, BlackFont, 680, 818)

        e.Graphics.DrawString("Datum: ", OrdFontB, BlackFont, 42, 848)
        ' The weight check A, dropped pack A and rest lines appear only when the pack A count is
        ' nonzero; the "T" result of nullhantering is compared as a number here.
        If nullhantering(EmbAntal1TB.Text, "T") <> 0 Then
            e.Graphics.DrawString("Viktkontroll A: ", OrdFontB, BlackFont, 242, 848)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 442, 848)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 652, 848)
        End If

        e.Graphics.DrawString("Godkänd: ", OrdFontB, BlackFont, 42, 878)
        ' Weight check B keys on the pack B count, while the dropped pack B and pack B lines
        ' further down key on the pack B text being longer than two characters.
        If nullhantering(EmbAntal2TB.Text, "T") <> 0 Then
            e.Graphics.DrawString("Viktkontroll B: ", OrdFontB, BlackFont, 242, 878)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 442, 878)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 652, 878)
        End If

        e.Graphics.DrawString("Ej godkänd: ", OrdFontB, BlackFont, 42, 908)
        If nullhantering(EmbAntal1TB.Text, "T") <> 0 Then
            e.Graphics.DrawString("Tappat emb. A: ", OrdFontB, BlackFont, 242, 908)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 442, 908)
        End If

        e.Graphics.DrawString("Delprov:", OrdFontB, BlackFont, 610, 908)
        e.Graphics.DrawString("Godkänd:", OrdFontB, BlackFont, 690, 908)

        e.Graphics.DrawString("Etik.kntr: ", OrdFontB, BlackFont, 42, 938)
        If Len(nullhantering(Embtext2TB.Text, "S")) > 2 Then
            e.Graphics.DrawString("Tappat emb. B: ", OrdFontB, BlackFont, 242, 938)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 442, 938)
        End If


        e.Graphics.DrawString("Nr.kntr: ", OrdFontB, BlackFont, 42, 968)
        If nullhantering(EmbAntal1TB.Text, "T") <> 0 Then
            e.Graphics.DrawString("Rest: ", OrdFontB, BlackFont, 242, 968)
            e.Graphics.DrawString("kg  Sign: ", SmallFontB, BlackFont, 442, 968)

            e.Graphics.DrawString("Emb.A:      " & EmbAntal1TB.Text, OrdFontB, BlackFont, 42, 998)
            ' The format keeps one to three decimals, so 2.5 prints as 2.5 and 0.1234 as 0.123,
            ' with the culture's decimal sign.
            e.Graphics.DrawString("x   " & Format(CDbl(Embvikt1tb.Text), "###0.0##"), OrdFontB, BlackFont, 220, 998)
            e.Graphics.DrawString("+/-  " & Embtol1TB.Text & "g   ", OrdFontB, BlackFont, 296, 998)
            e.Graphics.DrawString(Embtext1TB.Text, OrdFontB, BlackFont, 402, 998)
        End If
        If Len(nullhantering(Embtext2TB.Text, "S")) > 2 Then
            e.Graphics.DrawString("Emb.B:      " & EmbAntal2TB.Text, OrdFontB, BlackFont, 42, 1028)
            e.Graphics.DrawString("x   " & Format(CDbl(Embvikt2tb.Text), "###0.0##"), OrdFontB, BlackFont, 220, 1028)
            e.Graphics.DrawString("+/-  " & Embtol2TB.Text & "g   ", OrdFontB, BlackFont, 296, 1028)
            e.Graphics.DrawString(Embtext2TB.Text, OrdFontB, BlackFont, 402, 1028)
        End If

        e.Graphics.DrawString("SLUTKONTROLL: ", OrdFontB, BlackFont, 500, 1058)

        'määr ripar stora rutorna 
        Yaxis = 120
        Dim p1 As New Point()
        Dim p2 As New Point()

        For l = 1 To 32

            p1 = New Point(40, Yaxis)
            p2 = New Point(780, Yaxis)
            e.Graphics.DrawLine(blackPen, p1, p2)
            '**********************************************************************************************************************
            Yaxis = Yaxis + 30
        Next
        p1 = New Point(40, 120)
        p2 = New Point(40, Yaxis - 30)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(780, 120)
        p2 = New Point(780, Yaxis - 30)
        e.Graphics.DrawLine(blackPen, p1, p2)

        ' The columns at x 105 and 170 run from the second header rule at 150 down to 780, where
        ' the footer block starts.
        p1 = New Point(105, 150)
        p2 = New Point(105, Yaxis - 300)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(170, 150)
        p2 = New Point(170, Yaxis - 300)
        e.Graphics.DrawLine(blackPen, p1, p2)


        ' The x 240 divider spans the header, the ingredient rows and the Satsvikt row, ending at
        ' 840.
        p1 = New Point(240, 120)
        p2 = New Point(240, Yaxis - 240)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(590, 120)
        p2 = New Point(590, 150)
        e.Graphics.DrawLine(blackPen, p1, p2)


        ' Second rules 3 px below 780 and 840 set the footer apart from the ingredient rows.
        p1 = New Point(40, Yaxis - 300 + 3)
        p2 = New Point(780, Yaxis - 300 + 3)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(40, Yaxis - 240 + 3)
        p2 = New Point(780, Yaxis - 240 + 3)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(240, 840)
        p2 = New Point(240, 990)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(600, 840)
        p2 = New Point(600, 990)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(690, 900)
        p2 = New Point(690, 990)
        e.Graphics.DrawLine(blackPen, p1, p2)
        '****************************************************************************************************************************************
        'Printar ut ingredienserna

        Yaxis = 186
        ' Row r prints at 186 + 30 * r, between rules, so row 0 sits at 186 and row 3 at 276; only
        ' rows 0 to rr are printed, however many the grid holds.
        For r As Integer = 0 To rr
            Rprodnr = nullhantering(DataGridView1.Rows(r).Cells(1).Value, "S")
            Rprodnamn = DataGridView1.Rows(r).Cells(2).Value
            Rextratext = DataGridView1.Rows(r).Cells(3).Value
            Rvikt = DataGridView1.Rows(r).Cells(4).Value
            Rstvikt1 = DataGridView1.Rows(r).Cells(5).Value
            Rlagertyp = DataGridView1.Rows(r).Cells(7).Value

            ' Recipe sheets print column 4 for every row; batch orders print column 5 and leave
            ' the weight blank when it is zero.
            If utsktyp = "Recept" Then
                e.Graphics.DrawString(rightpad(Format(Rvikt, "###0.000")), SmallFontR, BlackFont, 160, Yaxis)
            Else
                If Rstvikt1 <> 0 Then
                    e.Graphics.DrawString(rightpad(Format(Rstvikt1, "###0.000")), SmallFontR, BlackFont, 160, Yaxis)
                End If

            End If
            ' Recipe sheets show product number, name and extra text in three columns; batch
            ' orders join name and extra text from x 250.
            If utsktyp = "Recept" Then
                e.Graphics.DrawString(Rprodnr, SmallFontR, BlackFont, 250, Yaxis)
                e.Graphics.DrawString(Rprodnamn, SmallFontR, BlackFont, 346, Yaxis)
                e.Graphics.DrawString(Rextratext, SmallFontR, BlackFont, 600, Yaxis)
            Else
                e.Graphics.DrawString(Rprodnamn + "   " + Rextratext, SmallFontR, BlackFont, 250, Yaxis)

            End If
            Yaxis = Yaxis + 30

        Next
        '***************************************************************************
        'SKRIVER UT EXTRA INGREDIENS
        If nullhantering(ExtraMangdTB.Text, "T") > 0 Then
            Yaxis = 760
            e.Graphics.DrawString(TextBox1.Text, SmallFontR, BlackFont, 250, Yaxis)
            e.Graphics.DrawString(rightpad(Format(CDbl(ExtraMangdTB.Text), "###0.000")), SmallFontR, BlackFont, 160, Yaxis)
        End If
        ' Each print job is exactly one page.
        e.HasMorePages = False
End Sub
    ''' <summary>
    ''' A recipe is only previewed, through PrintDocument2; a batch order is previewed, printed once
    ''' and, if it is a new batch, saved and numbered.
    ''' </summary>
    Private Sub Spara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spara.Click
        ' A "Yes" flag swallows exactly one click and is cleared, so the next click acts normally.
        If hindutsk = "Yes" Then
            hindutsk = ""
            Exit Sub
        End If
        If ReceptRegRB.Checked = True Then

            utsktyp = "Recept"
            PrintPreviewDialog1.Document = PrintDocument2
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
            ' This If has an empty body, so nothing below depends on how the preview was closed.
            If PrintPreviewDialog1.DialogResult Then
            End If
            Exit Sub

        End If

        utsktyp = "Batch"
        ' In batch mode nothing is previewed or printed unless FG1CB is checked.
        If FG1CB.CheckState = CheckState.Checked Then

            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized

            PrintPreviewDialog1.ShowDialog()

            If PrintPreviewDialog1.DialogResult Then
            End If
            ' Copies is set to 1 right before the print, so the batch order comes out as one copy.
            PrintDocument1.PrinterSettings.Copies = 1
            ' A preview leaves its own print controller on the document; a print goes to the printer
            ' through a standard one.
            PrintDocument1.PrintController = New Printing.StandardPrintController()
            PrintDocument1.Print()
            ' A new batch order is saved under the number it printed, and the series moves on. A
            ' reprint from batch history saves nothing.
            If SatsRB.Checked Then
                ' Order matters here: savesats reads NastasatsnrL, which the page handler filled
                ' through the "Kolla" call, before the "Ta" call below takes the number.
                savesats()
                getnummer("Ta", "Nästa satsnr")
            End If


        End If

    End Sub

    ''' <summary>
    ''' Loads the picked recipe, or in batch history mode a saved batch, into the form.
    ''' </summary>
    Private Sub ReceptkodCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptkodCB.SelectedIndexChanged
        Rreceptnr = ReceptkodCB.SelectedItem
        ' The placeholder entry loads nothing.
        If Rreceptnr = "Välj recept" Then
            Exit Sub
        End If
        nolla()
        Rreceptnr = ReceptkodCB.SelectedItem
        ' Keeps the text up to and including the space before " -": for "R100 - Name" InStr gives
        ' 5 and Left returns "R100 " with its trailing space; with no " -" InStr is 0 and the code
        ' is empty.
        Rreceptnr = Microsoft.VisualBasic.Left(Rreceptnr, InStr(Rreceptnr, " -"))
        ' In history mode the code goes to getsats, and the recipe, packaging and remark steps are
        ' skipped.
        If SatsHisRB.Checked = True Then
            getsats(Rreceptnr)
            Exit Sub
        End If

        Call getrecept(Rreceptnr)
        hamtaforpack(Rreceptnr)
        ReceptnamnTB.Text = Rreceptnamn
        RKodTB.Text = Rreceptnr
        ReceptkodCB.Refresh()
        ' A remark longer than one character is shown in the text box and in a message box; OK
        ' enables Spara, Cancel leaves it as it was.
        If Len(hamtaanmarkning(Rreceptnr)) > 1 Then
            AnmarkningTB.Text = hamtaanmarkning(Rreceptnr)

            If MessageBox.Show(hamtaanmarkning(Rreceptnr), "Anmärkning !", MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK Then
                Spara.Enabled = True

            End If


        End If

    End Sub

    Private Sub ReceptkodCB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptkodCB.TextChanged

    End Sub

    ''' <summary>
    ''' Tracks the clicked cell for the labels; rr is only raised here, never lowered, and it bounds
    ''' the rows that are printed and saved.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        r = DataGridView1.CurrentRow.Index
        c = DataGridView1.CurrentCell.ColumnIndex
        If r > rr Then
            rr = r
        End If
        rmaxl.Text = rr
        rmaxl.Refresh()
        rrl.Text = r
        ColL.Text = c

    End Sub

    ''' <summary>
    ''' Replaces the stored rows of the current batch number: deletes any Satsark rows with it, then
    ''' inserts one row per grid row 0 to rr, all on one connection closed at the end.
    ''' </summary>
    Sub savesats()
        'Deletes Satsark where satsnr = NASTASATSNR
        Dim sqltext As String
        Dim constring As String = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & " ;Uid=dbanvandare;Pwd=" & odbclosen
        Dim conn As Odbc.OdbcConnection
        conn = New Odbc.OdbcConnection(constring)
        conn.Open()

        sqltext = "DELETE FROM Satsark "
        sqltext = sqltext & " Where satsnr = ? "
        Dim cmd As Odbc.OdbcCommand
        cmd = New Odbc.OdbcCommand(sqltext, conn)
        ' ODBC binds "?" markers by position, not by parameter name, so each AddWithValue must
        ' come in the same order as its marker.
        cmd.Parameters.AddWithValue("@satsnr", nullhantering(NastasatsnrL.Text, "S"))
        cmd.ExecuteNonQuery()
        Dim kolumnnamn, kolumnvarden As String
        For r As Integer = 0 To rr
            Rprodnr = nullhantering(DataGridView1.Rows(r).Cells(1).Value, "S")
            Rprodnamn = DataGridView1.Rows(r).Cells(2).Value
            Rextratext = DataGridView1.Rows(r).Cells(3).Value
            Rvikt = DataGridView1.Rows(r).Cells(5).Value
            Rstvikt1 = DataGridView1.Rows(r).Cells(5).Value
            Rlagertyp = DataGridView1.Rows(r).Cells(7).Value
            Rversion = DataGridView1.Rows(r).Cells(6).Value
            RSIkod = DataGridView1.Rows(r).Cells(6).Value
            Rstatus = DataGridView1.Rows(r).Cells(6).Value

            kolumnnamn = ""
            kolumnvarden = ""
            sqltext = "INSERT INTO Satsark "
            ' Each row gets a new command, so its parameter list starts empty; the shared open
            ' connection is attached by hand.
            cmd = New Odbc.OdbcCommand()
            cmd.Connection = conn
            kolumnnamn = kolumnnamn & "MyTimeStamp,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@MyTimeStamp", gettimestamp())

            kolumnnamn = kolumnnamn & "Satsnr,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Satsnr", nullhantering(NastasatsnrL.Text, "S"))
            kolumnnamn = kolumnnamn & "Ordning,"
            ' Ordning, Vikt and Exvikt are written as literals into the SQL rather than bound, so
            ' they add no parameter and leave the positional order intact; Ordning is the grid row
            ' index, starting at 0.
            kolumnvarden = kolumnvarden & nullhantering(r, "T") & ","
            kolumnnamn = kolumnnamn & "Receptnr,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Receptnr", RKodTB.Text)
            kolumnnamn = kolumnnamn & "Receptnamn,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Receptnamn", nullhantering(Rreceptnamn, "S"))

            kolumnnamn = kolumnnamn & "Prodnr,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Prodnr", nullhantering(Rprodnr, "S"))

            kolumnnamn = kolumnnamn & "Prodnamn,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Prodnamn", nullhantering(Rprodnamn, "S"))

            kolumnnamn = kolumnnamn & "Vikt,"
            kolumnvarden = kolumnvarden & kommatillpunkt(nullhantering(Rvikt, "T")) & ","

            kolumnnamn = kolumnnamn & "Datum,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Datum", If(today, ""))

            kolumnnamn = kolumnnamn & "Exvikt,"
            kolumnvarden = kolumnvarden & kommatillpunkt(nullhantering(Rstvikt1, "T")) & ","

            kolumnnamn = kolumnnamn & "Text,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@Text", nullhantering(Rextratext, "S"))

            kolumnnamn = kolumnnamn & "LagerTyp,"
            kolumnvarden = kolumnvarden & "?,"
            cmd.Parameters.AddWithValue("@LagerTyp", nullhantering(Rlagertyp, "S"))

            ' The last column has no trailing comma, which closes both lists.
            kolumnnamn = kolumnnamn & "Fargkod"
            kolumnvarden = kolumnvarden & "? "
            cmd.Parameters.AddWithValue("@Fargkod", nullhantering(FargkodCB.Text, "S"))



            ' For row 0 the text reads INSERT INTO Satsark
            ' (MyTimeStamp,Satsnr,Ordning,...,Fargkod) VALUES (?,?,0,...,? ); with the literals in
            ' place.
            sqltext = sqltext & "(" & kolumnnamn & ") VALUES (" & kolumnvarden & ");"

            cmd.CommandText = sqltext
            cmd.ExecuteNonQuery()
        Next

        conn.Close()

    End Sub
    Private Sub OmtappningsorderToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles OmtappningsorderToolStripMenuItem.Click

        OmtappningsOrderF.Show()


    End Sub

    Private Sub SkyddsinformationsRegisterToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles SkyddsinformationsRegisterToolStripMenuItem.Click
        SkyddsinfoReg.Show()
    End Sub

    Private Sub SynonymRegisterToolStripMenuItem_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        SynonymF.Show()

    End Sub

    Private Sub EmballageRegisterToolStripMenuItem_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs)
        EmballageF.Show()
    End Sub
    ''' <summary>
    ''' Fills slots 1 to 10 of forpack, embvikt and embtolerans with the recipe's packaging rows,
    ''' heaviest first, and lists each filled slot in both packaging combos; it returns " ".
    ''' </summary>
    Public Function hamtaforpack(ByVal kod As String)
        ' Tar fram en variabel emballage, ex BÖRJAN, SÖT, Låda 300 kassar, osv
        Dim i As Integer = 1

        ' Clears the ten name slots so a recipe with fewer packagings leaves no stale names; the
        ' weight and tolerance slots are not cleared.
        While i <= 10
            forpack(i) = ""
            i = i + 1
        End While

        Dim sqltext As String
        Dim constring As String = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & ";Uid=dbanvandare;Pwd=" & odbclosen
        Dim conn As Odbc.OdbcConnection
        conn = New Odbc.OdbcConnection(constring)
        conn.Open()

        sqltext = "SELECT * FROM produktemb"
        sqltext = sqltext & "  where receptnr = ? "
        sqltext = sqltext & " order by vikt desc"
        hamtaforpack = " "

        Dim command As Odbc.OdbcCommand
        Dim reader As Odbc.OdbcDataReader
        command = New Odbc.OdbcCommand(sqltext, conn)
        command.Parameters.AddWithValue("@receptnr", If(kod, ""))
        ' CloseConnection makes reader.Close at the end close the connection too, which covers the
        ' no-rows path where conn.Close is never reached.
        reader = command.ExecuteReader(CommandBehavior.CloseConnection)
        ll = 1
        If reader.HasRows = True Then
            While reader.Read
                ' Slot n holds "n: " and the packaging name, e.g. "1: Låda" for the heaviest row.
                forpack(ll) = ll & ": " & nullhantering(reader.Item("emballage"), "S")
                embvikt(ll) = nullhantering(reader.Item("vikt"), "S")
                embtolerans(ll) = nullhantering(reader.Item("tolerans"), "S")
                ll = ll + 1
            End While

            conn.Close()
            ll = 1
            While ll <= 10
                ' Cleared slots are empty and fail the length test, so only slots filled by this
                ' query are added, each with its weight formatted to one to three decimals and "
                ' kg".
                If Len(forpack(ll)) > 1 Then
                    Emb1CB.Items.Add(forpack(ll) & " - " & Format(embvikt(ll), "###0.0##") & " kg")
                    Emb2CB.Items.Add(forpack(ll) & " - " & Format(embvikt(ll), "###0.0##") & " kg")

                End If
                ll = ll + 1
            End While
        End If
        reader.Close()

    End Function

End Class
