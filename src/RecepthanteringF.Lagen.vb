' Runs the recipe-handling form. On load it centres the window, fills the header labels from
' shared module values and loads the recipe list into ReceptkodCB. Three radio buttons switch the
' form between recipe register, batch and batch history modes. Each mode shows or hides its own
' controls and reloads its list. hamptainnerecept reads the radio buttons' checked state to decide
' which recipes it lists and how it labels them. makegrid builds the nine-column grid with a
' layout for either recipe ("Recept") or batch ("Sats") mode.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports WindowsApplication1.MDlib

Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    Private Sub RecepthanteringF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' WorkingArea leaves out the taskbar. With a working height of 1040 and a form height of
        ' 600, Top becomes 520 - 300 = 220. The Double result is rounded when it is assigned to
        ' the Integer property.
        Dim area = Screen.PrimaryScreen.WorkingArea()
        Me.Top = area.Height / 2 - Me.Height / 2
        Me.Left = area.Width / 2 - Me.Width / 2
        Ver.Text = "Version: " & vernr
        Huvud.Text = Prognamn & " - Recepthantering"
        datum.Text = today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & databasnamn
        Gnamn.Text = MDlib.Firmanamn
        ' The recipe list is loaded before nolla runs. At this point no mode button has been
        ' handled yet, so the filter below decides what the list holds.
        hamptainnerecept()
        nolla()
    End Sub

    Sub hamptainnerecept()

        ' With On Error Resume Next a failing statement is skipped and the next one runs, so the
        ' combo text is still set to "Välj recept" and Close is still called even when Open or the
        ' query fails. The user is then shown the error.
        On Error Resume Next
        Dim databasen As OdbcConnection
        Dim SQL As String
        Dim varf As String
        Dim rnamn As String
        Dim status As String
        Dim connectionstring As String
        ' The DSN, database name and password come from shared module values. The user id is fixed
        ' in the string.
        connectionstring = "DSN=" & odbcsourcer & "; Database=" & receptdatabas & ";Uid=v2000;Pwd=" & odbclosen

        databasen = New OdbcConnection(connectionstring)
        databasen.Open()

        ' DISTINCT applies to all three columns, so one receptnr stored with two names or statuses
        ' gives two list entries. The list is sorted by number.
        SQL = "SELECT distinct receptnr, receptnamn, status FROM recept"
        SQL = SQL + " order by receptnr"

        Dim Kommand As OdbcCommand
        Kommand = New OdbcCommand(SQL, databasen)

        ' CloseConnection closes the connection when the reader is closed. The explicit Close at
        ' the end also closes it.
        Dim Reader As OdbcDataReader = Kommand.ExecuteReader(CommandBehavior.CloseConnection)

        ' When the table has no rows, Items is never cleared, so entries from an earlier load stay
        ' in the list.
        If Not Reader.HasRows Then
            'ingen post finns

        Else

            ReceptkodCB.Items.Clear()


            While Reader.Read = True
                varf = nullhantering(Reader("receptnr"), "S")
                rnamn = nullhantering(Reader("receptnamn"), "S")
                status = nullhantering(Reader("status"), "S")
                ' Batch mode lists only recipes whose status is exactly "Aktiv", as "12 - Name".
                ' Register mode lists every recipe with its status added, as "12 - Name - Aktiv".
                ' If neither button is checked, as in history mode, the list has already been
                ' cleared and stays empty.
                If SatsRB.Checked And status = "Aktiv" Then
                    ReceptkodCB.Items.Add(varf & " - " & rnamn)
                ElseIf ReceptRegRB.Checked Then
                    ReceptkodCB.Items.Add(varf & " - " & rnamn & " - " & status)

                End If
            End While

        End If
        ReceptkodCB.Text = "Välj recept"
        databasen.Close()
        ' Err is still set if any statement above failed. Its description is shown once, after the
        ' connection has been closed.
        If Err.Number <> 0 Then MessageBox.Show(Err.Description, "Fel")
    End Sub


    ''' <summary>
    ''' Clears all columns and rows first, so calling it again rebuilds the grid from scratch. Only
    ''' "Recept" and "Sats" set position and widths; any other value keeps the current size and
    ''' default widths. It always returns an empty string.
    ''' </summary>
    Private Function makegrid(ByVal typ As String)

        DataGridView1.Columns.Clear()
        DataGridView1.Rows.Clear()
        If typ = "Recept" Then
            'grids position
            DataGridView1.Left = 24
            DataGridView1.Top = 140
            DataGridView1.Height = 300
            DataGridView1.Width = 600

        ElseIf typ = "Sats" Then
            'grids position
            DataGridView1.Left = 24
            DataGridView1.Top = 140
            DataGridView1.Height = 300
            DataGridView1.Width = 910
        End If
        ' The columns get no names, only header text. All code below addresses them by index 0 to
        ' 8, so this order must not change.
        With DataGridView1.Columns
            .Add("", "Larm")
            .Add("", "ProdNr")
            .Add("", "ProdNamn")
            .Add("", "Text")
            .Add("", "ReceptVikt")
            .Add("", "SatsVikt")
            .Add("", "SpecVikt")
            .Add("", "Lagertyp")
            .Add("", "Lagersaldo")
        End With

        ' Adds 50 empty rows up front, so the grid has fixed room for entries.
        With DataGridView1.Rows
            For r = 1 To 50
                .Add("")

            Next
        End With

        r = 0

        With DataGridView1.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Gray
            .ForeColor = Color.White
            .Font = New Font(DataGridView1.Font, FontStyle.Bold)

        End With


        ' ReceptVikt (column 4) can be edited in recipe mode and is read-only in batch mode. Batch
        ' mode also formats columns 6 and 8 as "n3". That format shows three decimals with the
        ' current culture's group separators, for example 1234.5 as "1,234.500" in English
        ' cultures.
        If typ = "Recept" Then

            ' Recipe mode gives the Larm column its minimum width, while batch mode shows it at 50.
            DataGridView1.Columns(0).Width = DataGridView1.Columns(0).MinimumWidth
            DataGridView1.Columns(1).Width = 100
            DataGridView1.Columns(2).Width = 180
            DataGridView1.Columns(3).Width = 180
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(4).DefaultCellStyle.Format = "n3"
            DataGridView1.Columns(4).Width = 70
            DataGridView1.Columns(4).ReadOnly = False

            DataGridView1.Columns(5).Width = 70
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(5).DefaultCellStyle.Format = "n3"

            DataGridView1.Columns(6).Width = 70
            DataGridView1.Columns(7).Width = 60
            DataGridView1.Columns(8).Width = 70


        ElseIf typ = "Sats" Then

            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Width = 100
            DataGridView1.Columns(2).Width = 180
            DataGridView1.Columns(3).Width = 180
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(4).DefaultCellStyle.Format = "n3"
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(4).Width = 70
            DataGridView1.Columns(5).Width = 70
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(5).DefaultCellStyle.Format = "n3"
            DataGridView1.Columns(6).Width = 70
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(6).DefaultCellStyle.Format = "n3"
            DataGridView1.Columns(7).Width = 60
            DataGridView1.Columns(8).Width = 70
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(8).DefaultCellStyle.Format = "n3"

        End If

        DataGridView1.Visible = True
        Return ""
    End Function


    ''' <summary>
    ''' No Checked test here, so this handler runs when the button is checked and also when it is
    ''' unchecked. Either way it reloads the list and shows the recipe-register controls.
    ''' </summary>
    Private Sub ReceptRegRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptRegRB.CheckedChanged
        Recept100B.Visible = True
        hamptainnerecept()
        nolla()
        Label13.Visible = False
        ExtraMangdTB.Visible = False
        RaderaSatsB.Visible = False
        RaderaReceptB.Visible = True
        SparaReceptB.Visible = True

        SatsViktTB.Visible = False
        OnskSatsviktL.Visible = False
        SatsviktL.Visible = False
        SatsviktLL.Visible = False
        AnmarkningTB.Visible = True
        AnmarkningLL.Visible = True
        Label6.Visible = True
        SatsinfoGB.Visible = False
        StatusCB.Visible = True

    End Sub


    ''' <summary>
    ''' Only acts when checked. It hides the save and delete buttons and shows the batch-weight
    ''' input and the extra-quantity box.
    ''' </summary>
    Private Sub SatsRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatsRB.CheckedChanged

        If SatsRB.Checked Then
            Recept100B.Visible = False
            nolla()
            StatusCB.Visible = False
            ' Reloads only after SatsRB is checked, so the filter in hamptainnerecept keeps just
            ' active recipes.
            hamptainnerecept()

            RaderaSatsB.Visible = False
            RaderaReceptB.Visible = False
            SparaReceptB.Visible = False
            SatsViktTB.Visible = True
            OnskSatsviktL.Visible = True
            SatsviktL.Visible = True
            SatsviktLL.Visible = True
            AnmarkningLL.Visible = False
            AnmarkningTB.Visible = False
            Spara.Visible = True
            Label6.Visible = True
            SatsinfoGB.Visible = False
            Label13.Visible = True
            ExtraMangdTB.Visible = True
            hamtafargkod()
        End If

    End Sub


    ''' <summary>
    ''' History mode loads its list through hamptasats instead of the recipe list. The weight labels
    ''' stay visible, but the weight entry box is hidden and only deleting a batch is offered.
    ''' </summary>
    Private Sub SatsHisRB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatsHisRB.CheckedChanged

        If SatsHisRB.Checked Then

            Recept100B.Visible = False
            hamptasats()


            nolla()

            RaderaSatsB.Visible = True
            RaderaReceptB.Visible = False
            SparaReceptB.Visible = False
            SatsViktTB.Visible = False
            OnskSatsviktL.Visible = True
            SatsviktL.Visible = True
            SatsviktLL.Visible = True
            AnmarkningLL.Visible = False
            AnmarkningTB.Visible = False
            Spara.Visible = True
            Label6.Visible = True
            SatsinfoGB.Visible = False
            Label13.Visible = False
            ExtraMangdTB.Visible = False
            StatusCB.Visible = False
        End If
    End Sub

End Class
