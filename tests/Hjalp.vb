Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: one UI thread for all forms, the program's own start for its settings, the
''' database, keys, dialogs and printed pages.
''' </summary>
Module Hjalp
    ''' <summary>
    ''' Queue of test bodies that the single UI thread takes in order; Kor is the only code that
    ''' adds to it.
    ''' </summary>
    Private ReadOnly jobb As New BlockingCollection(Of Action)
    ''' <summary>
    ''' Created by the first Kor and kept for the whole run; as a background thread it does not keep
    ''' the process alive.
    ''' </summary>
    Private uitrad As Thread
    ''' <summary>
    ''' Read and set only on the UI thread, inside the queued jobs.
    ''' </summary>
    Private startad As Boolean

    ''' <summary>Runs the test body on the one UI thread, after the program's start has read the settings.</summary>
    Public Sub Kor(ByVal a As Action)
        ' The lock makes the first call create the thread only once; test parallelization is also
        ' disabled by the assembly attribute.
        SyncLock jobb
            If uitrad Is Nothing Then
                uitrad = New Thread(Sub()
                                        For Each j In jobb.GetConsumingEnumerable()
                                            j()
                                        Next
                                    End Sub)
                ' WinForms controls and modal dialogs need an STA thread, and every form of every
                ' test is created on this one thread.
                uitrad.SetApartmentState(ApartmentState.STA)
                uitrad.IsBackground = True
                uitrad.Start()
            End If
        End SyncLock
        ' fel and klar carry the outcome from the UI thread back to the calling test thread.
        Dim fel As Exception = Nothing
        Dim klar As New ManualResetEventSlim()
        jobb.Add(Sub()
                     Try
                         ' Starta runs once per process, before the first Tom, because Sql builds
                         ' its connection from settings that the program's start reads.
                         If Not startad Then
                             Starta(New String() {}, Nothing)
                             startad = True
                         End If
                         ' Tom runs before every body, so tables are empty and the number series
                         ' is back at 1.
                         Tom()
                         a()
                     Catch ex As Exception
                         ' The exception is kept rather than rethrown here, so the consumer loop
                         ' keeps running for later tests.
                         fel = ex
                     Finally
                         ' ToList takes a snapshot, because disposing a form removes it from
                         ' OpenForms during the loop; since every form is disposed even on
                         ' failure, the next access through Formular creates a fresh default
                         ' instance.
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                             f.Dispose()
                         Next
                         klar.Set()
                     End Try
                 End Sub)
        ' Blocks the test thread until the job has finished; ExceptionDispatchInfo rethrows with
        ' the original stack trace, so the test framework reports the real failure.
        klar.Wait()
        If fel IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(fel).Throw()
    End Sub

    ''' <summary>Runs the program's Sub Main; at its first tick, sees the opened window and closes it.</summary>
    Public Sub Starta(ByVal args() As String, ByVal se As Action(Of Form))
        ' The timer stops on its first tick, so it fires once; by then a form must be open,
        ' because OpenForms(0) throws on an empty collection.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim f As Form = Application.OpenForms(0)
                               If se IsNot Nothing Then se(f)
                               f.Close()
                           End Sub
        t.Start()
        MDlib.Main(args)
        t.Dispose()
    End Sub

    Public ReadOnly Property Formular As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs SQL on a database with "?" parameters; returns the first column of each row.</summary>
    Public Function Sql(ByVal databas As String, ByVal text As String, ParamArray varden() As Object) As List(Of Object)
        Dim svar As New List(Of Object)
        ' The DSN and password come from the program's globals, so Sql works only after Starta.
        Using cn As New OdbcConnection("DSN=" & odbcsourcer & ";Database=" & databas & ";Uid=v2000;Pwd=" & odbclosen)
            cn.Open()
            Dim cmd As New OdbcCommand(text, cn)
            ' ODBC binds "?" markers by position, so the repeated name "p" does not matter:
            ' Produkt passes prodnr, namn, typ, bestpunkt in the order of its four columns.
            For Each v In varden
                cmd.Parameters.AddWithValue("p", v)
            Next
            Using dr = cmd.ExecuteReader()
                ' FieldCount is 0 for DELETE, INSERT and UPDATE, so no Read is attempted and the
                ' result is an empty list.
                While dr.FieldCount > 0 AndAlso dr.Read()
                    svar.Add(dr(0))
                End While
            End Using
        End Using
        Return svar
    End Function

    Private Sub Tom()
        ' Tables in Recept, then in NMny; resetting nummerserie makes the next batch number 1,
        ' which SatsTests rely on when they query Satsnr '1'.
        For Each t In {"recept", "recepttillf", "anmarkning", "produktemb", "produktembtillf", "satsark", "satsarktillf", "synonymreg", "skyddsinfo"}
            Sql("Recept", "DELETE FROM " & t)
        Next
        Sql("NMny", "DELETE FROM produktreg")
        Sql("NMny", "DELETE FROM lagerlogg")
        Sql("NMny", "UPDATE nummerserie SET Nummer = 1")
    End Sub

    Public Sub Produkt(ByVal prodnr As String, ByVal namn As String, Optional ByVal bestpunkt As Double = 0, Optional ByVal typ As String = "")
        Sql("NMny", "INSERT INTO produktreg (Prodnr, Prodnamn, Produkttyp, Bestpunkt) VALUES (?,?,?,?)", prodnr, namn, typ, bestpunkt)
    End Sub

    Public Sub Lager(ByVal prodnr As String, ByVal antal As Double, Optional ByVal id As String = "IN", Optional ByVal datum As String = "2026-02-01")
        ' Each stock row gets KlientID and a new timestamp; datum is passed as a string.
        Sql("NMny", "INSERT INTO lagerlogg (ClientID, MyTimeStamp, Prodnr, ID, Datum, Antal) VALUES (?,?,?,?,?,?)", KlientID, gettimestamp(), prodnr, id, datum, antal)
    End Sub

    ''' <summary>A recipe line as saverecept writes it.</summary>
    Public Sub Receptrad(ByVal receptnr As String, ByVal namn As String, ByVal ordning As Integer, ByVal prodnr As String, ByVal vikt As Double, Optional ByVal status As String = "Aktiv", Optional ByVal fargkod As String = "", Optional ByVal extratext As String = "")
        ' Values follow the column list, not the parameter list: namn goes fourth, as Receptnamn,
        ' after ordning.
        Sql("Recept", "INSERT INTO recept (MyTimeStamp, Receptnr, Ordning, Receptnamn, Prodnr, Vikt, Status, Fargkod, Extratext) VALUES (?,?,?,?,?,?,?,?,?)",
            gettimestamp(), receptnr, ordning, namn, prodnr, vikt, status, fargkod, extratext)
    End Sub

    ''' <summary>Raises a key's KeyUp on a control, as a user's key press does.</summary>
    Public Sub Tangent(ByVal c As Control, ByVal k As Keys)
        ' OnKeyUp is Protected, so reflection calls it; only KeyUp handlers run, without KeyDown
        ' or KeyPress.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>The captions of the dialogs that Svara answered.</summary>
    Public ReadOnly Besvarade As New List(Of String)

    ''' <summary>Answers every modal dialog (message box, preview) with the result until disposed.</summary>
    Public Function Svara(ByVal svar As DialogResult) As System.Windows.Forms.Timer
        ' Clearing here means Besvarade holds only the dialogs answered during the current Using
        ' block.
        Besvarade.Clear()
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        ' Each 200 ms tick answers at most one modal form, so a second dialog waits for the next
        ' tick; a WinForms timer ticks only while a message loop runs, as a modal dialog's own
        ' loop does.
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then
                                       Besvarade.Add(f.Text)
                                       f.DialogResult = svar
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Renders a document through a PreviewPrintController; returns its pages.</summary>
    Public Function Sidor(ByVal doc As PrintDocument) As List(Of Bitmap)
        ' The preview controller renders the pages to images instead of a printer; Print runs the
        ' document's page handlers for every page.
        Dim pc As New PreviewPrintController()
        doc.PrintController = pc
        doc.Print()
        Return pc.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToList()
    End Function

    ''' <summary>True when the page holds the text drawn in that font at that place.</summary>
    Public Function Visar(ByVal sida As Bitmap, ByVal text As String, ByVal font As Font, ByVal x As Integer, ByVal y As Integer) As Boolean
        ' Draws the expected text in black on a white sheet of the page's size, then compares the
        ' two over a window 600 wide and 40 high that starts at (x, y).
        Dim prov As New Bitmap(sida.Width, sida.Height)
        Dim morka = 0
        Using g = Graphics.FromImage(prov)
            g.Clear(Color.White)
            g.DrawString(text, font, Brushes.Black, x, y)
        End Using
        For px = x To Math.Min(x + 600, sida.Width - 1)
            For py = y To Math.Min(y + 40, sida.Height - 1)
                ' Only pixels that are dark in the sample (red below 100) are checked, and one of
                ' them being light on the page (red above 160) fails; mid tones pass, which allows
                ' for antialiasing, and extra ink on the page is not checked, so "R" also matches
                ' "R49" drawn at the same place.
                If prov.GetPixel(px, py).R < 100 Then
                    morka += 1
                    If sida.GetPixel(px, py).R > 160 Then Return False
                End If
            Next
        Next
        ' False when the text draws nothing in the window, for example an empty string.
        Return morka > 0
    End Function
End Module
