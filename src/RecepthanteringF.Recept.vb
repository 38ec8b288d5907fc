' Loads the lines of one recipe from an ODBC database into DataGridView1, lets the user edit and
' rescale them, and writes them back. getrecept fills one grid row per database row in ordning
' order and sets rr to the last filled row index. The cell and key handlers raise rr as the user
' moves further down, and every loop over the grid runs from row 0 to rr. Column 4 holds recipe
' weights and column 5 the scaled batch weights. The scaling routines rewrite one of these columns
' and then call SummeringRecept to refresh the totals, and saverecept replaces the stored lines
' with the grid content in one transaction.
Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns "Yes" or "No" and, as side effects, fills the grid, the module-level R fields and
    ''' the status, version and colour-code boxes. Each row read overwrites those fields, so the
    ''' boxes show the values of the last row.
    ''' </summary>
    Public Function getrecept(ByVal receptnr As String)
        On Error Resume Next
        Dim rn As Integer
        Dim connect As String = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen
        Dim cn As Odbc.OdbcConnection = New Odbc.OdbcConnection(connect)
        cn.Open()
        Dim mySqlQueryR As String = "SELECT * FROM recept "
        mySqlQueryR += "Where receptnr = ?"
        mySqlQueryR += " order by ordning "
        Dim cmd1 As Odbc.OdbcCommand = New Odbc.OdbcCommand(mySqlQueryR, cn)
        ' OdbcCommand binds each ? by position, not by name, so this single parameter fills the
        ' one placeholder.
        cmd1.Parameters.AddWithValue("receptnr", receptnr)
        ' CommandBehavior.CloseConnection closes cn together with the reader. With On Error Resume
        ' Next above, a failed open or query is skipped and the function returns "No".
        Dim dr1 As Odbc.OdbcDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
        rn = 1
        getrecept = "Yes"
        ' Database row rn goes into grid row rn - 1. No rows are added here, so the grid must
        ' already have enough rows.
        While dr1.Read
            Rreceptnr = nullhantering(dr1("Receptnr"), "S")
            Rreceptnamn = nullhantering(dr1("Receptnamn"), "S")
            Rprodnr = nullhantering(dr1("Prodnr"), "S")
            pprodnr = Rprodnr
            ' hamptaprodukt is called with pprodnr set, and its result is read back from
            ' pprodnamn.
            hamptaprodukt("LikaNr")
            Rprodnamn = pprodnamn
            pantal = getproduktsaldo(Rprodnr)
            Rvikt = nullhantering(dr1("Vikt"), "T")
            Rstvikt1 = nullhantering(dr1("stvikt1"), "T")
            Rextratext = nullhantering(dr1("Extratext"), "S")
            Rversion = nullhantering(dr1("Version"), "S")
            Rlagertyp = nullhantering(dr1("Lagertyp"), "S")
            Rfargkod = nullhantering(dr1("Fargkod"), "S")
            Rstatus = nullhantering(dr1("Status"), "S")
            RSIkod = nullhantering(dr1("SIKod"), "S")
            ' Column 1 gets the product number, 2 the name, 3 the extra text, 4 the weight, 7 the
            ' lagertyp and 8 the stock from getproduktsaldo.
            DataGridView1.Item(1, rn - 1).Value = Rprodnr
            DataGridView1.Item(2, rn - 1).Value = Rprodnamn
            DataGridView1.Item(3, rn - 1).Value = Rextratext
            DataGridView1.Item(4, rn - 1).Value = Rvikt
            DataGridView1.Item(7, rn - 1).Value = Rlagertyp
            DataGridView1.Item(8, rn - 1).Value = pantal   'OBS OBS orginal 12 !!
            ' A line is flagged OBS in column 0 when stock minus pbestpunkt is zero or less. For
            ' example, stock 5 with pbestpunkt 5 gives 0 and is flagged.
            If pantal - pbestpunkt <= 0 Then
                DataGridView1.Item(0, rn - 1).Value = "OBS"
            Else
                DataGridView1.Item(0, rn - 1).Value = ""
            End If
            rn = rn + 1
        End While
        ' After n rows rn is n + 1, so rr = n - 1 is the last filled row index: 3 rows give rr =
        ' 2. With no rows rr becomes -1, and the loops over 0 To rr then do nothing.
        rr = rn - 2
        rmaxl.Text = rr
        DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        rrl.Text = r
        SummeringRecept()
        cn.Close()
        StatusCB.Text = Rstatus 'Fot receptregistratorn
        RVersionL.Text = Rversion
        FargkodCB.Text = Rfargkod
        If Err.Number <> 0 Then getrecept = "No"

    End Function

    ''' <summary>
    ''' Sums column 4 into ReceptViktL and column 5 into SatsviktLL, with the extra amount from
    ''' ExtraMangdTB added to the batch total. Both totals are shown with three decimals.
    ''' </summary>
    Private Sub SummeringRecept()
        Dim reviktsumma, revikttotalsumma As Double
        reviktsumma = 0
        revikttotalsumma = 0
        For i As Integer = 0 To rr
            reviktsumma += DataGridView1.Rows(i).Cells(4).Value
            revikttotalsumma += DataGridView1.Rows(i).Cells(5).Value
        Next
        ReceptViktL.Text = Format(reviktsumma, "####.000")
        SatsviktLL.Text = Format(revikttotalsumma + nullhantering(ExtraMangdTB.Text, "T"), "####.000")  'visar satsvikten i receptregistratorn
    End Sub

    ''' <summary>
    ''' Deletes every stored line under the number in RKodTB and inserts grid rows 0 to rr again, so
    ''' the grid replaces the stored recipe. It returns "Yes"; a failed insert is rolled back and
    ''' rethrown to the caller.
    ''' </summary>
    Public Function saverecept(ByVal recnr As String)

        saverecept = "Yes"

        Dim mySqlQueryS, mySqlFieldsS, mySqlValuesS As String
        Dim connect As String = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & " ;Uid=v2000;Pwd=" & odbclosen
        Dim cn As Odbc.OdbcConnection = New Odbc.OdbcConnection(connect)
        cn.Open()
        ' The delete and the inserts run in one transaction, so the old lines stay if an insert fails.
        Dim tr As Odbc.OdbcTransaction = cn.BeginTransaction()
        'Borttaging av varje efter spara
        mySqlQueryS = "DELETE FROM Recept "
        mySqlQueryS += " Where receptnr = ? "

        Dim cmds As Odbc.OdbcCommand = New Odbc.OdbcCommand(mySqlQueryS, cn)
        cmds.Transaction = tr
        cmds.Parameters.AddWithValue("receptnr", nullhantering(RKodTB.Text, "S"))
        cmds.ExecuteNonQuery()

        ' Ordning is the grid row index, so getrecept reloads the lines in grid order.
        For ir As Integer = 0 To rr

            Rprodnr = nullhantering(DataGridView1.Rows(ir).Cells(1).Value, "S")
            Rprodnamn = DataGridView1.Rows(ir).Cells(2).Value
            Rextratext = DataGridView1.Rows(ir).Cells(3).Value
            Rvikt = DataGridView1.Rows(ir).Cells(4).Value
            Rstvikt1 = DataGridView1.Rows(ir).Cells(4).Value
            Rlagertyp = DataGridView1.Rows(ir).Cells(7).Value
            Rversion = DataGridView1.Rows(ir).Cells(6).Value
            RSIkod = DataGridView1.Rows(ir).Cells(6).Value
            Rstatus = DataGridView1.Rows(ir).Cells(6).Value
            ' Rows with no product number, name or extra text are not saved, which leaves gaps in
            ' Ordning. If only rows 0 and 2 are saved, they get ordning 0 and 2.
            If Len(Rprodnr) >= 1 Or Len(Rprodnamn) >= 1 Or Len(Rextratext) >= 1 Then
                mySqlFieldsS = ""
                mySqlValuesS = ""
                mySqlQueryS = "INSERT INTO Recept "

                mySqlFieldsS += "MyTimeStamp,"
                ' Timestamp, Ordning, Version (today) and the two weights are written straight
                ' into the SQL text; all other values go through ? parameters.
                mySqlValuesS = mySqlValuesS + "'" + gettimestamp() + "',"

                mySqlFieldsS += "Receptnr,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Ordning,"
                mySqlValuesS += nullhantering(ir, "T") & ","

                mySqlFieldsS += "Version,"
                mySqlValuesS += "'" & today & "',"

                mySqlFieldsS += "Receptnamn,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Prodnr,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Prodnamn,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Vikt,"
                ' Vikt and StVikt1 both come from column 4 and pass through nullhantering with "T"
                ' and kommatillpunkt before they are spliced in.
                mySqlValuesS = mySqlValuesS + kommatillpunkt(nullhantering(Rvikt, "T")) + ","

                mySqlFieldsS += "Extratext,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "StVikt1,"
                mySqlValuesS = mySqlValuesS + kommatillpunkt(nullhantering(Rstvikt1, "T")) + ","

                mySqlFieldsS += "LagerTyp,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Fargkod,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "Status,"
                mySqlValuesS += "?,"

                mySqlFieldsS += "SiKod"
                mySqlValuesS += "? "


                mySqlQueryS = mySqlQueryS & "(" & mySqlFieldsS & ") VALUES (" & mySqlValuesS & ");"

                Dim cmd1 As Odbc.OdbcCommand = New Odbc.OdbcCommand(mySqlQueryS, cn)
                ' ODBC ignores these names and binds by position. The order of the AddWithValue
                ' calls must therefore match the order of ? in the values list: Receptnr,
                ' Receptnamn, Prodnr, Prodnamn, Extratext, LagerTyp, Fargkod, Status, SiKod.
                ' Fargkod and Status come from the form and are the same on every line.
                cmd1.Parameters.AddWithValue("Receptnr", nullhantering(RKodTB.Text, "S"))
                cmd1.Parameters.AddWithValue("Receptnamn", nullhantering(Rreceptnamn, "S"))
                cmd1.Parameters.AddWithValue("Prodnr", nullhantering(Rprodnr, "S"))
                cmd1.Parameters.AddWithValue("Prodnamn", nullhantering(Rprodnamn, "S"))
                cmd1.Parameters.AddWithValue("Extratext", nullhantering(Rextratext, "S"))
                cmd1.Parameters.AddWithValue("LagerTyp", nullhantering(Rlagertyp, "S"))
                cmd1.Parameters.AddWithValue("Fargkod", nullhantering(FargkodCB.Text, "S"))
                cmd1.Parameters.AddWithValue("Status", StatusCB.Text)
                cmd1.Parameters.AddWithValue("SiKod", nullhantering(RSIkod, "S"))
                cmd1.Transaction = tr
                Try
                    cmd1.ExecuteNonQuery()
                Catch
                    ' Rollback brings back the deleted lines. Throw passes the exception up, so
                    ' SparaReceptB_Click does not reach its later calls.
                    tr.Rollback()
                    cn.Close()
                    Throw
                End Try

            End If
        Next

        ' Committing only after the loop makes the delete and all inserts take effect together.
        tr.Commit()
        cn.Close()

    End Function

    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Scales the recipe weights in column 4 into batch weights in column 5. They then add up to
    ''' the weight typed into SatsViktTB minus the extra amount, which SummeringRecept adds back in
    ''' SatsviktLL. Example: 1000 typed, extra 50, recipe total 250 gives a factor of 950 / 250 =
    ''' 3.8. A 50 line then gets 190, and SatsviktLL shows 1000.000.
    ''' </summary>
    Private Sub OmrakningFromRecept()

        Dim Newsatsvikt, Currentsatsvikt, extramangdoverlapp As Double

        Newsatsvikt = nullhantering(SatsViktTB.Text, "T")
        extramangdoverlapp = 0
        extramangdoverlapp = nullhantering(ExtraMangdTB.Text, "T")

        ' An extra amount of zero or less is not subtracted.
        If extramangdoverlapp > 0 Then
            Newsatsvikt = Newsatsvikt - extramangdoverlapp
        End If

        ' The recipe total is read back from the label that SummeringRecept last wrote.
        Currentsatsvikt = nullhantering(ReceptViktL.Text, "T")

        For i As Integer = 0 To rr
            DataGridView1.Rows(i).Cells(5).Value = DataGridView1.Rows(i).Cells(4).Value * (Newsatsvikt / Currentsatsvikt)
        Next

        SummeringRecept()

        SatsViktTB.Text = ""

    End Sub

    Private Sub SatsViktTB_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SatsViktTB.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' The typed weight is kept here because OmrakningFromRecept empties SatsViktTB.
            Dim inmatadSatsvikt As String = SatsViktTB.Text
            OmrakningFromRecept()

            ' The full typed weight, extra amount included, is divided by the packing weight, so
            ' 1000 over 25 puts 40 in EmbAntal1TB. This happens only while embalagraknare is 0,
            ' and nolla sets it back to 0.
            If nullhantering(Embvikt1tb.Text, "T") > 0 And embalagraknare = 0 Then
                EmbAntal1TB.Text = nullhantering(inmatadSatsvikt, "T") / nullhantering(Embvikt1tb.Text, "T")
            End If

            SatsViktTB.Text = ""

        End If


    End Sub
    ''' <summary>
    ''' Records the current row and column in r and c. rr only grows, so rows the user reaches by
    ''' hand are included in the summing, scaling and saving loops.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter


        r = DataGridView1.CurrentRow.Index
        c = DataGridView1.CurrentCell.ColumnIndex
        If r > rr Then
            rr = r
        End If
        rmaxl.Text = rr
        rrl.Text = r
        ColL.Text = c

    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        r = DataGridView1.CurrentRow.Index
        c = DataGridView1.CurrentCell.ColumnIndex
        If r > rr Then
            rr = r
        End If
        ' When Enter ends an edit, the grid has already moved the current cell one row down, so
        ' the edited row is r - 1. Enter in column 6 rescales from one ingredient, in column 1
        ' looks up the product name, and in column 4 re-sums, but only in recipe registration
        ' mode.
        If e.KeyCode = Keys.Enter Then
            If c = 6 Then 'raviopkod
                OmrakningSpecial()
            ElseIf c = 1 Then  'det är prodnr , hämta namn och
                pprodnr = DataGridView1.Rows(r - 1).Cells(1).Value
                hamptaprodukt("LikaNr")
                DataGridView1.Rows(r - 1).Cells(2).Value = pprodnamn
            ElseIf c = 4 And ReceptRegRB.Checked Then
                SummeringRecept()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mono hides the cell editor while it still holds the focus and passes the focus on to
    ''' ReceptkodCB, so the Enter that ends the edit would never reach DataGridView1_KeyUp. The
    ''' focus is taken back only while the editor holds it, not when the user leaves the grid.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        If DataGridView1.EditingControl IsNot Nothing AndAlso DataGridView1.EditingControl.Focused Then DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' The amount typed into column 6 of the edited row, divided by that row's recipe weight, gives
    ''' the factor. Every row's column 5 then becomes its column 4 times that factor. Example: 200
    ''' typed on a 50 line gives factor 4, so a 30 line gets 120.
    ''' </summary>
    Private Sub OmrakningSpecial()
        Dim satsvikt, satsatningbefintlig, currentviktbefint, currentvikt As Double

        satsvikt = CDbl(ReceptViktL.Text)
        satsatningbefintlig = nullhantering(DataGridView1.Rows(r - 1).Cells(6).Value, "T")
        currentviktbefint = nullhantering(DataGridView1.Rows(r - 1).Cells(4).Value, "T")

        Dim newvikt As Double
        newvikt = 0
        newvikt = satsatningbefintlig / currentviktbefint
        On Error Resume Next
        For i As Integer = 0 To rr
            currentvikt = DataGridView1.Rows(i).Cells(4).Value * newvikt
            ' Rows whose product is zero keep their column 5 and column 6 unchanged.
            If currentvikt <> 0 Then

                DataGridView1.Rows(i).Cells(5).Value = currentvikt
                DataGridView1.Rows(i).Cells(6).Value = ""
            End If
        Next
        OnskSatsviktL.Text = ""
        SummeringRecept()

    End Sub

    ''' <summary>
    ''' Resets the form for a new recipe or batch. It rebuilds the grid for the mode chosen by
    ''' ReceptRegRB and clears the recipe, batch and packing fields. Setting embalagraknare to 0
    ''' lets SatsViktTB_KeyUp fill EmbAntal1TB again.
    ''' </summary>
    Public Sub nolla()

        If ReceptRegRB.Checked Then
            makegrid("Recept")
        Else
            makegrid("Sats")
        End If
        AnmarkningTB.Text = ""
        embalagraknare = 0
        ExtraMangdTB.Text = 0
        StatusCB.Text = "Aktiv"
        FargkodCB.Text = ""
        ReceptnamnTB.Text = ""
        RVersionL.Text = ""
        ReceptViktL.Text = ""
        SatsViktTB.Text = "0"
        SatsviktLL.Text = ""
        NastasatsnrL.Text = getnummer("Kolla", "Nästa satsnr")
        Emb1CB.Items.Clear()
        Emb1CB.Text = "Välj förpackning"
        Emb2CB.Items.Clear()
        Emb2CB.Text = "Välj förpackning"
        EmbAntal1TB.Text = ""
        EmbAntal2TB.Text = ""
        TextBox1.Text = ""
        Embtext1TB.Text = ""
        Embtext2TB.Text = ""
        EmbAntal1TB.Text = ""
        EmbAntal2TB.Text = ""
        Embtol1TB.Text = ""
        Embtol2TB.Text = ""
        Embvikt1tb.Text = ""
        Embvikt2tb.Text = ""
        EMB1SumL.Text = ""
        EMB2SumL.Text = ""
        EMBTotL.Text = ""
        Rreceptnr = ""

    End Sub

    ''' <summary>
    ''' Saves the lines under the number in RKodTB, then the remark, and then calls
    ''' hamptainnerecept. This order means a failed insert in saverecept skips the last two steps.
    ''' </summary>
    Private Sub SparaReceptB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SparaReceptB.Click

        saverecept(Rreceptnr)
        sparanmarkning(RKodTB.Text)
        hamptainnerecept()

    End Sub
    ''' <summary>
    ''' Keeps Rreceptnamn in step with the name box, since saverecept writes Rreceptnamn into every
    ''' saved line.
    ''' </summary>
    Private Sub ReceptnamnTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptnamnTB.TextChanged

        Rreceptnamn = ReceptnamnTB.Text

    End Sub

    Private Sub OmrakningTill100()

        Dim Newsatsvikt, Currentsatsvikt As Double

        ' Column 4 is overwritten in place so the lines sum to 100. For a total of 250, a 50 line
        ' becomes 20. The original weights are not kept. With no recipe weight shown there is
        ' nothing to scale.
        Newsatsvikt = 100
        Currentsatsvikt = nullhantering(ReceptViktL.Text, "T")
        If Currentsatsvikt = 0 Then Exit Sub

        For i As Integer = 0 To rr
            DataGridView1.Rows(i).Cells(4).Value = DataGridView1.Rows(i).Cells(4).Value * (Newsatsvikt / Currentsatsvikt)
        Next

        ' Afterwards ReceptViktL shows 100.000, so a later OmrakningFromRecept scales from a total
        ' of 100.
        SummeringRecept()


    End Sub

    Private Sub Recept100B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recept100B.Click

        OmrakningTill100()

    End Sub

    ''' <summary>
    ''' Sets utsktyp to "Recept" before the preview renders PrintDocument1.
    ''' </summary>
    Private Sub ReceptutskriftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        utsktyp = "Recept"
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Tells a real print from a preview render. Printing to a printer sets utskriftstatus to
    ''' "Final" and closes the preview; any other print action, such as drawing the preview, sets
    ''' "Temp".
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(ByVal sender As System.Object, _
       ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint

        If e.PrintAction = Printing.PrintAction.PrintToPrinter Then
            utskriftstatus = "Final"
            PrintPreviewDialog1.Close()
        Else
            utskriftstatus = "Temp"
        End If

    End Sub


End Class
