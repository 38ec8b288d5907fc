' Works out packaging counts and batch weight, loads and lists saved batches, deletes recipes and
' batches, and prints a recipe or batch sheet. The packaging handlers look up the chosen pack in
' the arrays forpack, embvikt and embtolerans, which they read but do not fill. Each pack's count
' times its weight goes into EMB1SumL or EMB2SumL, their sum into EMBTotL, and the total into
' SatsViktTB before OmrakningFromRecept runs. getsats, the print handler and RaderaSatsB_Click
' share rr as the last used grid row index. RaderaSatsB_Click also relies on Rreceptnr still
' holding the batch number chosen earlier.
Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The combo text must contain " -". The part before it must equal a whole forpack entry, and
    ''' the first such entry wins. If nothing matches, the pack 1 fields keep their old values.
    ''' </summary>
    Private Sub Emb1CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Emb1CB.SelectedIndexChanged
        embalagraknare = 1

        For k As Integer = 1 To ll
            If Microsoft.VisualBasic.Left(Emb1CB.Text, InStr(Emb1CB.Text, " -") - 1) = forpack(k) Then
                ' Takes the text after the colon and skips the one character that follows it.
                ' Example: "A12: Hink" has length 9 and the colon at 4, so Right takes 9-4-1 = 4
                ' characters and gives "Hink".
                Embtext1TB.Text = Microsoft.VisualBasic.Right(forpack(k), Len(forpack(k)) - InStr(forpack(k), ":") - 1)
                Embvikt1tb.Text = embvikt(k)
                Embtol1TB.Text = embtolerans(k)
                ' The count is the batch weight divided by the pack weight, truncated by Int.
                ' Example: 100 / 15 = 6.67 gives 6 packs, so EMB1SumL becomes 6 × 15 = 90, and
                ' EMBTotL becomes 90 plus the pack 2 sum.
                EmbAntal1TB.Text = Int(nullhantering(SatsviktLL.Text, "T") / nullhantering(Embvikt1tb.Text, "T"))
                EMB1SumL.Text = EmbAntal1TB.Text * Embvikt1tb.Text
                EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' For pack 2 only the text, weight and tolerance are filled in. Its count and sum are set by
    ''' the EmbAntal2TB and Embvikt2tb handlers.
    ''' </summary>
    Private Sub Emb2CB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Emb2CB.SelectedIndexChanged
        embalagraknare = 1
        For k As Integer = 1 To ll
            If Microsoft.VisualBasic.Left(Emb2CB.Text, InStr(Emb2CB.Text, " -") - 1) = forpack(k) Then
                Embtext2TB.Text = Microsoft.VisualBasic.Right(forpack(k), Len(forpack(k)) - InStr(forpack(k), ":") - 1)
                Embvikt2tb.Text = embvikt(k)
                Embtol2TB.Text = embtolerans(k)
                Exit For
            End If
        Next
    End Sub

    Private Sub Huvud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Huvud.Click
        ' Puts the current code from Rreceptnr back into the code combo.
        ReceptkodCB.Text = Rreceptnr
    End Sub


    Private Sub EmbAntal1TB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmbAntal1TB.KeyUp
        ' Only Enter recalculates, so typing a count changes nothing until Enter is pressed or the
        ' box loses focus.
        If e.KeyCode = Keys.Return Then
            embalagraknare = 1
            ' Order matters: the pack 1 sum must be updated before the total is added up, and the
            ' total before it is copied to SatsViktTB and OmrakningFromRecept is called.
            EMB1SumL.Text = nullhantering(EmbAntal1TB.Text, "T") * nullhantering(Embvikt1tb.Text, "T")
            EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
            SatsViktTB.Text = EMBTotL.Text
            OmrakningFromRecept()
        End If
    End Sub

    Private Sub EmbAntal1TB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbAntal1TB.TextChanged

    End Sub

    Private Sub EmbAntal2TB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbAntal2TB.TextChanged

    End Sub

    Private Sub Embvikt1tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Embvikt1tb.TextChanged

    End Sub

    Private Sub SatsViktTB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SatsViktTB.LostFocus

    End Sub

    Private Sub Embvikt2tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Embvikt2tb.TextChanged

    End Sub

    Private Sub SatsViktTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatsViktTB.TextChanged

    End Sub

    Private Sub EmbAntal1TB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmbAntal1TB.LostFocus
        ' Unlike the Enter handler, SatsViktTB gets only pack 1's product here, not the two-pack
        ' total. The box is cleared after the recalculation, and hindutsk is set to "Yes".
        SatsViktTB.Text = nullhantering(EmbAntal1TB.Text, "T") * nullhantering(Embvikt1tb.Text, "T")
        EMB1SumL.Text = nullhantering(EmbAntal1TB.Text, "T") * nullhantering(Embvikt1tb.Text, "T")
        EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
        OmrakningFromRecept()
        SatsViktTB.Text = ""
        hindutsk = "Yes"
    End Sub

    Private Sub LagerLoggToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LagerLoggToolStripMenuItem.Click
        LagerLoggF.Show()
        LagerLoggF.BringToFront()
    End Sub
    ''' <summary>
    ''' Loads one saved batch into the grid, with rows in "ordning" order. Because of On Error
    ''' Resume Next, a failing step is skipped, and the function then returns "No".
    ''' </summary>
    Public Function getsats(ByVal satsnr As String)
        On Error Resume Next

        Dim k As Integer
        Dim sql As String, forlag As String

        getsats = "Yes"
        ' The connection uses the shared ODBC source name, the recipe database and the login held
        ' in module variables.
        forlag = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & ";Uid=v2000;Pwd=" & odbclosen

        Dim konsats1 As New System.Data.Odbc.OdbcConnection(forlag)
        konsats1.Open()

        sql = "SELECT * FROM satsark "
        sql = sql + "Where satsnr = ?"
        sql = sql + " order by ordning "

        Dim datsatscmd As System.Data.Odbc.OdbcCommand = New System.Data.Odbc.OdbcCommand(sql, konsats1)
        datsatscmd.Parameters.AddWithValue("@satsnr", satsnr)
        ' With CloseConnection, closing the reader also closes the connection, and konsats1.Close
        ' is called as well further down.
        Dim datsatsreader As System.Data.Odbc.OdbcDataReader = datsatscmd.ExecuteReader(CommandBehavior.CloseConnection)
        k = 1
        ' The header variables such as Rreceptnr and Rreceptnamn are overwritten on each row, so
        ' after the loop they hold the last row's values.
        Do While datsatsreader.Read
            Rreceptnr = nullhantering(datsatsreader("satsnr"), "S")
            ReceptkodCB.Text = Rreceptnr
            Rreceptnamn = nullhantering(datsatsreader("Receptnamn"), "S")
            ReceptnamnTB.Text = Rreceptnamn
            Rprodnr = nullhantering(datsatsreader("Prodnr"), "S")
            pprodnr = Rprodnr
            Rprodnamn = nullhantering(datsatsreader("Prodnamn"), "S")
            Rextratext = nullhantering(datsatsreader("Text"), "S")
            Rfargkod = nullhantering(datsatsreader("Fargkod"), "S")
            ' The OBS flag below tests pantal as it stands right after hamptaprodukt runs for this
            ' row's product.
            hamptaprodukt("LikaNr")
            Rvikt = nullhantering(datsatsreader("Vikt"), "T")
            ' Row k-1 of the grid must already exist. If it does not, On Error Resume Next skips
            ' the assignment and the function returns "No".
            DataGridView1.Item(1, k - 1).Value = Rprodnr
            DataGridView1.Item(2, k - 1).Value = Rprodnamn
            DataGridView1.Item(3, k - 1).Value = Rextratext
            ' The saved weight goes into column 5. The batch printout and RaderaSatsB_Click read
            ' that column.
            DataGridView1.Item(5, k - 1).Value = Rvikt
            If pantal <= 0 Then
                DataGridView1.Item(0, k - 1).Value = "OBS"
            Else
                DataGridView1.Item(0, k - 1).Value = ""
            End If
            k = k + 1

        Loop
        ' rr is the index of the last row read, as getrecept leaves it. Example: 3 rows fill rows 0
        ' to 2, rr is 2 and the cursor goes to row 2.
        rr = k - 2
        rmaxl.Text = rr
        ' With no rows read, rr becomes -1 and this cell lookup fails. The error is skipped, and
        ' the result is "No".
        DataGridView1.CurrentCell = DataGridView1.Item(1, rr)
        rrl.Text = r
        SummeringRecept()


        konsats1.Close()
        ' Rstatus and Rversion are not read in this function, so the status and version shown are
        ' whatever those variables already held.
        StatusCB.Text = Rstatus
        RVersionL.Text = Rversion

        FargkodCB.Text = Rfargkod
        If Err.Number <> 0 Then getsats = "No"

    End Function

    Private Sub RegLageGB_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegLageGB.Enter

    End Sub

    Private Sub FargkodCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FargkodCB.SelectedIndexChanged
        ' nolla runs first so fields from the previous choice are cleared before the new one is
        ' loaded.
        nolla()
        Rreceptnr = FargkodCB.SelectedItem
        ' Keeps the text after "- ". Example: "Röd - 1234" has length 10 and "- " at 5, so Right
        ' takes 10-5-1 = 4 characters and gives "1234".
        Rreceptnr = Microsoft.VisualBasic.Right(Rreceptnr, Len(Rreceptnr) - InStr(Rreceptnr, "- ") - 1)
        ' In history mode the saved batch is loaded. Otherwise the recipe and its packaging are
        ' loaded and its code put in Kod.
        If SatsHisRB.Checked = True Then
            getsats(Rreceptnr)
        Else
            getrecept(Rreceptnr)
            hamtaforpack(Rreceptnr)
            RKodTB.Text = Rreceptnr
        End If
        ReceptnamnTB.Text = Rreceptnamn
        ReceptkodCB.Text = Rreceptnr
    End Sub

    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim i As Integer
        Dim starty As Integer

        starty = 8
        e.Graphics.DrawString("EXEMPELBOLAGET", LargeFontB, BlackFont, 40, starty)
        ' The header follows utsktyp. A batch print shows the loaded batch number in history mode,
        ' and otherwise the next batch number from NastasatsnrL.
        If utsktyp = "Batch" Then
            If SatsHisRB.Checked = True Then
                e.Graphics.DrawString("Batch nr: " & ReceptkodCB.Text, LargeFontB, BlackFont, 580, starty)
                starty = starty + 20
            Else
                e.Graphics.DrawString("Batch nr: " & NastasatsnrL.Text, LargeFontB, BlackFont, 580, starty)
                starty = starty + 20
            End If
        Else
            e.Graphics.DrawString("Receptutskrift:", LargeFontB, BlackFont, 580, starty)
            starty = starty + 20
        End If
        e.Graphics.DrawString("Datum: " & today, SmallFontR, BlackFont, 580, starty)

        starty = 60
        e.Graphics.DrawString("Recept ", LargeFontB, BlackFont, 40, starty)
        e.Graphics.DrawString(Rreceptnamn, LargeFontB, BlackFont, 260, starty)

        starty = 126
        e.Graphics.DrawString("Datum ", OrdFontB, BlackFont, 44, starty)
        e.Graphics.DrawString("Kärl", OrdFontB, BlackFont, 252, starty)
        e.Graphics.DrawString("Version:" & RVersionL.Text, OrdFontB, BlackFont, 610, starty)

        starty = 156
        e.Graphics.DrawString("Uppv. ", OrdFontB, BlackFont, 48, starty)
        e.Graphics.DrawString("Sats", OrdFontB, BlackFont, 122, starty)
        e.Graphics.DrawString("Vikt", OrdFontB, BlackFont, 198, starty)
        e.Graphics.DrawString("Vara", OrdFontB, BlackFont, 252, starty)


        e.Graphics.DrawString("Satsvikt: ", OrdFontB, BlackFont, 42, 788)

        ' A recipe print shows the recipe weight, and a batch print shows the batch weight from
        ' SatsviktLL.
        If utsktyp = "Recept" Then
            e.Graphics.DrawString(rightpad(ReceptViktL.Text), SmallFontB, BlackFont, 160, 788)
        Else
            e.Graphics.DrawString(rightpad(SatsviktLL.Text), SmallFontB, BlackFont, 160, 788)
        End If
        e.Graphics.DrawString("Granskat av: ", OrdFontB, BlackFont, 300, 1000)
        e.Graphics.DrawString("Receptkod: " & RKodTB.Text, OrdFontB, BlackFont, 300, 1030)

        starty = 120
        Dim p1, p2 As Point
        For l = 1 To 32
            p1 = New Point(40, starty)
            p2 = New Point(780, starty)
            e.Graphics.DrawLine(blackPen, p1, p2)
            starty = starty + 30
        Next
        p1 = New Point(40, 120)
        ' The outer borders run from 120 down to the last horizontal line at 1050.
        p2 = New Point(40, starty - 30)
        e.Graphics.DrawLine(blackPen, p1, p2)
        p1 = New Point(780, 120)
        p2 = New Point(780, starty - 30)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(105, 150)
        ' The Uppv. and Sats column separators run from 150 to 780. The Vikt/Vara separator at x =
        ' 240 runs from the top at 120 down to 840.
        p2 = New Point(105, starty - 300)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(170, 150)
        p2 = New Point(170, starty - 300)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(240, 120)
        p2 = New Point(240, starty - 240)
        e.Graphics.DrawLine(blackPen, p1, p2)

        p1 = New Point(590, 120)
        p2 = New Point(590, 150)
        e.Graphics.DrawLine(blackPen, p1, p2)

        ' Two extra lines at 783 and 843 close off the detail area and the area below it.
        p1 = New Point(40, starty - 300 + 3)
        p2 = New Point(780, starty - 300 + 3)
        e.Graphics.DrawLine(blackPen, p1, p2)
        p1 = New Point(40, starty - 240 + 3)
        p2 = New Point(780, starty - 240 + 3)
        e.Graphics.DrawLine(blackPen, p1, p2)

        ' kolumner - detaljrader





        starty = 186
        ' Grid rows 0 to rr are printed. Rows are not checked against the page height, and later
        ' rows are drawn over the lower part of the form.
        For i = 0 To rr
            Rprodnr = nullhantering(DataGridView1.Rows(i).Cells(1).Value, "S")
            Rprodnamn = DataGridView1.Rows(i).Cells(2).Value
            Rextratext = DataGridView1.Rows(i).Cells(3).Value
            Rvikt = DataGridView1.Rows(i).Cells(4).Value
            Rstvikt1 = DataGridView1.Rows(i).Cells(5).Value
            Rlagertyp = DataGridView1.Rows(i).Cells(7).Value
            If utsktyp = "Recept" Then
                ' A recipe print shows the recipe weight from column 4. A batch print shows column
                ' 5, and a zero batch weight leaves the cell blank.
                e.Graphics.DrawString(rightpad(Format(Rvikt, "###0.000")), SmallFontR, BlackFont, 160, starty)
            Else
                If Not Rstvikt1 = 0 Then
                    e.Graphics.DrawString(rightpad(Format(Rstvikt1, "###0.000")), SmallFontR, BlackFont, 160, starty)
                End If
            End If
            If utsktyp = "Recept" Then
                ' A recipe print shows the product number and extra text in one string. A batch
                ' print shows the product name, with the extra text in its own column at x = 600.
                e.Graphics.DrawString(Rprodnr + "  " + Rextratext, SmallFontR, BlackFont, 250, starty)
            Else
                e.Graphics.DrawString(Rprodnamn, SmallFontR, BlackFont, 250, starty)
                e.Graphics.DrawString(Rextratext, SmallFontR, BlackFont, 600, starty)
            End If
            starty = starty + 30
        Next
        ' The sheet is always one page.
        e.HasMorePages = False
    End Sub

    Private Sub EmbAntal2TB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmbAntal2TB.KeyUp
        If e.KeyCode = Keys.Return Then
            ' Same steps as the pack 1 Enter handler: sum, total, copy to SatsViktTB, then
            ' recalculate.
            EMB2SumL.Text = nullhantering(EmbAntal2TB.Text, "T") * nullhantering(Embvikt2tb.Text, "T")
            embalagraknare = 1
            EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
            SatsViktTB.Text = EMBTotL.Text
            OmrakningFromRecept()
        End If
    End Sub

    Private Sub ReceptAnmarkningB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AnmarkningLL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnmarkningLL.Click

    End Sub

    Private Sub EmbAntal2TB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmbAntal2TB.LostFocus
        ' On losing focus, pack 2 passes the full two-pack total to OmrakningFromRecept.
        ' SatsViktTB is not cleared afterwards.
        EMB2SumL.Text = nullhantering(EmbAntal2TB.Text, "T") * nullhantering(Embvikt2tb.Text, "T")
        EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
        SatsViktTB.Text = EMBTotL.Text
        OmrakningFromRecept()
    End Sub

    ''' <summary>
    ''' Deletes the recipe whose code stands in Kod, with its remark, after the same question as
    ''' RaderaSatsB_Click asks, then clears the form and reloads the list.
    ''' </summary>
    Private Sub RaderaReceptB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaderaReceptB.Click
        If (MessageBox.Show("Vill du verkligen radera detta recept permanent ?", "Kontrollfråga", MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK) Then
            Dim cn As New Odbc.OdbcConnection("DSN=" & odbcsourcer & "; Database=" & receptdatabas & " ;Uid=v2000;Pwd=" & odbclosen)
            cn.Open()
            ' Each table gets its own DELETE on the same open connection, with the code from Kod
            ' bound to the single marker.
            For Each tabell As String In {"Recept", "Anmarkning"}
                Dim cmd As New Odbc.OdbcCommand("DELETE FROM " & tabell & " Where receptnr = ? ", cn)
                cmd.Parameters.AddWithValue("receptnr", nullhantering(RKodTB.Text, "S"))
                cmd.ExecuteNonQuery()
            Next
            cn.Close()
            nolla()
            ' After the form is cleared, hamptainnerecept is called to load the list again.
            hamptainnerecept()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub RaderaSatsB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaderaSatsB.Click
        If (MessageBox.Show("Vill du verkligen radera denna sats permanent ?", "Kontrollfråga", MessageBoxButtons.OKCancel) = System.Windows.Forms.DialogResult.OK) Then

            ' Before the batch is deleted, each grid row 0 to rr is written to LagerLogg. The ID
            ' is "Sats" plus the batch number, and the quantity is the column 5 weight.
            For x As Integer = 0 To rr
                Rprodnr = nullhantering(DataGridView1.Rows(x).Cells(1).Value, "S")
                Rprodnamn = DataGridView1.Rows(x).Cells(2).Value
                Rextratext = DataGridView1.Rows(x).Cells(3).Value
                Rvikt = DataGridView1.Rows(x).Cells(5).Value
                Rstvikt1 = DataGridView1.Rows(x).Cells(5).Value
                Rversion = DataGridView1.Rows(x).Cells(6).Value
                RSIkod = DataGridView1.Rows(x).Cells(6).Value
                Rstatus = DataGridView1.Rows(x).Cells(6).Value
                TillLagerLogg(Rprodnr, "Sats" & Rreceptnr, Rvikt, today)
            Next

            Dim forlag, sqlstr2 As String
            forlag = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & " ;Uid=v2000;Pwd=" & odbclosen
            Dim konsats1 As New System.Data.Odbc.OdbcConnection(forlag)
            konsats1.Open()
            ' The batch rows are deleted by Rreceptnr. It must still hold the number set when the
            ' batch was chosen, since this handler does not read it from the form.
            sqlstr2 = "DELETE FROM Satsark "
            sqlstr2 = sqlstr2 + " Where satsnr = ? "
            Dim sqlcmd2 As New System.Data.Odbc.OdbcCommand(sqlstr2, konsats1)
            sqlcmd2.Parameters.AddWithValue("@satsnr", Rreceptnr)
            sqlcmd2.ExecuteNonQuery()
            konsats1.Close()
            nolla()
        End If
    End Sub


    Private Sub IngårIReceptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngårIReceptToolStripMenuItem.Click
        ' The three product number controls are shown or hidden together, and ProdnrL's visibility
        ' decides which.
        If ProdnrL.Visible = True Then
            ProdnrL.Visible = False
            ProdnrTB.Visible = False
            ProdnrEnterL.Visible = False
        Else
            ProdnrL.Visible = True
            ProdnrTB.Visible = True
            ProdnrEnterL.Visible = True
        End If
    End Sub
    Private Sub ProdnrTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdnrTB.TextChanged

    End Sub

    Private Sub ExtraMangdTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraMangdTB.TextChanged

    End Sub
    ''' <summary>
    ''' Fills the code combo with one entry per distinct batch number, name and date, newest date
    ''' first and then highest batch number. Each entry reads "satsnr - receptnamn - datum".
    ''' </summary>
    Public Sub hamptasats()



        Dim sqlstr As String
        Dim forlag, satsnr, receptnamn As String

        forlag = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & ";Uid=v2000;Pwd=" & odbclosen
        Dim konsats1 As New System.Data.Odbc.OdbcConnection(forlag)
        konsats1.Open()

        sqlstr = "SELECT distinct satsnr, receptnamn, datum " _
                  + " FROM satsark"
        sqlstr = sqlstr + " order by datum desc, satsnr desc   "
        Dim sqlcmd As New System.Data.Odbc.OdbcCommand(sqlstr, konsats1)
        Dim reader As System.Data.Odbc.OdbcDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
        Dim datum As String

        ' With no rows, the old items stay in the list and only the prompt text is reset.
        If reader.HasRows Then
            ReceptkodCB.Items.Clear()
            ReceptkodCB.Text = "Välj satsnr"
            ReceptkodCB.Refresh()
            Do While reader.Read

                satsnr = nullhantering(reader("satsnr"), "S")
                receptnamn = nullhantering(reader("receptnamn"), "S")
                datum = nullhantering(reader("datum"), "S")
                ReceptkodCB.Items.Add(satsnr & " - " & receptnamn & " - " & datum)
            Loop
        End If
        ReceptkodCB.Text = "Välj satsnr"
        konsats1.Close()
    End Sub

    Private Sub ProdnrEnterL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdnrEnterL.Click

    End Sub

    Private Sub Embvikt1tb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Embvikt1tb.LostFocus
        ' Same steps as the pack 1 count LostFocus handler, but without setting hindutsk.
        SatsViktTB.Text = nullhantering(EmbAntal1TB.Text, "T") * nullhantering(Embvikt1tb.Text, "T")
        EMB1SumL.Text = nullhantering(EmbAntal1TB.Text, "T") * nullhantering(Embvikt1tb.Text, "T")
        EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
        OmrakningFromRecept()
        SatsViktTB.Text = ""
    End Sub

    Private Sub Embvikt2tb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Embvikt2tb.LostFocus
        ' Pack 2 weight changes pass the two-pack total to OmrakningFromRecept, then clear
        ' SatsViktTB.
        EMB2SumL.Text = nullhantering(EmbAntal2TB.Text, "T") * nullhantering(Embvikt2tb.Text, "T")
        EMBTotL.Text = nullhantering(EMB1SumL.Text, "T") + nullhantering(EMB2SumL.Text, "T")
        SatsViktTB.Text = EMBTotL.Text
        OmrakningFromRecept()
        SatsViktTB.Text = ""
    End Sub

    ''' <summary>
    ''' Writes one stock log row to LagerLogg in the database named by databasnamn, not in the
    ''' recipe database. It returns "Ja" when no exception is raised.
    ''' </summary>
    Public Function TillLagerLogg(ByVal Artiknr As String, ByVal TransID As String, ByVal Antal As Double, ByVal Datu As String)
        TillLagerLogg = "Ja"

        Dim forlag, sqlstr1, kolumnnamn, kolumnvarden As String


        forlag = "DSN=" & odbcsourcer & "; Database=" & databasnamn & ";Uid=v2000;Pwd=" & odbclosen
        Dim datorlagcon As New System.Data.Odbc.OdbcConnection(forlag)
        datorlagcon.Open()

        kolumnnamn = ""
        kolumnvarden = ""
        sqlstr1 = "INSERT INTO LagerLogg "
        kolumnnamn = kolumnnamn + "clientid,"
        kolumnvarden = kolumnvarden + "?,"
        kolumnnamn = kolumnnamn + "MyTimeStamp,"
        kolumnvarden = kolumnvarden + "?,"
        kolumnnamn = kolumnnamn + "Datum,"
        kolumnvarden = kolumnvarden + "?,"
        kolumnnamn = kolumnnamn + "Id,"
        kolumnvarden = kolumnvarden + "?,"
        kolumnnamn = kolumnnamn + "Prodnr,"
        kolumnvarden = kolumnvarden + "?,"
        kolumnnamn = kolumnnamn + "Antal"
        ' Antal is written into the SQL text as kommatillpunkt returns it, not as a parameter, so
        ' the statement has five markers for six columns.
        kolumnvarden = kolumnvarden + "" + kommatillpunkt(Antal) + ""
        ' The result reads: INSERT INTO LagerLogg (clientid,MyTimeStamp,Datum,Id,Prodnr,Antal)
        ' VALUES (?,?,?,?,?,<Antal>);
        sqlstr1 = sqlstr1 + "(" + kolumnnamn + ") " + "VALUES (" + kolumnvarden + ");"

        ' ODBC binds "?" markers by position and ignores the names, so the five AddWithValue calls
        ' must stay in the same order as clientid, MyTimeStamp, Datum, Id, Prodnr in kolumnnamn.
        Dim sqlcmd1 As New System.Data.Odbc.OdbcCommand(sqlstr1, datorlagcon)
        sqlcmd1.Parameters.AddWithValue("@clientid", KlientID)
        sqlcmd1.Parameters.AddWithValue("@MyTimeStamp", gettimestamp())
        sqlcmd1.Parameters.AddWithValue("@Datum", Datu)
        sqlcmd1.Parameters.AddWithValue("@Id", TransID)
        sqlcmd1.Parameters.AddWithValue("@Prodnr", Artiknr)
        sqlcmd1.ExecuteNonQuery()
        datorlagcon.Close()
    End Function


End Class
