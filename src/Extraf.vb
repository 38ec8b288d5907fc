' A form of extra routines whose three buttons each copy every row of a source table into a target
' table. Each routine opens two ODBC connections with the same connection string: one carries the
' reader over the source table, and the other runs one INSERT per row read, so inserts run while
' the reader is still open. Text values go in as positional "?" parameters, while the timestamp,
' integer and decimal values are written straight into the SQL text. A running row count is shown
' in a label. Load centres the form and fills its labels from shared settings.
Imports System.Data.Odbc
Public Class ExtraF

    ''' <summary>
    ''' Runs once when the form opens, before any copy routine can be started.
    ''' </summary>
    Private Sub ExtraF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' The divisions yield Doubles that are converted implicitly to Integer with banker's
        ' rounding: a 1040-pixel working area and a 301-pixel form give 520 - 150.5 = 369.5, which
        ' becomes 370.
        Top = (area.Height / 2) - (Height / 2)
        Left = (area.Width / 2) - (Width / 2)

        ' These labels show the program, client and database context, so the user can see which
        ' source and database the copy buttons will use.
        Ver.Text = "Version: " & vernr
        Huvud.Text = Prognamn & " - Extrarutiner"
        datum.Text = today
        KlientIdl.Text = "KlientID:" & KlientID
        odbcsource.Text = "ODBCsource:" & odbcsourcer
        databas.Text = "Databasnamn:" & databasnamn
        Gnamn.Text = Firmanamn

    End Sub

    Private Sub AvslutaK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvslutaK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies recepttillf into recept, one INSERT per source row, in receptnr then ordning order.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim MysQLr As String, SQLr As String
        Dim mysqlDB As OdbcConnection, SQLDB As OdbcConnection
        Dim connectionStringS As String
        Dim receptnr, receptnamn, prodnr, prodnamn, version, status As String
        Dim vikt, tank As Double
        Dim ordning As Integer
        Dim sikod As String
        Dim mysqlData As OdbcCommand = New OdbcCommand

        ' Both connections use receptdatabas, so the source and target tables are read and written
        ' in the same database.
        connectionStringS = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen

        mysqlDB = New OdbcConnection(connectionStringS)
        ' A second connection is opened for the inserts, so they do not run on the connection that
        ' holds the open reader.
        SQLDB = New OdbcConnection(connectionStringS)
        mysqlDB.Open()
        SQLDB.Open()

        MysQLr = "select * FROM recepttillf"
        MysQLr = MysQLr & " order by receptnr, ordning "
        Dim mysqlCmd As New OdbcCommand(MysQLr, mysqlDB)

        ' CloseConnection ties mysqlDB to the reader, so closing either one also ends the other.
        Dim MySqlRec As OdbcDataReader = mysqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim kolumnnamn, kolumnvarden As String
        Dim vnr As Integer
        Dim lagertyp As String
        vnr = 0
        Dim fargkod As String
        Dim extratext As String
        While MySqlRec.Read()

            vnr = vnr + 1
            ' The loop runs on the UI thread, so Refresh is needed to repaint the counter while
            ' rows are still being copied.
            Label3.Text = vnr
            Label3.Refresh()
            receptnr = nullhantering(MySqlRec.Item("receptnr"), "S")
            ' ordning is held as an Integer and written into the SQL text as a bare number, not as
            ' a parameter.
            ordning = nullhantering(MySqlRec.Item("ordning"), "T")
            receptnamn = nullhantering(MySqlRec.Item("receptnamn"), "S")

            prodnr = nullhantering(MySqlRec.Item("prodnr"), "S")
            prodnamn = nullhantering(MySqlRec.Item("prodnamn"), "S")
            vikt = nullhantering(MySqlRec.Item("vikt"), "T")
            version = nullhantering(MySqlRec.Item("version"), "S")
            extratext = nullhantering(MySqlRec.Item("extratext"), "S")
            tank = nullhantering(MySqlRec.Item("stvikt1"), "T")
            lagertyp = nullhantering(MySqlRec.Item("lagertyp"), "S")
            fargkod = nullhantering(MySqlRec.Item("fargkod"), "S")
            status = nullhantering(MySqlRec.Item("status"), "S")
            sikod = nullhantering(MySqlRec.Item("sikod"), "S")

            ' The column list and the value list are rebuilt for each row and grow in step, so
            ' each column name lines up with the value at the same position.
            kolumnnamn = ""
            kolumnvarden = ""
            MysQLr = "INSERT INTO  recept "
            kolumnnamn = kolumnnamn & "MytimeStamp,"
            ' The timestamp is written as a quoted literal, and gettimestamp is called again for
            ' every row.
            kolumnvarden = kolumnvarden + "'" + gettimestamp() + "',"
            kolumnnamn = kolumnnamn & "receptnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "receptnamn,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "ordning,"
            kolumnvarden = kolumnvarden & ordning & ","

            kolumnnamn = kolumnnamn & "fargkod,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "prodnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "prodnamn,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "vikt,"
            ' vikt is passed through kommatillpunkt, and the result goes into the SQL text
            ' unquoted, so that text must read as a valid numeric literal for the INSERT to parse.
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(vikt) + ","
            kolumnnamn = kolumnnamn & "Version,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "stvikt1,"
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(tank) + ","
            kolumnnamn = kolumnnamn & "lagertyp,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "status,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "sikod,"
            kolumnvarden = kolumnvarden & "?,"

            ' The last column and value have no trailing comma, which closes both lists cleanly.
            kolumnnamn = kolumnnamn & "extratext"
            kolumnvarden = kolumnvarden & "?"

            ' This gives INSERT INTO recept (MytimeStamp,receptnr,...,extratext) VALUES
            ' ('stamp',?,?,ordning,?,?,?, vikt,?, stvikt1,?,?,?,?); with ten "?" markers.
            SQLr = MysQLr & "(" & kolumnnamn & ") VALUES (" & kolumnvarden & ");"
            ' ODBC binds "?" markers by position, not by name, so the AddWithValue calls must
            ' follow the order of the "?" markers in kolumnvarden. The parameter names are ignored.
            mysqlData = New OdbcCommand(SQLr, SQLDB)
            mysqlData.Parameters.AddWithValue("@receptnr", receptnr)
            mysqlData.Parameters.AddWithValue("@receptnamn", receptnamn)
            mysqlData.Parameters.AddWithValue("@fargkod", fargkod)
            mysqlData.Parameters.AddWithValue("@prodnr", prodnr)
            mysqlData.Parameters.AddWithValue("@prodnamn", prodnamn)
            mysqlData.Parameters.AddWithValue("@version", version)
            mysqlData.Parameters.AddWithValue("@lagertyp", lagertyp)
            mysqlData.Parameters.AddWithValue("@status", status)
            mysqlData.Parameters.AddWithValue("@sikod", sikod)
            mysqlData.Parameters.AddWithValue("@extratext", extratext)
            ' Each row is inserted as its own statement, so if an insert throws, the rows already
            ' inserted stay in recept.
            mysqlData.ExecuteNonQuery()
        End While
        ' Closing mysqlDB also ends the reader through CloseConnection.
        mysqlDB.Close()
        SQLDB.Close()

        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Copies produktembtillf into produktemb in receptnr order, with the same two-connection
    ''' pattern as Button3_Click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MysQLr As String, SQLr As String
        Dim mysqlDB As OdbcConnection, SQLDB As OdbcConnection
        Dim connectionStringS As String
        Dim receptnr As String
        Dim vikt, tolerans As Double
        Dim emb As String
        Dim mysqlData As OdbcCommand = New OdbcCommand

        connectionStringS = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen

        mysqlDB = New OdbcConnection(connectionStringS)
        SQLDB = New OdbcConnection(connectionStringS)
        mysqlDB.Open()
        SQLDB.Open()

        MysQLr = "select * FROM produktembtillf"
        MysQLr = MysQLr & " order by receptnr "
        Dim mysqlCmd As New OdbcCommand(MysQLr, mysqlDB)

        Dim MySqlRec As OdbcDataReader = mysqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim kolumnnamn, kolumnvarden As String
        Dim vnr As Integer
        vnr = 0
        While MySqlRec.Read()

            vnr = vnr + 1
            Label1.Text = vnr
            Label1.Refresh()
            receptnr = nullhantering(MySqlRec.Item("receptnr"), "S")
            ' vikt and tolerans are held as Doubles and later written as literals through
            ' kommatillpunkt.
            vikt = nullhantering(MySqlRec.Item("vikt"), "T")
            tolerans = nullhantering(MySqlRec.Item("tolerans"), "T")
            emb = nullhantering(MySqlRec.Item("emb"), "S")

            kolumnnamn = ""
            kolumnvarden = ""
            MysQLr = "INSERT INTO  produktemb "
            kolumnnamn = kolumnnamn & "MytimeStamp,"
            kolumnvarden = kolumnvarden + "'" + gettimestamp() + "',"
            kolumnnamn = kolumnnamn & "receptnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "vikt,"
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(vikt) + ","
            kolumnnamn = kolumnnamn & "tolerans,"
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(tolerans) + ","
            ' The source column emb is written to the target column Emballage.
            kolumnnamn = kolumnnamn & "Emballage"
            kolumnvarden = kolumnvarden & "?"

            SQLr = MysQLr & "(" & kolumnnamn & ") VALUES (" & kolumnvarden & ");"
            mysqlData = New OdbcCommand(SQLr, SQLDB)
            ' Two "?" markers stand for receptnr and Emballage, so these two parameters must stay
            ' in this order.
            mysqlData.Parameters.AddWithValue("@receptnr", receptnr)
            mysqlData.Parameters.AddWithValue("@emb", emb)
            mysqlData.ExecuteNonQuery()
        End While
        mysqlDB.Close()
        SQLDB.Close()

        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Bound to SatsarkivB. Copies satsarktillf into satsark in satsnr then ordning order, with the
    ''' same two-connection pattern.
    ''' </summary>
    Private Sub TimestampB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SatsarkivB.Click
        Dim connectionStringS As String
        Dim MysQLr As String
        Dim mysqlDB As OdbcConnection
        Dim SQLDB As OdbcConnection
        Dim MyCommand As Odbc.OdbcCommand = New OdbcCommand

        connectionStringS = "DSN=" + odbcsourcer + "; Database=" + receptdatabas + ";Uid=v2000;Pwd=" + odbclosen

        mysqlDB = New OdbcConnection(connectionStringS)
        SQLDB = New OdbcConnection(connectionStringS)

        Dim SQLr As String
        Dim MysqlCmd As Odbc.OdbcCommand
        Dim satsnr, receptnr, receptnamn, prodnr, prodnamn, fargkod As String, ordning As Integer
        Dim antal As Double, vnr As Integer, Exvikt As Double
        Dim lagertyp As String
        Dim datum As String
        Dim radtext As String
        mysqlDB.Open()
        SQLDB.Open()
        MysQLr = "select * FROM satsarktillf"
        MysQLr = MysQLr & " order by satsnr, ordning "
        MysqlCmd = New OdbcCommand(MysQLr, mysqlDB)

        ' As in the other routines, the reader closes mysqlDB when it is closed.
        Dim MysqlRec As OdbcDataReader = MysqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

        vnr = 0

        Dim kolumnnamn, kolumnvarden As String

        While MysqlRec.Read()

            vnr = vnr + 1
            Label3.Text = vnr
            Label3.Refresh()
            satsnr = nullhantering(MysqlRec.Item("satsnr"), "S")
            ordning = nullhantering(MysqlRec.Item("ordning"), "T")
            receptnr = nullhantering(MysqlRec.Item("receptnr"), "S")
            receptnamn = nullhantering(MysqlRec.Item("receptnamn"), "S")

            prodnr = nullhantering(MysqlRec.Item("prodnr"), "S")
            prodnamn = nullhantering(MysqlRec.Item("prodnamn"), "S")
            ' The source vikt column is read into antal and written back to the vikt column of
            ' satsark.
            antal = nullhantering(MysqlRec.Item("vikt"), "T")
            datum = nullhantering(MysqlRec.Item("datum"), "S")

            fargkod = nullhantering(MysqlRec.Item("fargkod"), "S")

            ' Exvikt is inserted the same way as vikt, as an unquoted literal produced by
            ' kommatillpunkt.
            Exvikt = nullhantering(MysqlRec.Item("Exvikt"), "T")

            ' The source column text is carried in radtext and inserted into the target column
            ' Text.
            radtext = nullhantering(MysqlRec.Item("text"), "S")
            lagertyp = nullhantering(MysqlRec.Item("lagertyp"), "S")
            fargkod = nullhantering(MysqlRec.Item("fargkod"), "S")

            kolumnnamn = ""
            kolumnvarden = ""
            ' Here SQLr builds the INSERT, while MysQLr keeps the SELECT text.
            SQLr = "INSERT INTO  satsark "
            kolumnnamn = kolumnnamn & "MytimeStamp,"
            kolumnvarden = kolumnvarden + "'" + gettimestamp() + "',"

            kolumnnamn = kolumnnamn & "satsnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "ordning,"
            ' ordning goes into the SQL text as a bare integer, between the satsnr and receptnr
            ' markers.
            kolumnvarden = kolumnvarden & ordning & ","
            kolumnnamn = kolumnnamn & "receptnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "receptnamn,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "prodnr,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "prodnamn,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "vikt,"
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(antal) + ","
            kolumnnamn = kolumnnamn & "datum,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "Exvikt,"
            kolumnvarden = kolumnvarden + " " + kommatillpunkt(Exvikt) + ","

            kolumnnamn = kolumnnamn & "Text,"
            kolumnvarden = kolumnvarden & "?,"

            kolumnnamn = kolumnnamn & "lagertyp,"
            kolumnvarden = kolumnvarden & "?,"
            kolumnnamn = kolumnnamn & "fargkod"
            kolumnvarden = kolumnvarden & "? "

            ' This produces INSERT INTO satsark (MytimeStamp,satsnr,ordning,...,fargkod) VALUES
            ' ('stamp',?,ordning,?,?,?,?, vikt,?, Exvikt,?,?,? );
            SQLr = SQLr & "(" & kolumnnamn & ") VALUES (" & kolumnvarden & ");"
            ' The nine "?" markers in kolumnvarden match the nine parameters below, in the same order.
            MyCommand = New OdbcCommand(SQLr, SQLDB)
            MyCommand.Parameters.AddWithValue("@satsnr", satsnr)
            MyCommand.Parameters.AddWithValue("@receptnr", receptnr)
            MyCommand.Parameters.AddWithValue("@receptnamn", receptnamn)
            MyCommand.Parameters.AddWithValue("@prodnr", prodnr)
            MyCommand.Parameters.AddWithValue("@prodnamn", prodnamn)
            MyCommand.Parameters.AddWithValue("@datum", datum)
            MyCommand.Parameters.AddWithValue("@text", radtext)
            MyCommand.Parameters.AddWithValue("@lagertyp", lagertyp)
            MyCommand.Parameters.AddWithValue("@fargkod", fargkod)
            ' Each source row gives exactly one executed INSERT, and the label count matches the
            ' number of rows attempted.
            MyCommand.ExecuteNonQuery()
        End While
        ' Closing mysqlDB also ends the reader, and closing SQLDB releases the insert connection.
        mysqlDB.Close()
        SQLDB.Close()
    End Sub

End Class
