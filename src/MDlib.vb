Imports System.Data.Odbc

''' <summary>
''' The program's start, its settings, print resources, the values the forms pass between their
''' routines, and the routines they share.
''' </summary>
Module MDlib
    'Inställningar, läses i Main från programmets App.config
    Public odbcsourcer, databasnamn, receptdatabas, odbclosen As String
    Public KlientID, Firmanamn, Prognamn, sokvag As String
    Public vernr As String
    Public today As String

    'Utskriftsresurser
    Public XXLargeFontB As New Font("Arial", 22, FontStyle.Bold)
    Public XLargeFontB As New Font("Arial", 18, FontStyle.Bold)
    Public LargeFontB As New Font("Arial", 14, FontStyle.Bold)
    Public OrdFontB As New Font("Arial", 12, FontStyle.Bold)
    Public SmallFontB As New Font("Arial", 10, FontStyle.Bold)
    Public SmallFontR As New Font("Arial", 10, FontStyle.Regular)
    Public BlackFont As Brush = Brushes.Black
    Public blackPen As New Pen(Color.Black)

    'Gemensamma värden för recept och satser
    Public Rreceptnr, Rreceptnamn, Rprodnr, Rprodnamn, Rextratext, Rversion As String
    Public Rlagertyp, Rfargkod, Rstatus, RSIkod As String
    Public Rvikt, Rstvikt1 As Double
    Public rr As Integer
    'Produkt som hamptaprodukt hämtar
    Public pprodnr, pprodnamn As String
    Public pantal, pbestpunkt As Double

    Dim senastestamp As Long

    ''' <summary>
    ''' Reads the settings, then runs the form named by the first argument through its default
    ''' instance, RecepthanteringF when no form is named.
    ''' </summary>
    Sub Main(ByVal args() As String)
        Dim inst = System.Configuration.ConfigurationManager.OpenExeConfiguration(GetType(MDlib).Assembly.Location).AppSettings.Settings
        odbcsourcer = inst("odbcsourcer").Value
        databasnamn = inst("databasnamn").Value
        receptdatabas = inst("receptdatabas").Value
        odbclosen = inst("odbclosen").Value
        KlientID = inst("KlientID").Value
        Firmanamn = inst("Firmanamn").Value
        Prognamn = inst("Prognamn").Value
        sokvag = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, inst("sokvag").Value).TrimEnd("/"c, "\"c) & IO.Path.DirectorySeparatorChar
        vernr = GetType(MDlib).Assembly.GetName().Version.ToString()
        today = Format(Now, "yyyy-MM-dd")

        Application.EnableVisualStyles()
        Dim formnamn As String = "RecepthanteringF"
        If args.Length > 0 Then formnamn = args(0)
        Application.Run(CallByName(My.Forms, formnamn, CallType.Get))
    End Sub

    ''' <summary>
    ''' "S" gives the value as text, "" for DBNull or Nothing. "T" gives it as a number, 0 when it
    ''' is DBNull, Nothing, "" or not numeric.
    ''' </summary>
    Public Function nullhantering(ByVal varde As Object, ByVal typ As String)
        If typ = "T" Then
            If IsDBNull(varde) OrElse Not IsNumeric(varde) Then Return 0.0
            Return CDbl(varde)
        End If
        If IsDBNull(varde) OrElse varde Is Nothing Then Return ""
        Return CStr(varde)
    End Function

    ''' <summary>
    ''' The value as text with decimal commas turned into points, as SQL wants numbers.
    ''' </summary>
    Public Function kommatillpunkt(ByVal varde As Object) As String
        Return Replace(CStr(varde), ",", ".")
    End Function

    ''' <summary>
    ''' A key for the MyTimeStamp columns, taken from the clock and raised by one whenever the clock
    ''' has not moved since the last call.
    ''' </summary>
    Public Function gettimestamp() As String
        Dim stamp As Long = Now.Ticks
        If stamp <= senastestamp Then stamp = senastestamp + 1
        senastestamp = stamp
        Return CStr(stamp)
    End Function

    ''' <summary>
    ''' Pads a number's text on the left so printed weights line up on the right.
    ''' </summary>
    Public Function rightpad(ByVal text As Object) As String
        Return CStr(text).PadLeft(12)
    End Function

    ''' <summary>
    ''' The table's rows for an adapter's Update, but an empty added one: under Mono, clicking a
    ''' grid's new-row line leaves such a row in the bound table, and it is not saved.
    ''' </summary>
    Public Function sparbararader(ByVal tabell As DataTable) As DataRow()
        Return tabell.Rows.Cast(Of DataRow).Where(Function(rad) rad.RowState <> DataRowState.Added OrElse Not rad.ItemArray.All(Function(v) IsDBNull(v))).ToArray()
    End Function

    Private Function anslutning(ByVal databas As String) As OdbcConnection
        Dim cn As New OdbcConnection("DSN=" & odbcsourcer & "; Database=" & databas & ";Uid=v2000;Pwd=" & odbclosen)
        cn.Open()
        Return cn
    End Function

    ''' <summary>
    ''' The number series of databasnamn. "Kolla" reads the series' next number; any other typ
    ''' takes it and moves the series on by one.
    ''' </summary>
    Public Function getnummer(ByVal typ As String, ByVal namn As String) As String
        Using cn As OdbcConnection = anslutning(databasnamn)
            Dim cmd As New OdbcCommand("SELECT Nummer FROM Nummerserie WHERE Namn = ?", cn)
            cmd.Parameters.AddWithValue("Namn", namn)
            Dim nummer As String = nullhantering(cmd.ExecuteScalar(), "S")
            If typ <> "Kolla" Then
                cmd = New OdbcCommand("UPDATE Nummerserie SET Nummer = Nummer + 1 WHERE Namn = ?", cn)
                cmd.Parameters.AddWithValue("Namn", namn)
                cmd.ExecuteNonQuery()
            End If
            Return nummer
        End Using
    End Function

    ''' <summary>
    ''' With "LikaNr", looks pprodnr up in produktreg and sets pprodnamn, pbestpunkt and pantal,
    ''' "" and 0 when there is no such product. Returns the product number found.
    ''' </summary>
    Public Function hamptaprodukt(ByVal typ As String) As String
        pprodnamn = ""
        pbestpunkt = 0
        pantal = 0
        hamptaprodukt = ""
        If typ <> "LikaNr" Then Exit Function
        Using cn As OdbcConnection = anslutning(databasnamn)
            Dim cmd As New OdbcCommand("SELECT Prodnr, Prodnamn, Bestpunkt FROM produktreg WHERE Prodnr = ?", cn)
            cmd.Parameters.AddWithValue("Prodnr", nullhantering(pprodnr, "S"))
            Using reader As OdbcDataReader = cmd.ExecuteReader()
                If reader.Read() Then
                    hamptaprodukt = nullhantering(reader("Prodnr"), "S")
                    pprodnamn = nullhantering(reader("Prodnamn"), "S")
                    pbestpunkt = nullhantering(reader("Bestpunkt"), "T")
                    pantal = getproduktsaldo(hamptaprodukt)
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The product's stock balance: the sum of its Antal rows in LagerLogg.
    ''' </summary>
    Public Function getproduktsaldo(ByVal prodnr As String) As Double
        Using cn As OdbcConnection = anslutning(databasnamn)
            Dim cmd As New OdbcCommand("SELECT SUM(Antal) FROM LagerLogg WHERE Prodnr = ?", cn)
            cmd.Parameters.AddWithValue("Prodnr", nullhantering(prodnr, "S"))
            Return nullhantering(cmd.ExecuteScalar(), "T")
        End Using
    End Function
End Module
