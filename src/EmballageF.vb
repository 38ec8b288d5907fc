' Shows and edits the packaging rows stored in produktemb for one recipe number, and lets the user
' add a packaging or send one back to OmtappningsOrderF. The form-level connection, command,
' adapter and dataset are shared. CreateDataSet fills ds through dtAdapter, and Spara_Click writes
' grid edits back through the same adapter. Each text change in ReceptnrTB is copied into
' Receptnr, which CreateDataSet uses as its query parameter when Enter is pressed or after an
' insert. The combo box is filled from produktreg at load, and picking an entry saves pending
' edits, inserts a row and reloads the grid.
Imports System.Data
Imports System.Data.Odbc
Public Class EmballageF
    Dim Receptnr As String
    Dim objConn As New System.Data.Odbc.OdbcConnection
    Dim objCmd As New OdbcCommand
    Dim dtAdapter As New OdbcDataAdapter
    Dim ds As New DataSet
    Dim c As Integer
    Dim r As Integer
    ''' <summary>
    ''' The command builder derives insert, update and delete statements for dtAdapter from its
    ''' SelectCommand, which Spara_Click's Update relies on.
    ''' </summary>
    Dim builder As New OdbcCommandBuilder(dtAdapter)

    Private Sub EmballageF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form in the primary screen's working area: a 1000-pixel-high area and a
        ' 400-pixel-high form give Top = 500 - 200 = 300.
        Dim workingRectangle As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Top = workingRectangle.Height / 2 - Me.Height / 2
        Me.Left = workingRectangle.Width / 2 - Me.Width / 2
        Huvud.Text = Prognamn + " - Emballage register"

        ' The column indices used below match how the other handlers use them: 0 timestamp, 1
        ' recipe number, 2 packaging name, 3 weight, 4 tolerance.
        DataGridView1.DataSource = CreateDataSet.Tables(0).DefaultView
        With DataGridView1.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Gray
            .ForeColor = Color.White
            .Font = New Font(DataGridView1.Font, FontStyle.Regular)
        End With

        DataGridView1.Columns(0).Width = DataGridView1.Columns(0).MinimumWidth
        DataGridView1.Columns(1).Width = DataGridView1.Columns(1).MinimumWidth

        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' N3 shows weights with three decimals, so 1.5 displays as 1.500.
        DataGridView1.Columns(3).DefaultCellStyle.Format = "N3"
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(2).Width = 200
        hamptaemballagetyper()
        FrEmballageCB.Text = "Lägg till emballage"
        AvslutaK.Select()
    End Sub
    Function CreateDataSet() As DataSet
        ' Reads from the recipe database, while hamptaemballagetyper reads product names from
        ' databasnamn.
        Dim strConnection As String = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen
        Dim sSQL As String = ""
        sSQL = "SELECT * FROM produktemb "
        sSQL += " where receptnr = ? "
        sSQL += " order by receptnr"
        objConn.ConnectionString = strConnection

        With objCmd
            .Connection = objConn
            .CommandText = sSQL
            .CommandType = CommandType.Text
            .Parameters.Clear()
            ' At load no text change has set Receptnr yet, so the parameter gets whatever
            ' nullhantering returns for it.
            .Parameters.AddWithValue("receptnr", nullhantering(Receptnr, "S"))
        End With

        dtAdapter.SelectCommand = objCmd
        ' Fill adds rows to the same shared ds on every call and returns that same instance, so
        ' callers clear the bound rows before they refill.
        dtAdapter.Fill(ds)
        Return ds

    End Function

    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub


    Private Sub DataGridView1_UserAddedRow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs)
        DataGridView1(0, DataGridView1.CurrentRow.Index).Value = gettimestamp()
    End Sub
    Private Sub Spara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spara.Click
        If Not ds.GetChanges() Is Nothing Then
            ' The adapter writes back the table returned by sparbararader.
            dtAdapter.Update(sparbararader(ds.Tables(0)))
        End If
        ' Marks every row unchanged, so a later save does not send the same edits again.
        ds.AcceptChanges()
    End Sub

    Private Sub Huvud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Huvud.Click
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub
    Private Sub ReceptnrTB_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ReceptnrTB.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' The rows are cleared first because Fill adds to the same table, and the new result
            ' would otherwise be appended to the old rows.
            DataGridView1.DataSource.Table.Rows.Clear()
            DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
        End If
    End Sub
    Private Sub ReceptnrTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptnrTB.TextChanged
        Receptnr = ReceptnrTB.Text
    End Sub

    Private Sub DataGridView1_UserAddedRow1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserAddedRow
        ' A new grid row gets a fresh timestamp and the typed recipe number, which ties the row to
        ' the current recipe.
        DataGridView1(0, DataGridView1.CurrentRow.Index).Value = gettimestamp()
        DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ReceptnrTB.Text
    End Sub
    Private Sub DataGridView1_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        r = DataGridView1.CurrentRow.Index
        c = DataGridView1.CurrentCell.ColumnIndex
        ' Only a click in the packaging-name column copies name, weight and tolerance to
        ' OmtappningsOrderF and closes this form. The weight format "###0.0##" turns 2.5 into
        ' "2.5" and 1.2345 into "1.235".
        If c = 2 Then
            OmtappningsOrderF.Show()
            OmtappningsOrderF.BringToFront()
            OmtappningsOrderF.EMBTB.Text = DataGridView1(2, r).Value
            OmtappningsOrderF.ViktTB.Text = Format(DataGridView1(3, r).Value, "###0.0##")
            OmtappningsOrderF.ToleransTB.Text = DataGridView1(4, r).Value
            Me.Close()
        End If
    End Sub
    Sub hamptaemballagetyper()
        Dim strConnection, strSelect As String
        Dim sqlConnection1 As OdbcConnection
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        strConnection = "DSN=" + odbcsourcer + "; Database=" + databasnamn + ";Uid=v2000;Pwd=" + odbclosen
        sqlConnection1 = New OdbcConnection(strConnection)
        sqlConnection1.Open()

        r = 0
        strSelect = "SELECT prodnamn  FROM produktreg"
        strSelect += " Where produkttyp = 'EMB' "
        strSelect += " order by prodnamn"

        cmd = New OdbcCommand(strSelect, sqlConnection1)
        ' CloseConnection closes the connection when the reader closes. The explicit Close
        ' afterwards closes it as well.
        dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

        If dr.HasRows Then
            While dr.Read
                ' Only products of type EMB are listed, in name order. They are appended to any
                ' items already in the list.
                FrEmballageCB.Items.Add(nullhantering(dr.Item("Prodnamn"), "S"))
            End While
        End If
        sqlConnection1.Close()
    End Sub


    ''' <summary>
    ''' Choosing an entry saves the grid's edits and inserts a new packaging row at once. The grid
    ''' is then cleared and refilled so the new row shows.
    ''' </summary>
    Private Sub FrEmballageCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrEmballageCB.SelectedIndexChanged
        ' DIREKT SPARA
        Spara_Click(sender, e)
        ' The grid edits are saved before the insert, because the reload below discards rows that
        ' have not been saved.
        sparaEMB()
        DataGridView1.DataSource.Table.Rows.Clear()
        DataGridView1.DataSource = New DataView(CreateDataSet.Tables(0))
    End Sub
    Private Sub sparaEMB()
        Dim strConnection, strSelect As String
        Dim sqlConnection1 As OdbcConnection
        Dim cmd As OdbcCommand

        strConnection = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen
        sqlConnection1 = New OdbcConnection(strConnection)
        sqlConnection1.Open()
        Dim kolumnnamn As String = ""
        Dim kolumnvarden As String = ""

        strSelect = "INSERT INTO produktemb "

        kolumnnamn += "mytimestamp,"
        ' The timestamp is written in as a quoted literal, while recipe number and packaging are ?
        ' parameters. ODBC binds these by position, so the AddWithValue order below must follow
        ' the ? order.
        kolumnvarden += "'" + gettimestamp() + "',"

        kolumnnamn += "Receptnr,"
        kolumnvarden += "?,"

        kolumnnamn += "Emballage,"
        kolumnvarden += "?,"

        kolumnnamn += "Vikt,"
        ' Weight and tolerance start at zero and are edited afterwards in the grid.
        kolumnvarden += "0,"

        kolumnnamn += "Tolerans "
        kolumnvarden += "0 "

        strSelect += "(" + kolumnnamn + ") VALUES (" + kolumnvarden + ");"
        cmd = New OdbcCommand(strSelect, sqlConnection1)
        cmd.Parameters.AddWithValue("Receptnr", ReceptnrTB.Text)
        cmd.Parameters.AddWithValue("Emballage", FrEmballageCB.Text)
        Try
            cmd.ExecuteNonQuery()
        Finally
            sqlConnection1.Close()
        End Try
    End Sub

End Class
