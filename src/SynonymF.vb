Imports System.Data.Odbc
''' <summary>
''' Synonym register: one row per recipe in synonymreg, receptnr and Synprodnr, the product number
''' of the recipe's synonym product that OmtappningsOrderF shows.
''' </summary>
Public Class SynonymF

    Dim objConn As New OdbcConnection
    Dim objCmd As New OdbcCommand
    Dim dtAdapter As New OdbcDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' The builder makes the insert, update and delete commands for dtAdapter from its select
    ''' command when Update runs, so the same adapter and dataset are used from load to save.
    ''' </summary>
    Dim builder As New OdbcCommandBuilder(dtAdapter)

    Private Sub SynonymF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form on the primary screen's working area. For example, a working height of
        ' 1040 and a form height of 400 give Top = 520 - 200 = 320.
        Dim r As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Me.Top = (r.Height / 2) - (Me.Height / 2)
        Me.Left = (r.Width / 2) - (Me.Width / 2)
        Ver.Text = "Version: " & MDlib.vernr
        Huvud.Text = MDlib.Prognamn & " - " & "Synonymregister"
        datum.Text = MDlib.today
        KlientIdl.Text = "KlientID:" & MDlib.KlientID
        odbcsource.Text = "ODBCsource:" & MDlib.odbcsourcer
        databas.Text = "Databasnamn:" & MDlib.databasnamn
        Gnamn.Text = MDlib.Firmanamn
        ' The grid edits the first table of ds through its default view, so edits stay in ds,
        ' where Spara_Click looks for them.
        DataGridView1.DataSource = CreateDataSet.Tables(0).DefaultView
        With DataGridView1.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Gray
            .ForeColor = Color.White
            .Font = New Font(DataGridView1.Font, FontStyle.Bold)
        End With
        AvslutaK.Select()
    End Sub

    Public Function CreateDataSet() As DataSet
        objConn.ConnectionString = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.receptdatabas & ";Uid=v2000;Pwd=" & MDlib.odbclosen
        With objCmd
            .Connection = objConn
            .CommandText = "SELECT * FROM synonymreg "
            .CommandType = CommandType.Text
        End With
        dtAdapter.SelectCommand = objCmd
        ' Fill opens and closes objConn itself. Calling CreateDataSet again would fill the same ds
        ' again, not a new one.
        dtAdapter.Fill(ds)
        Return ds
    End Function

    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub

    Private Sub Spara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spara.Click
        ' Update runs only when ds has pending changes, and it sends what sparbararader returns
        ' for table 0.
        If ds.GetChanges() IsNot Nothing Then dtAdapter.Update(sparbararader(ds.Tables(0)))
        ' Marks every row unchanged, so the next click does not send rows that are already saved
        ' again.
        ds.AcceptChanges()
    End Sub

End Class
