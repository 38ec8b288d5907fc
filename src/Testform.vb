' A Windows Forms test page that prints four lines of sample text in Times New Roman, bold and
' regular at 14 and 10 points. Buttons and menu items offer the same three routes: a preview
' window, a direct print to the default printer, or a print after picking a printer in a dialog.
' Every route uses the one PrintDocument1, whose PrintPage handler draws the page each time, so
' all routes give the same output. Each print route assigns a fresh controller just before Print.
Imports System.Drawing.Printing

Public Class Testform


    Private Sub Testform_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        'Using direct PrintDocument Printing
        PrintDocument1.PrinterSettings.Copies = 1
        ' A preview leaves its own print controller on the document; a print goes to the printer
        ' through a standard one.
        PrintDocument1.PrintController = New Printing.StandardPrintController()
        PrintDocument1.Print()

    End Sub

    ''' <summary>
    ''' Draws a single page, since HasMorePages is never set, so printing ends after this call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Brush and fonts are created on each call and disposed at the end, so repeated previews
        ' and prints do not pile up GDI objects.
        Dim newBrush As New SolidBrush(Color.Black)
        Dim printFontSmallBold As New Font("Times New Roman", 10, System.Drawing.FontStyle.Bold)
        Dim printFontSmall As New Font("Times New Roman", 10, System.Drawing.FontStyle.Regular)

        Dim printFont As New Font("Times New Roman", 14, System.Drawing.FontStyle.Bold)
        Dim printFont2 As New Font("Times New Roman", 14, System.Drawing.FontStyle.Regular)

        ' All text starts 200 page units from the left, with rows 50 units apart from 50 down to
        ' 200.
        e.Graphics.DrawString("Large font Bold", printFont, newBrush, 200, 50)
        e.Graphics.DrawString("Large font Regular", printFont2, newBrush, 200, 100)

        e.Graphics.DrawString("Small font Bold", printFontSmallBold, newBrush, 200, 150)
        e.Graphics.DrawString("Small font Regular", printFontSmall, newBrush, 200, 200)
        newBrush.Dispose()
        printFontSmallBold.Dispose()
        printFontSmall.Dispose()
        printFont.Dispose()
        printFont2.Dispose()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The preview also renders through PrintDocument1_PrintPage.
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Linking the document lets the dialog change PrintDocument1's printer settings, which
        ' then carry over to later direct prints.
        PrintDialog1.Document = PrintDocument1
        ' Cancel or close skips printing.
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrintController = New Printing.StandardPrintController()
            PrintDocument1.Print()
        End If

    End Sub

    'Alternativ 1
    Private Sub UtskriftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UtskriftToolStripMenuItem.Click
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub DirektutskriftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DirektutskriftToolStripMenuItem.Click
        ' Copies is set back to 1 because the printer dialog may have left another count on the
        ' shared settings.
        PrintDocument1.PrinterSettings.Copies = 1
        PrintDocument1.PrintController = New Printing.StandardPrintController()
        PrintDocument1.Print()
    End Sub


    Private Sub VäljskrivareToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VäljskrivareToolStripMenuItem.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrintController = New Printing.StandardPrintController()
            PrintDocument1.Print()
        End If
    End Sub
End Class
