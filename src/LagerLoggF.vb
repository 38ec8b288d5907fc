' Shows one client's stock-log rows for a date range in a grid, lets users edit, add and save
' them, and prints the list with a total. CreateDataSet fills the shared DataSet through the
' shared command and adapter. Load and every refresh handler bind the grid to that data and then
' run summering, which writes the quantity total into SummaL. The print page handler reads the
' grid rows and SummaL. Saving goes back through the same adapter, whose command builder supplies
' the write commands.
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Data.DataTable
Public Class LagerLoggF
    Dim objConn As New OdbcConnection
    Dim objCmd As New OdbcCommand
    Dim dtAdapter As New OdbcDataAdapter
    Dim llantal As Double
    Dim lid, ldatum As String
    Dim ds As New DataSet
    Dim senastid As String
    Dim pagenr As Double
    Dim engang As Integer
    ''' <summary>
    ''' Built on dtAdapter, so the adapter's Update in Spara_Click gets insert, update and delete
    ''' commands generated from the select set in CreateDataSet.
    ''' </summary>
    Private builder As New Odbc.OdbcCommandBuilder(dtAdapter)
    Private Sub LagerLoggF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form on the working area, e.g. a 1080 high area and a 400 high form give Top
        ' = 540 - 200 = 340.
        Dim screenArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Top = screenArea.Height / 2 - Me.Height / 2
        Me.Left = screenArea.Width / 2 - Me.Width / 2
        Ver.Text = "Version: " & vernr

        Huvud.Text = MDlib.Prognamn & " - Lagerlogg"
        datum.Text = MDlib.today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & MDlib.databasnamn
        Gnamn.Text = Firmanamn
        ' CreateDataSet reads FromTB and TOMTB, which are still unset here, so the first load runs
        ' with empty date bounds; refresh handlers rebind later.
        DataGridView1.DataSource = CreateDataSet.Tables(0).DefaultView
        Dim groupStyle As DataGridViewCellStyle
        groupStyle = DataGridView1.ColumnHeadersDefaultCellStyle
        groupStyle.BackColor = Color.Gray
        groupStyle.ForeColor = Color.White
        groupStyle.Font = New Font(DataGridView1.Font, FontStyle.Bold)
        DataGridView1.Columns(0).Width = DataGridView1.Columns(0).MinimumWidth
        DataGridView1.Columns(1).Width = DataGridView1.Columns(1).MinimumWidth
        DataGridView1.Columns(2).Width = 90
        DataGridView1.Columns(3).Width = 120
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(4).Width = 100
        DataGridView1.Columns(5).Width = 90

        ' Keeps the first five characters of today and appends 01-01, so the range starts on the
        ' first of January when today is written year first.
        FromTB.Text = Microsoft.VisualBasic.Left(today, 5) & "01-01"
        TOMTB.Text = today
        summering()
        AvslutaK.Select()
    End Sub
    Public Function CreateDataSet() As DataSet
        'Här skall gå att ändra sökparametrar
        Dim wConstr As String = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.databasnamn & ";Uid=v2000;Pwd=" & MDlib.odbclosen
        Dim sqlstatement As String = ""

        ' objCmd is shared between calls, so old parameters are removed before new ones are added.
        ' The ? placeholders are positional, so the AddWithValue calls must follow the order of
        ' the conditions in the SQL text.
        objCmd.Parameters.Clear()
        sqlstatement = "SELECT * FROM LagerLogg "
        sqlstatement = sqlstatement + " where ClientID = ? "
        objCmd.Parameters.AddWithValue("@ClientID", nullhantering(KlientID, "S"))
        sqlstatement = sqlstatement + " And  datum >= ? and datum <= ? "
        objCmd.Parameters.AddWithValue("@DatumFrom", FromTB.Text)
        objCmd.Parameters.AddWithValue("@DatumTom", TOMTB.Text)
        If Len(ProdnrTB.Text) > 0 Then
            sqlstatement = sqlstatement + " And Prodnr >= ? "
            objCmd.Parameters.AddWithValue("@ProdnrFrom", ProdnrTB.Text)
            ' The typed text followed by a run of ö characters is the exclusive upper bound, so
            ' together with >= these two conditions select a range that begins at the typed text.
            sqlstatement = sqlstatement + " And Prodnr < ? "
            objCmd.Parameters.AddWithValue("@ProdnrTo", ProdnrTB.Text + "ööööööööööööö")

        End If
        If Len(IDnrTB.Text) > 0 Then
            sqlstatement = sqlstatement + " And ID >= ? "
            objCmd.Parameters.AddWithValue("@IDFrom", IDnrTB.Text)
            sqlstatement = sqlstatement + " And ID < ? "
            objCmd.Parameters.AddWithValue("@IDTo", IDnrTB.Text + "ööööööööööööö")
        End If
        sqlstatement = sqlstatement & " order by Datum desc"
        objConn.ConnectionString = wConstr
        With objCmd
            .Connection = objConn
            .CommandText = sqlstatement
            .CommandType = CommandType.Text
        End With

        dtAdapter.SelectCommand = objCmd
        ' Fill adds rows into the same DataSet each time, so the refresh handlers clear the
        ' table's rows before calling this.
        dtAdapter.Fill(ds)

        Return ds

    End Function


    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Remembers the column 3 value of the row just edited, so the next row the user adds
        ' starts with the same value.
        senastid = nullhantering(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, "S")
    End Sub

    Private Sub DataGridView1_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserAddedRow
        ' New rows are prefilled with the client, a fresh timestamp, the last remembered column 3
        ' value and today, before the user fills in the rest.
        DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = KlientID
        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = gettimestamp()
        DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = senastid
        DataGridView1.Item(4, DataGridView1.CurrentRow.Index).Value = today
    End Sub


    Private Sub Spara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spara.Click
        If ds.GetChanges() IsNot Nothing Then
            ' Only the rows that sparbararader returns from the first table are written through
            ' the builder's commands.
            dtAdapter.Update(sparbararader(ds.Tables(0)))
        End If
        ' Runs whether or not anything was sent, so every pending change becomes unchanged and a
        ' second click does not resend it.
        ds.AcceptChanges()
    End Sub

    Private Sub UppdatB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UppdatB.Click
        ' Empties the current table first, because CreateDataSet fills the same DataSet and would
        ' otherwise add the new result after the old rows.
        DataGridView1.DataSource.Table.Rows.Clear()
        DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
        summering()
    End Sub

    Private Sub ProdnrTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProdnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            DataGridView1.DataSource.Table.Rows.Clear()
            DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
            summering()
        End If
    End Sub

    Private Sub IDnrTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IDnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            DataGridView1.DataSource.Table.Rows.Clear()
            DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
            summering()
        End If
    End Sub
    Private Sub FromTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FromTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            DataGridView1.DataSource.Table.Rows.Clear()
            DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
            summering()
        End If
    End Sub
    Private Sub Gnamn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gnamn.Click
        If MessageBox.Show("Denna möjlighet till editering borde användas med maximal försiktighet !", "Kontrollera", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            ' Saving is enabled only after the user confirms the warning.
            Spara.Enabled = True

        End If

    End Sub


    Private Sub UtskriftB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UtskriftB.Click

        ' When the checkbox is ticked the document goes to a maximised preview. Otherwise one copy
        ' goes straight to the printer.
        If FGCB.CheckState = CheckState.Checked Then
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintDocument1.PrinterSettings.Copies = 1
            ' A preview leaves its own print controller on the document; a print goes to the printer
            ' through a standard one.
            PrintDocument1.PrintController = New Printing.StandardPrintController()
            PrintDocument1.Print()
        End If


    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static, so it holds the index of the next grid row between PrintPage calls for the same
        ' print job. It is reset to 0 after the last page.
        Static i As Integer = 0
        Dim printHeight As Integer = e.MarginBounds.Top
        Dim Startx As Integer
        Dim Starty As Integer
        Startx = 40
        Starty = 8
        e.Graphics.DrawString(MDlib.Firmanamn, MDlib.LargeFontB, MDlib.BlackFont, Startx, Starty)
        e.Graphics.DrawString("Lagerlogg", MDlib.LargeFontB, MDlib.BlackFont, 580, Starty)
        Starty = Starty + 22
        e.Graphics.DrawString("Datum: " & MDlib.today, MDlib.SmallFontR, MDlib.BlackFont, 580, Starty)

        ' Each page repeats the heading block. Starty goes 8, 30, 70, 90 and 150 for the column
        ' titles, then 170 for the underline, and the first row prints at 182.
        Starty = Starty + 40
        e.Graphics.DrawString("Period ", MDlib.SmallFontB, MDlib.BlackFont, Startx, Starty)
        Starty = Starty + 20
        e.Graphics.DrawString(FromTB.Text + " - " + TOMTB.Text, MDlib.SmallFontR, MDlib.BlackFont, Startx, Starty)
        Starty = Starty + 20
        Starty = Starty + 40
        e.Graphics.DrawString("Produktnr:", MDlib.SmallFontB, MDlib.BlackFont, 42, Starty)
        e.Graphics.DrawString("Produktnamn", MDlib.SmallFontB, MDlib.BlackFont, 156, Starty)

        e.Graphics.DrawString("Datum", MDlib.SmallFontB, MDlib.BlackFont, 350, Starty)
        e.Graphics.DrawString("ID", MDlib.SmallFontB, MDlib.BlackFont, 450, Starty)
        e.Graphics.DrawString("Antal", MDlib.SmallFontB, MDlib.BlackFont, 560, Starty)
        Starty = Starty + 20

        Dim pointStartUnderline As New Point(Startx, Starty)
        Dim pointEndUnderline As New Point(780, Starty)
        e.Graphics.DrawLine(MDlib.blackPen, pointStartUnderline, pointEndUnderline)

        printHeight = printHeight + 4
        Starty = Starty + 12
        printHeight = Starty

        ' Stops one short of RowCount and leaves out the last grid row, the entry for adding a
        ' row. summering uses the same bound.
        For rad As Integer = i To DataGridView1.RowCount - 2


            pprodnr = nullhantering(DataGridView1.Rows(rad).Cells("Prodnr").Value, "S")

            ' Looks up the product for pprodnr and supplies pprodnamn for the next columns.
            MDlib.hamptaprodukt("LikaNr")
            ldatum = nullhantering(DataGridView1.Rows(rad).Cells("datum").Value, "S")
            llantal = nullhantering(DataGridView1.Rows(rad).Cells("antal").Value, "T")
            lid = nullhantering(DataGridView1.Rows(rad).Cells("id").Value, "S")

            e.Graphics.DrawString(pprodnr, MDlib.SmallFontR, MDlib.BlackFont, 42, printHeight)
            e.Graphics.DrawString(pprodnamn, MDlib.SmallFontR, MDlib.BlackFont, 156, printHeight)

            e.Graphics.DrawString(ldatum, MDlib.SmallFontR, MDlib.BlackFont, 350, printHeight)

            If llantal < 0 Then

                e.Graphics.DrawString(rightpad(Format(llantal, "###,##0")), SmallFontR, BlackFont, 520, printHeight)
            Else
                e.Graphics.DrawString(rightpad(Format(llantal, "###,##0")), SmallFontR, BlackFont, 520, printHeight)

            End If

            e.Graphics.DrawString(lid, MDlib.SmallFontR, MDlib.BlackFont, 460, printHeight)

            printHeight = printHeight + 16
            ' Rows are 16 apart from 182, so after 55 rows printHeight is 182 + 880 = 1062 and the
            ' page ends. The next row index is saved in i and another PrintPage call is requested.
            If printHeight >= 1050 Then
                e.HasMorePages = True
                pagenr = pagenr + 1
                printHeight = 100
                i = rad + 1
                Exit Sub


            End If

        Next

        printHeight = printHeight + 25
        ' Printed only after the last row, so the total shows on the final page alone.
        e.Graphics.DrawString("Summa", MDlib.SmallFontB, MDlib.BlackFont, 280, printHeight)
        ' SummaL holds a number, since Load and every refresh run summering.
        e.Graphics.DrawString(rightpad(Format(CType(SummaL.Text, Double), "###,##0.00")), MDlib.SmallFontB, MDlib.BlackFont, 520, printHeight)
        e.HasMorePages = False
        ' Resets the row counter so that a later preview or print starts again from the first row.
        i = 0
        engang = 0
        printHeight = 0

    End Sub


    Private Sub TOMTB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TOMTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            DataGridView1.DataSource.Table.Rows.Clear()
            DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
            summering()
        End If
    End Sub
    ''' <summary>
    ''' Adds up the antal column of the visible grid rows and shows the result in SummaL, e.g. 5, -2
    ''' and 10 give 13. PrintPage later turns that text back into a number for the Summa line.
    ''' </summary>
    Sub summering()
        Dim summa As Double = 0

        For I = 0 To DataGridView1.RowCount - 2
            summa = summa + nullhantering(DataGridView1.Rows(I).Cells("antal").Value, "T")
        Next
        SummaL.Text = CStr(summa)
        ' Forces the label to repaint at once, so the new total is visible before further work on
        ' the form.
        SummaL.Refresh()
    End Sub

End Class
