' Recipe-form handlers that read and write recipe data over ODBC and print the recipes a product
' is used in. Each database method builds its own connection string from MDlib settings and opens
' a new connection. hamtafargkod fills FargkodCB, hamtaanmarkning and sparanmarkning read and
' replace a recipe's single remark row, and PrintDocument3_PrintPage lists the recipes that
' contain the product typed in ProdnrTB. Printing uses the form field ingreceptnr as a cursor
' between pages, so ProdnrTB_KeyUp must reset it before the preview opens. The remaining handlers
' move focus, copy MDlib values into boxes and recompute package counts.
Imports System.Data.Odbc
Imports System.Drawing.Printing

Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds FargkodCB from each distinct fargkod/receptnr pair in recept, shown as "fargkod -
    ''' receptnr", after setting forpack entries 1 to 10 to empty strings. Pairs whose fargkod is
    ''' two characters or shorter after nullhantering are skipped. ll ends one higher than the
    ''' number of items added, so three long codes leave ll = 4. When the query returns no rows, the
    ''' list is not cleared and keeps its old items.
    ''' </summary>
    Public Sub hamtafargkod()
        Dim pp As Integer
        For pp = 1 To 10
            forpack(pp) = ""
        Next

        Dim objConn As OdbcConnection
        Dim objCmd As OdbcCommand
        Dim objReader As OdbcDataReader
        Dim sqlstring As String
        Dim konstr As String
        Dim Rfargkod As String
        Dim Rreceptnr As String


        konstr = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.receptdatabas & ";Uid=v2000;Pwd=" & MDlib.odbclosen

        objConn = New OdbcConnection(konstr)
        objConn.Open()
        'SQL-sats
        sqlstring = "SELECT fargkod, receptnr FROM recept GROUP BY fargkod, receptnr"

        objCmd = New OdbcCommand(sqlstring, objConn)
        'Utför SQL_satsen
        objReader = objCmd.ExecuteReader(CommandBehavior.CloseConnection)
        ll = 1

        If objReader.HasRows Then
            FargkodCB.Items.Clear()
            Do While objReader.Read = True
                Rfargkod = MDlib.nullhantering(objReader("fargkod"), "S")
                Rreceptnr = MDlib.nullhantering(objReader("receptnr"), "S")
                If Len(Rfargkod) > 2 Then

                    FargkodCB.Items.Add(Rfargkod & " - " & Rreceptnr)

                    ll += 1
                End If
            Loop
        Else
            ' The reader was opened with CloseConnection, so closing it here also closes the
            ' connection before the early exit.
            objReader.Close()
            Exit Sub
        End If
        'stänger förbindelsen till databasen

        objConn.Close()


    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub

    ''' <summary>
    ''' Returns the AnmText stored for receptnr rn, or "" when no row matches. With no As clause,
    ''' the result is typed Object. If several rows match, the loop leaves the text of the last row
    ''' read.
    ''' </summary>
    Public Function hamtaanmarkning(rn As String)
        hamtaanmarkning = ""
        Dim objConn As OdbcConnection
        Dim objCmd As OdbcCommand
        Dim objReader As OdbcDataReader
        Dim sqlstring As String
        Dim constring As String
        constring = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.receptdatabas & ";Uid=v2000;Pwd=" & MDlib.odbclosen
        ' Create the ODBC connection object
        objConn = New OdbcConnection(constring)

        ' Open the connection to the database
        objConn.Open()

        sqlstring = "SELECT * FROM anmarkning "
        sqlstring &= " Where receptnr = ? "
        objCmd = New OdbcCommand(sqlstring, objConn)
        ' ODBC binds ? markers by position, so the parameter name is only a label and the order of
        ' AddWithValue calls must match the markers. A Nothing rn is sent as "".
        objCmd.Parameters.AddWithValue("receptnr", If(rn, ""))

        ' Execute the SQL statement.
        objReader = objCmd.ExecuteReader(CommandBehavior.CloseConnection)

        If objReader.HasRows Then
            Do While objReader.Read = True
                hamtaanmarkning = MDlib.nullhantering(objReader("AnmText"), "S")
            Loop
        Else
            objReader.Close()
            Exit Function
        End If


        ' Free up resources
        objConn.Close()

    End Function


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Every change to the text, including each keystroke, reruns hamptainnerecept.
    ''' </summary>
    Private Sub RKodTB_TextChanged(sender As Object, e As EventArgs) Handles RKodTB.TextChanged
        hamptainnerecept()
    End Sub

    Private Sub SatsviktLL_Click(sender As Object, e As EventArgs) Handles SatsviktLL.Click

    End Sub

    ''' <summary>
    ''' The old remark is deleted before the new one is inserted, so each recipe keeps a single
    ''' remark row. Both statements run in one transaction, so the old remark stays if the insert
    ''' fails. The function returns "YES" only when both statements ran.
    ''' </summary>
    Public Function sparanmarkning(ByVal rnr)
        Dim objConn As OdbcConnection
        Dim objCmd As OdbcCommand
        Dim sqlstring As String
        Dim constring As String
        constring = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.receptdatabas & ";Uid=v2000;Pwd=" & MDlib.odbclosen
        ' Create the ODBC connection object
        objConn = New OdbcConnection(constring)

        ' Open the connection to the database
        objConn.Open()
        ' Both commands below are given tr, because a command run on a connection with an open
        ' local transaction must carry that transaction.
        Dim tr As OdbcTransaction = objConn.BeginTransaction()
        sqlstring = "DELETE FROM anmarkning "
        sqlstring &= " Where receptnr = ? "

        ' Create an ODBC command object for the SQL statement
        objCmd = New OdbcCommand(sqlstring, objConn)
        objCmd.Transaction = tr
        objCmd.Parameters.AddWithValue("receptnr", Convert.ToString(rnr))

        ' Execute the SQL statement.
        objCmd.ExecuteNonQuery()


        Dim fTill As String = ""
        Dim vTill As String = ""

        ' Create SQL statements
        sqlstring = "INSERT INTO  Anmarkning "

        ' The column list and the marker list are built in step, so each column lines up with one
        ' ? marker and with one parameter added below in the same order.
        fTill = fTill & "receptnr,"
        vTill = vTill & "?,"

        fTill = fTill & "AnmText"
        vTill = vTill & "?"


        sqlstring = sqlstring & "(" & fTill & ") VALUES (" & vTill & ");"

        ' Create an ODBC command object for the SQL statement
        objCmd = New OdbcCommand(sqlstring, objConn)
        objCmd.Transaction = tr
        objCmd.Parameters.AddWithValue("receptnr", Convert.ToString(rnr))
        objCmd.Parameters.AddWithValue("AnmText", MDlib.kommatillpunkt(MDlib.nullhantering(AnmarkningTB.Text, "S")))

        ' Execute the SQL statement.
        Try
            objCmd.ExecuteNonQuery()
        Catch
            ' If the insert fails, the delete is undone and the connection closed, and then the
            ' original exception is rethrown, so the caller gets the error instead of "YES".
            tr.Rollback()
            objConn.Close()
            Throw
        End Try
        tr.Commit()
        objConn.Close()
        sparanmarkning = "YES"
    End Function

    ''' <summary>
    ''' Enter hides the product-number prompt and empties ingreceptnr, so the first page's query
    ''' takes every receptnr greater than an empty string. It then opens the preview maximized.
    ''' Other keys do nothing.
    ''' </summary>
    Private Sub ProdnrTB_KeyUp(sender As Object, e As KeyEventArgs) Handles ProdnrTB.KeyUp
        ' för att få lista på vilka recept en produkt är ingrediens i
        If e.KeyCode = Keys.Enter Then
            ProdnrL.Visible = False
            ProdnrTB.Visible = False
            ProdnrEnterL.Visible = False
            ingreceptnr = ""
            PrintPreviewDialog1.Document = PrintDocument3
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Runs once per page. Each call opens a connection and selects the recept rows for
    ''' ProdnrTB.Text whose receptnr is greater than ingreceptnr, in ascending order. Each printed
    ''' row stores its receptnr back into ingreceptnr, so the next page resumes after the last
    ''' recipe printed. Rows start at y = 110 and step by 20, and the check runs after drawing, so a
    ''' page holds 48 rows (110 + 20 × 48 = 1070 &gt; 1060) before HasMorePages is set.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Dim objConn As OdbcConnection
        Dim objCmd As OdbcCommand
        Dim objReader As OdbcDataReader
        Dim sidpos As Integer
        sidpos = e.MarginBounds.Top

        Dim konstr As String

        Dim sqlstring As String

        sqlstring = ""
        konstr = "DSN=" & MDlib.odbcsourcer & "; Database=" & MDlib.receptdatabas & ";Uid=v2000;Pwd=" & MDlib.odbclosen
        ' Create the ODBC connection object
        objConn = New OdbcConnection(konstr)

        ' Open the connection to the database
        objConn.Open()


        sqlstring = "SELECT prodnr, receptnr "

        sqlstring &= " FROM recept "

        sqlstring &= " where prodnr = ? "

        sqlstring &= "AND receptnr > ? "


        sqlstring &= " ORDER by receptnr;"

        objCmd = New OdbcCommand(sqlstring, objConn)
        objCmd.Parameters.AddWithValue("prodnr", ProdnrTB.Text)
        objCmd.Parameters.AddWithValue("receptnr", If(ingreceptnr, ""))
        ' Execute the SQL statement.
        objReader = objCmd.ExecuteReader(CommandBehavior.CloseConnection)

        Dim kolpos As Integer
        Dim radpos As Integer


        kolpos = 40
        radpos = 8

        ' The heading is placed at fixed coordinates, while the rule below is drawn at the top of
        ' e.MarginBounds.
        e.Graphics.DrawString(MDlib.Firmanamn, MDlib.LargeFontB, MDlib.BlackFont, kolpos, radpos)

        e.Graphics.DrawString("Ingår i recept", MDlib.LargeFontB, MDlib.BlackFont, 580, radpos)
        radpos = radpos + 22

        e.Graphics.DrawString("Datum: " & MDlib.today, MDlib.SmallFontR, MDlib.BlackFont, 580, radpos)

        radpos = radpos + 30
        e.Graphics.DrawString("Produkt ", MDlib.SmallFontB, MDlib.BlackFont, kolpos, radpos)

        e.Graphics.DrawString(ProdnrTB.Text, MDlib.SmallFontR, MDlib.BlackFont, kolpos + 60, radpos)


        radpos = radpos + 20

        ' skriver en linje över rubrikerna
        radpos = 80
        Dim startP, endP As Point
        startP = New Point(40, sidpos)
        endP = New Point(780, sidpos)
        e.Graphics.DrawLine(MDlib.blackPen, startP, endP)

        sidpos = sidpos + 4

        radpos = radpos + 20

        ' List rows start at a fixed y of 110, whatever margin the rule above used.
        sidpos = 110

        Do While objReader.Read = True
            ingreceptnr = MDlib.nullhantering(objReader("RECEPTNR"), "S")
            e.Graphics.DrawString(ingreceptnr, MDlib.SmallFontR, MDlib.BlackFont, 80, sidpos)
            sidpos = sidpos + 20

            If engang <> 1 Then
                engang = 1
            End If
            If sidpos > 1060 Then
                e.HasMorePages = True
                ' pagenr and newpage are form counters that grow by one for each extra page. The
                ' reader is closed before leaving, which also closes the connection.
                pagenr = pagenr + 1
                sidpos = 100
                newpage = newpage + 1
                objReader.Close()
                Exit Sub
            End If
        Loop
        objReader.Close()
        ' Resetting the cursor after the last page means that a print started from the preview
        ' dialog, which renders the document again, begins with the first recipe.
        ingreceptnr = ""

    End Sub


    ''' <summary>
    ''' Depending on the checked radio button, focus moves to SatsViktTB or TextBox1 and a
    ''' Right-arrow and a Backspace keystroke are queued. SendKeys delivers them to whichever
    ''' control has focus when they are processed.
    ''' </summary>
    Private Sub ReceptkodCB_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceptkodCB.Validated
        If SatsRB.Checked = True Then   ' det är sats eller receptregistrering
            SatsViktTB.Focus()
            SendKeys.Send("{Right}")
            SendKeys.Send("{BS}")
        ElseIf ReceptRegRB.Checked = True Then
            TextBox1.Focus()
            SendKeys.Send("{Right}")
            SendKeys.Send("{BS}")
        End If
    End Sub

    ''' <summary>
    ''' Whenever the combo loses focus, both boxes are overwritten with MDlib.Rreceptnamn and
    ''' MDlib.Rreceptnr. Typed text that differs from those values is therefore replaced.
    ''' </summary>
    Private Sub ReceptkodCB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceptkodCB.LostFocus
        ReceptnamnTB.Text = MDlib.Rreceptnamn    ' textboxen ReceptnamnTB
        ReceptkodCB.Text = MDlib.Rreceptnr
        DataGridView1.Focus()
    End Sub
    Private Sub ReceptkodCB_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceptkodCB.TextUpdate

    End Sub

    Private Sub ReceptkodCB_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceptkodCB.SelectionChangeCommitted

        DataGridView1.Focus()

    End Sub

    Private Sub DataGridView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.GotFocus
    End Sub

    Private Sub SatsViktTB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles SatsViktTB.KeyPress
    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub

    ''' <summary>
    ''' Every key release refills SatsViktTB from SatsviktLL, and only Enter goes further. It runs
    ''' OmrakningFromRecept. Then, when Embvikt1tb holds a weight above zero and embalagraknare is
    ''' 0, it sets EmbAntal1TB to SatsViktTB divided by that weight, for example 100 / 25 = 4. The
    ''' &gt; 0 test keeps the divisor from being zero. SatsViktTB is then cleared.
    ''' </summary>
    Private Sub ExtraMangdTB_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExtraMangdTB.KeyUp
        SatsViktTB.Text = SatsviktLL.Text
        If e.KeyCode = Keys.Enter Then
            OmrakningFromRecept()
            If MDlib.nullhantering(Embvikt1tb.Text, "T") > 0 And embalagraknare = 0 Then
                EmbAntal1TB.Text = MDlib.nullhantering(SatsViktTB.Text, "T") / MDlib.nullhantering(Embvikt1tb.Text, "T")
            End If
            SatsViktTB.Text = ""

        End If

    End Sub
    Private Sub EmbAntal1TB_MarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EmbAntal1TB.MarginChanged
    End Sub

End Class
