' Declares the fields of a Windows Forms window: its controls, three print documents with print
' and preview dialogs, a menu strip, and counters and arrays kept between events. The constructor
' runs InitializeComponent before anything else, and Dispose releases the designer's component
' container before the base form is disposed. Besides the controls, the form holds shared state in
' private fields: string flags, page and row counters, and three parallel 21-slot arrays. Its
' event handlers can read and change these fields across separate events.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RecepthanteringF
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any handler bound with a Handles clause is moved to
    ''' the new object whenever the field is assigned. Until a control is assigned, the field is
    ''' Nothing.
    ''' </summary>
    Friend WithEvents RegLageGB As System.Windows.Forms.GroupBox
    Friend WithEvents SatsHisRB As System.Windows.Forms.RadioButton
    Friend WithEvents SatsRB As System.Windows.Forms.RadioButton
    Friend WithEvents ReceptRegRB As System.Windows.Forms.RadioButton
    Friend WithEvents Spara As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Ver As System.Windows.Forms.GroupBox
    Friend WithEvents Gnamn As System.Windows.Forms.Label
    Friend WithEvents KlientIdl As System.Windows.Forms.Label
    Friend WithEvents odbcsource As System.Windows.Forms.Label
    Friend WithEvents databas As System.Windows.Forms.Label
    Friend WithEvents datum As System.Windows.Forms.Label
    Friend WithEvents Versionl As System.Windows.Forms.Label
    Friend WithEvents AvslutaK As System.Windows.Forms.Button
    Friend WithEvents Huvud As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents IngårIReceptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OmtappningsorderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkyddsinformationsRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceptnamnTB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReceptkodCB As System.Windows.Forms.ComboBox
    Friend WithEvents ReceptViktL As System.Windows.Forms.Label
    Friend WithEvents FargkodCB As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Recept100B As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RaderaReceptB As System.Windows.Forms.Button
    Friend WithEvents SparaReceptB As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SatsviktL As System.Windows.Forms.Label
    Friend WithEvents SatsviktLL As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rrl As System.Windows.Forms.Label
    Friend WithEvents rmaxl As System.Windows.Forms.Label
    Friend WithEvents ColL As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RVersionL As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NastasatsnrL As System.Windows.Forms.Label
    ''' <summary>
    ''' Three separate PrintDocument fields follow. Each raises its own PrintPage events, so each
    ''' can produce a different printout through its own handlers.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents FG1CB As System.Windows.Forms.CheckBox
    Friend WithEvents StatusCB As System.Windows.Forms.ComboBox
    Friend WithEvents SatsinfoGB As System.Windows.Forms.GroupBox
    Friend WithEvents LagerUppCB As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Embtol2TB As System.Windows.Forms.TextBox
    Friend WithEvents Embtol1TB As System.Windows.Forms.TextBox
    Friend WithEvents Embvikt2tb As System.Windows.Forms.TextBox
    Friend WithEvents Embvikt1tb As System.Windows.Forms.TextBox
    Friend WithEvents EmbAntal2TB As System.Windows.Forms.TextBox
    Friend WithEvents EmbAntal1TB As System.Windows.Forms.TextBox
    Friend WithEvents Embtext2TB As System.Windows.Forms.TextBox
    Friend WithEvents Embtext1TB As System.Windows.Forms.TextBox
    Friend WithEvents Emb2CB As System.Windows.Forms.ComboBox
    Friend WithEvents Emb1CB As System.Windows.Forms.ComboBox
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents EMBTotL As System.Windows.Forms.Label
    Friend WithEvents EMB2SumL As System.Windows.Forms.Label
    Friend WithEvents EMB1SumL As System.Windows.Forms.Label
    Friend WithEvents SatsViktTB As System.Windows.Forms.TextBox
    Friend WithEvents OnskSatsviktL As System.Windows.Forms.Label
    Friend WithEvents ExtraMangdTB As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LagerLoggToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnmarkningLL As System.Windows.Forms.Label
    Friend WithEvents AnmarkningTB As System.Windows.Forms.TextBox
    Friend WithEvents RaderaSatsB As System.Windows.Forms.Button
    Friend WithEvents ProdnrL As System.Windows.Forms.Label
    Friend WithEvents ProdnrTB As System.Windows.Forms.TextBox
    Friend WithEvents ProdnrEnterL As System.Windows.Forms.Label
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents RKodTB As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

    ''' <summary>
    ''' These three strings have no initializer, so they start as Nothing, not as an empty string.
    ''' Code that reads them before assigning them must allow for that.
    ''' </summary>
    Dim ingreceptnr, hindutsk, engang As String
    ''' <summary>
    ''' Page counters live at form level so their values persist between successive PrintPage events
    ''' of one print job. A new job does not reset them unless code sets them back.
    ''' </summary>
    Dim newpage As Integer
    Dim pagenr As Integer
    ''' <summary>
    ''' This counter is set to zero explicitly. The other counters here start at zero simply because
    ''' that is the default for an Integer.
    ''' </summary>
    Dim embalagraknare As Integer = 0
    Dim r As Integer 'Raknare
    Dim c As Integer 'Kolumnraknare
    Dim utsktyp As String = ""
    Dim ll As Integer
    ''' <summary>
    ''' In Visual Basic the bound in Dim x(20) is the upper index, so forpack, embvikt and
    ''' embtolerans each have 21 slots, 0 to 20. Any index above 20 throws IndexOutOfRangeException.
    ''' </summary>
    Dim forpack(20) As String
    Dim embvikt(20) As Double
    ''' <summary>
    ''' This array has no As clause, so its elements are typed Object. Values stored in it are boxed
    ''' and converted late when read.
    ''' </summary>
    Dim embtolerans(20)
    Dim l As Integer
    Dim utskriftstatus As String

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields above are Nothing until it
    ''' has run. Any code added to this constructor should come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose, when disposing is True. On
            ' that path the other managed objects are still valid. components can be Nothing when
            ' no component was added to a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs whether disposing is True or False, so the form's own window
            ' resources are released in both cases.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
