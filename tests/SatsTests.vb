''' <summary>RecepthanteringF in Satsutskrifter mode (the default) and batch history.</summary>
Public Class SatsTests

    ''' <summary>Recipe R1 of 50 (12.5 + 37.5) chosen in Satsutskrifter mode.</summary>
    Private Function Satslage() As RecepthanteringF
        ' R1 totals 50 (12.5 + 37.5) with color code RAL9010 and text "Rör" on its first line; R2
        ' is 10 with RAL5005.
        Produkt("P1", "Titandioxid")
        Produkt("P2", "Bindemedel")
        Receptrad("R1", "Vit grund", 0, "P1", 12.5, , "RAL9010", "Rör")
        Receptrad("R1", "Vit grund", 1, "P2", 37.5, , "RAL9010")
        Receptrad("R2", "Blå lack", 0, "P2", 10, , "RAL5005", "Sikta")
        ' P1 lines get LagerTyp "Tank" and all others "Fat", which the saved batch must copy per
        ' line.
        Sql("Recept", "UPDATE recept SET LagerTyp = IF(Prodnr = 'P1', 'Tank', 'Fat')")
        Dim f = Formular.RecepthanteringF
        f.Show()
        f.ReceptkodCB.SelectedIndex = 0
        Return f
    End Function

    ''' <summary>R1 chosen with batch weight 100: lines 25 and 75.</summary>
    Private Function Order() As RecepthanteringF
        Dim f = Satslage()
        ' A batch of 100 over a recipe of 50 gives factor 2, so the lines become 25 and 75.
        f.SatsViktTB.Text = "100"
        Tangent(f.SatsViktTB, Keys.Enter)
        Return f
    End Function

    ''' <summary>Utskrift, its preview answered.</summary>
    Private Sub Skriv(ByVal f As RecepthanteringF)
        Using Svara(DialogResult.OK)
            f.Spara.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Values of column c in grid rows 0 and 1, for recipes of two lines.
    ''' </summary>
    Private Function Kolumn(ByVal f As RecepthanteringF, ByVal c As Integer) As Double()
        Return {CDbl(f.DataGridView1(c, 0).Value), CDbl(f.DataGridView1(c, 1).Value)}
    End Function

    <Fact>
    Public Sub BatchWeightWithExtraAmountAndSpecViktScaleTheLines()
        Kor(Sub()
                Dim f = Satslage()
                ' The extra amount is left out of the scaling: (210 - 10) / 50 = 4 gives 50 and
                ' 150, while the label shows the full 210.
                f.ExtraMangdTB.Text = "10"
                f.SatsViktTB.Text = "210"
                Tangent(f.SatsViktTB, Keys.Enter)
                Assert.Equal({50.0, 150.0}, Kolumn(f, 5))
                Assert.Equal("210.000", f.SatsviktLL.Text)
                Dim g = f.DataGridView1
                g(6, 0).Value = "25"
                g.CurrentCell = g(6, 1)
                Tangent(g, Keys.Enter)
                Assert.Equal({25.0, 75.0}, Kolumn(f, 5))
                Assert.Equal("110.000", f.SatsviktLL.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintedOrderIsSavedUnderItsNumberAndTheNextGetsTheNext()
        Kor(Sub()
                Dim f = Order()
                Dim utskrifter As New List(Of Boolean)
                AddHandler f.PrintDocument1.EndPrint, Sub(s, e) utskrifter.Add(CType(s, PrintDocument).PrintController.IsPreview)
                Skriv(f)
                Assert.Equal({True, False}, {utskrifter.First(), utskrifter.Last()})
                ' Tom reset the series, so the first printed batch is saved as Satsnr 1 with its
                ' scaled weights and per-line LagerTyp.
                Assert.Equal({25.0, 75.0}, Sql("Recept", "SELECT Vikt FROM satsark WHERE Satsnr = '1' ORDER BY Ordning").Cast(Of Double))
                Assert.Equal({"R1", "R1"}, Sql("Recept", "SELECT Receptnr FROM satsark WHERE Satsnr = '1'").Cast(Of String))
                Assert.Equal({"Tank", "Fat"}, Sql("Recept", "SELECT LagerTyp FROM satsark WHERE Satsnr = '1' ORDER BY Ordning").Cast(Of String))
                Dim sida = Hjalp.Sidor(f.PrintDocument1)(0)
                ' The sheet rendered after the save shows the next number, 2.
                Assert.True(Visar(sida, "Batch nr: 2", LargeFontB, 580, 8))
                Assert.True(Visar(sida, rightpad("75.000"), SmallFontR, 160, 216))
                Assert.False(Visar(sida, rightpad("37.500"), SmallFontR, 160, 216))
                Skriv(f)
                Assert.Equal(2, Sql("Recept", "SELECT Vikt FROM satsark WHERE Satsnr = '2'").Count)
                ' The second print saves under 2, so the series reports 3 as the next number.
                Assert.Equal("3", getnummer("Kolla", "Nästa satsnr"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BatchHistoryLoadsAndDeletesABatchLoggingEachLine()
        Kor(Sub()
                Dim f = Order()
                Skriv(f)
                f.ReceptkodCB.SelectedIndex = 1
                f.SatsHisRB.Checked = True
                ' History lists one entry per batch, as number - recipe name - date.
                Assert.Equal({"1 - Vit grund - " & today}, f.ReceptkodCB.Items.Cast(Of String))
                f.ReceptkodCB.SelectedIndex = 0
                Assert.Equal({25.0, 75.0}, Kolumn(f, 5))
                Assert.Equal({"Rör", ""}, {f.DataGridView1(3, 0).Value, f.DataGridView1(3, 1).Value})
                Assert.Equal("RAL9010", f.FargkodCB.Text)
                Assert.Equal(1, rr)
                Using Svara(DialogResult.OK)
                    f.RaderaSatsB.PerformClick()
                End Using
                ' Deleting the batch removes its satsark rows and writes each line to lagerlogg
                ' with ID "Sats" plus the batch number and its weight as Antal.
                Assert.Empty(Sql("Recept", "SELECT Vikt FROM satsark"))
                Assert.Equal({"P1", "P2"}, Sql("NMny", "SELECT Prodnr FROM lagerlogg WHERE ID = 'Sats1' ORDER BY Prodnr").Cast(Of String))
                Assert.Equal({25.0, 75.0}, Sql("NMny", "SELECT Antal FROM lagerlogg WHERE ID = 'Sats1' ORDER BY Prodnr").Cast(Of Double))
            End Sub)
    End Sub

    <Fact>
    Public Sub FargkodLoadsItsRecipe()
        Kor(Sub()
                Dim f = Satslage()
                ' Fargkod items read "color - recipe code"; choosing one loads that recipe.
                f.FargkodCB.SelectedItem = "RAL5005 - R2"
                Assert.Equal("Blå lack", f.ReceptnamnTB.Text)
                Assert.Equal({"P2", "Sikta"}, {f.DataGridView1(1, 0).Value, f.DataGridView1(3, 0).Value})
                Assert.Equal("10.000", f.ReceptViktL.Text)
                f.SatsViktTB.Text = "20"
                Tangent(f.SatsViktTB, Keys.Enter)
                Skriv(f)
                Assert.Equal({"R2"}, Sql("Recept", "SELECT Receptnr FROM satsark WHERE Satsnr = '1'").Cast(Of String))
                f.ReceptRegRB.Checked = True
                f.SatsRB.Checked = True
                ' Switching mode away and back rebuilds the list, with RAL5005 before RAL9010.
                Assert.Equal({"RAL5005 - R2", "RAL9010 - R1"}, f.FargkodCB.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub IngarIReceptListsExactlyTheRecipesUsingTheProductOverPages()
        Kor(Sub()
                ' Fifty recipes use P1, and R25B does not; the list must hold exactly R01 to R50.
                For i = 1 To 50
                    Receptrad("R" & i.ToString("00"), "Recept " & i, 0, "P1", 1)
                Next
                Receptrad("R25B", "Utan P1", 0, "P2", 1)
                Dim f = Formular.RecepthanteringF
                f.Show()
                f.IngårIReceptToolStripMenuItem.PerformClick()
                f.ProdnrTB.Text = "P1"
                Using Svara(DialogResult.OK)
                    Tangent(f.ProdnrTB, Keys.Enter)
                End Using
                Dim sidor = Hjalp.Sidor(f.PrintDocument3)
                ' 48 lines fit on the first page, 20 pixels apart from y 110, so R49 and R50 go to
                ' page 2.
                Assert.Equal(2, sidor.Count)
                For i = 1 To 48
                    Assert.True(Visar(sidor(0), "R" & i.ToString("00"), SmallFontR, 80, 110 + 20 * (i - 1)), "R" & i)
                Next
                Assert.True(Visar(sidor(1), "R49", SmallFontR, 80, 110))
                Assert.True(Visar(sidor(1), "R50", SmallFontR, 80, 130))
                ' A lone "R" finds nothing on the third line of page 2, so no further recipe is
                ' listed after R50.
                Assert.False(Visar(sidor(1), "R", SmallFontR, 80, 150))
            End Sub)
    End Sub
End Class
