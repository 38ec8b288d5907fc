' Form that lists the Skyddsinfo table in a grid and writes grid edits back through ODBC. The
' form-level connection, command, adapter, dataset and command builder work together.
' CreateDataSet fills ds through dtAdapter during Load, and the grid binds to the first table's
' default view. Spara_Click later sends the changed rows through the same adapter, whose INSERT,
' UPDATE and DELETE commands come from builder.
Imports System.Data.Odbc
Public Class SkyddsinfoReg

    Dim objConn As New OdbcConnection
    Dim objCmd As New OdbcCommand
    Dim dtAdapter As New OdbcDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Attaching the builder to dtAdapter lets it derive update commands from the SELECT when
    ''' Update runs. This requires the selected table to have a primary key or unique column.
    ''' </summary>
    Dim builder As New OdbcCommandBuilder(dtAdapter)

    Private Sub SkyddsinfoReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        ' Centres the form in the primary screen's working area. For example, a 1000-pixel-high
        ' area and a 400-pixel form give Top = 300.
        Me.Top = (r.Height / 2) - (Me.Height / 2)
        Me.Left = (r.Width / 2) - (Me.Width / 2)
        Ver.Text = "Version: " & MDlib.vernr
        Huvud.Text = MDlib.Prognamn & " - " & "Skyddsinformation register"
        datum.Text = MDlib.today
        KlientIdl.Text = "KlientID:" & MDlib.KlientID
        odbcsource.Text = "ODBCsource:" & MDlib.odbcsourcer
        databas.Text = "Databasnamn:" & MDlib.databasnamn
        Gnamn.Text = MDlib.Firmanamn
        DataGridView1.DataSource = CreateDataSet.Tables(0).DefaultView
        With DataGridView1.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Gray
            .ForeColor = Color.White
            .Font = New Font(DataGridView1.Font, FontStyle.Bold)
        End With

        ' Assumes the query returns at least three columns, because indexing a missing column
        ' throws.
        DataGridView1.Columns(0).Width = 150
        DataGridView1.Columns(1).Width = 150
        DataGridView1.Columns(2).Width = 150


        AvslutaK.Select()
    End Sub
    Public Function CreateDataSet() As DataSet
        Dim sqlStr As String
        sqlStr = ""
        ' Create a connection string
        Dim strConnection As String = "DSN=" & MDlib.odbcsourcer & "; Database=Recept;Uid=v2000;Pwd=" & MDlib.odbclosen

        'Create SQL statement so all records in tableName are selected.

        sqlStr = "SELECT * FROM Skyddsinfo "
        sqlStr = sqlStr & " order by Receptnr"

        objConn.ConnectionString = strConnection

        With objCmd
            .Connection = objConn
            .CommandText = sqlStr
            .CommandType = CommandType.Text
        End With

        dtAdapter.SelectCommand = objCmd
        ' Fill opens and closes the connection itself. Calling CreateDataSet again fills the same
        ' ds rather than a new one.
        dtAdapter.Fill(ds)

        Return ds


    End Function
    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridView1.UserAddedRow

    End Sub

    Private Sub Spara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spara.Click
        ' Only when ds has pending changes is the result of sparbararader for the first table
        ' passed to Update. AcceptChanges then marks every row in ds unchanged, including any
        ' change not passed to Update, so a later save sends only newer edits. If Update throws,
        ' AcceptChanges is not reached.
        If ds.GetChanges() IsNot Nothing Then dtAdapter.Update(sparbararader(ds.Tables(0)))
        ds.AcceptChanges()
    End Sub


    Private Sub Huvud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Huvud.Click

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

End Class
