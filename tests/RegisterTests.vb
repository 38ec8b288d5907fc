''' <summary>OmtappningsOrderF with EmballageF and SynonymF, SkyddsinfoReg, LagerLoggF, ExtraF and Testform.</summary>
Public Class RegisterTests

    ''' <summary>
    ''' OnClick is Protected; reflection raises Click on any control, not only on buttons that have
    ''' PerformClick.
    ''' </summary>
    Private Sub Klicka(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Function Tabell(ByVal g As DataGridView) As DataTable
        ' The grids are bound to a DataView; tests edit its DataTable the way a user's grid edits
        ' would, and the cast fails if DataSource is anything else.
        Return CType(g.DataSource, DataView).Table
    End Function

    <Fact>
    Public Sub SynonymSavedInSynonymFIsShownByTheOrder()
        Kor(Sub()
                Produkt("P9", "Vit grund 1 L")
                Receptrad("R1", "Vit grund", 0, "P1", 10)
                Dim s = Formular.SynonymF
                s.Show()
                ' An empty row is added before the filled one; the save is expected to skip it, as
                ' the single P9 shows.
                Tabell(s.DataGridView1).Rows.Add()
                Tabell(s.DataGridView1).Rows.Add("R1", "P9")
                s.Spara.PerformClick()
                Assert.Equal({"P9"}, Sql("Recept", "SELECT Synprodnr FROM synonymreg").Cast(Of String))
                Dim o = Formular.OmtappningsOrderF
                o.Show()
                ' Choosing R1 shows the recipe name, the saved synonym and that synonym's product
                ' name from produktreg.
                o.ReceptkodCB.SelectedItem = "R1"
                Assert.Equal({"Vit grund", "P9", "Vit grund 1 L"}, {o.ReceptnamnL.Text, o.SynonymTB.Text, o.Synnamnl.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub OrderSheetDrawsWeightTolerancePackagingAndLogo()
        Kor(Sub()
                Dim o = Formular.OmtappningsOrderF
                o.Show()
                o.ViktTB.Text = "2.5"
                o.ToleransTB.Text = "50"
                o.EMBTB.Text = "Hink 5 L"
                Using Svara(DialogResult.OK)
                    o.UtskriftB.PerformClick()
                End Using
                Dim sidor = Hjalp.Sidor(o.PrintDocument1)
                Assert.Equal(1, sidor.Count)
                ' The line reads "Vikt: " weight " kg  +/-" tolerance " gram" in LargeFontB at x
                ' 40; the packaging line is 64 pixels lower.
                Assert.True(Visar(sidor(0), "Vikt: 2.5 kg  +/-50 gram", LargeFontB, 40, 400))
                Assert.True(Visar(sidor(0), "Emballage: Hink 5 L", LargeFontB, 40, 464))
                o.ViktTB.Text = ""
                ' With an empty weight, nothing is drawn between "Vikt:" and "kg", and no default
                ' value appears.
                Assert.True(Visar(Hjalp.Sidor(o.PrintDocument1)(0), "Vikt:  kg  +/-50 gram", LargeFontB, 40, 400))
            End Sub)
    End Sub

    <Fact>
    Public Sub EmballageListsInsertsSavesAndHandsBackToTheOrder()
        Kor(Sub()
                ' The two EMB products fill FrEmballageCB; existing rows for R1 and R2 check that
                ' only the chosen recipe's packaging is loaded.
                Produkt("E1", "Hink 5 L", , "EMB")
                Produkt("E2", "Säck 25 kg", , "EMB")
                Sql("Recept", "INSERT INTO produktemb (MyTimeStamp, Receptnr, Emballage, Vikt, Tolerans) VALUES ('1', 'R1', 'Fat 200 L', 180, 500)")
                Sql("Recept", "INSERT INTO produktemb (MyTimeStamp, Receptnr, Emballage, Vikt, Tolerans) VALUES ('2', 'R2', 'Burk 1 L', 1, 10)")
                Dim f = Formular.EmballageF
                f.Show()
                f.ReceptnrTB.Text = "R1"
                Tangent(f.ReceptnrTB, Keys.Enter)
                Dim g = f.DataGridView1
                ' Enter on the recipe number loads only R1's row; column 2 holds the packaging
                ' name.
                Assert.Equal({"Fat 200 L"}, Tabell(g).Rows.Cast(Of DataRow).Select(Function(r) r(2)))
                f.FrEmballageCB.SelectedItem = "Hink 5 L"
                ' Choosing a packaging adds a row for it to the table.
                Assert.Equal(2, Tabell(g).Rows.Count)
                Dim rad = Tabell(g).Rows.Cast(Of DataRow).Single(Function(r) CStr(r(2)) = "Hink 5 L")
                rad("Vikt") = 5.5
                rad("Tolerans") = 40
                ' Another empty row, expected to be skipped by the save.
                Tabell(g).Rows.Add()
                f.Spara.PerformClick()
                Assert.Equal({5.5}, Sql("Recept", "SELECT Vikt FROM produktemb WHERE Emballage = 'Hink 5 L' AND Receptnr = 'R1'").Cast(Of Double))
                ' The tolerance is changed without Spara; choosing another packaging is expected
                ' to save the pending change, so 45 is in the database.
                rad("Tolerans") = 45
                f.FrEmballageCB.SelectedItem = "Säck 25 kg"
                Assert.Equal({45.0}, Sql("Recept", "SELECT Tolerans FROM produktemb WHERE Emballage = 'Hink 5 L'").Cast(Of Double))
                ' Looked up again after the second choice, and its index gives the grid cell to
                ' click.
                rad = Tabell(g).Rows.Cast(Of DataRow).Single(Function(r) CStr(r(2)) = "Hink 5 L")
                Dim i = Tabell(g).Rows.IndexOf(rad)
                g.CurrentCell = g(2, i)
                ' Raises CellContentClick through reflection as a click on the name cell; the
                ' order form then gets packaging, weight 5.5 and tolerance 45 as text.
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(2, i)})
                Dim o = Formular.OmtappningsOrderF
                Assert.Equal({"Hink 5 L", "5.5", "45"}, {o.EMBTB.Text, o.ViktTB.Text, o.ToleransTB.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub SkyddsinfoRowSavedWithSpara()
        Kor(Sub()
                Dim f = Formular.SkyddsinfoReg
                f.Show()
                ' Same pattern as the synonym test: an empty row first, then the one that must be
                ' saved.
                Tabell(f.DataGridView1).Rows.Add()
                Tabell(f.DataGridView1).Rows.Add("R1", "Skyddsblad 3", "Pärm F2")
                f.Spara.PerformClick()
                Assert.Equal({"Skyddsblad 3"}, Sql("Recept", "SELECT Skyddsblad FROM skyddsinfo").Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Public Sub LagerLoggFiltersSumsAndSavesAfterTheWarning()
        Kor(Sub()
                ' AB12 and AB13 match the prefix and the date, AC1 fails the prefix "AB" and AB14
                ' is dated before the From date.
                Lager("AB12", 5, "IN1", "2026-03-01")
                Lager("AB13", -2, "UT1", "2026-04-01")
                Lager("AC1", 7, "IN2", "2026-03-01")
                Lager("AB14", 9, "IN3", "2025-03-01")
                Dim f = Formular.LagerLoggF
                f.Show()
                ' A single page is expected right after Show.
                Assert.Single(Hjalp.Sidor(f.PrintDocument1))
                f.FromTB.Text = "2026-01-01"
                f.ProdnrTB.Text = "AB"
                Tangent(f.ProdnrTB, Keys.Enter)
                Dim t = Tabell(f.DataGridView1)
                ' The filter leaves AB13 and AB12, newest date first, and their sum is 5 + (-2) =
                ' 3.
                Assert.Equal({"AB13", "AB12"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Prodnr"))))
                Assert.Equal("3", f.SummaL.Text)
                ' Spara is disabled until the warning raised by clicking Gnamn is answered with
                ' OK; the save below works only after that, since PerformClick does nothing on a
                ' disabled button.
                Assert.False(f.Spara.Enabled)
                Using Svara(DialogResult.OK)
                    Klicka(f.Gnamn)
                End Using
                ' Row 0 is AB13; its -2 becomes -3.
                t.Rows(0)("Antal") = -3
                t.Rows.Add()
                f.Spara.PerformClick()
                Assert.Equal({-3.0}, Sql("NMny", "SELECT Antal FROM lagerlogg WHERE Prodnr = 'AB13'").Cast(Of Double))
                ' A row without Antal is added but not saved; printing must still give one page.
                t.Rows.Add(KlientID, gettimestamp(), "AB15", "UT2", "2026-05-01")
                Assert.Single(Hjalp.Sidor(f.PrintDocument1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExtraFImportsTheThreeStagingTables()
        Kor(Sub()
                Sql("Recept", "INSERT INTO recepttillf (Receptnr, Ordning, Receptnamn, Prodnr, Vikt) VALUES ('R7', 0, 'Grå', 'P1', 4.5), ('R7', 1, 'Grå', 'P2', 5.5)")
                Sql("Recept", "INSERT INTO produktembtillf (Receptnr, Emb, Vikt, Tolerans) VALUES ('R7', 'Fat', 180, 500)")
                Sql("Recept", "INSERT INTO satsarktillf (Satsnr, Ordning, Receptnr, Prodnr, Prodnamn, Vikt, Datum) VALUES ('77', 0, 'R7', 'P1', 'Titandioxid', 45, '2026-01-02')")
                Dim f = Formular.ExtraF
                f.Show()
                ' Each button imports one of the three staging tables into recept, produktemb or
                ' satsark.
                f.Button3.PerformClick()
                f.Button1.PerformClick()
                f.SatsarkivB.PerformClick()
                Assert.Equal({4.5, 5.5}, Sql("Recept", "SELECT Vikt FROM recept WHERE Receptnr = 'R7' ORDER BY Ordning").Cast(Of Double))
                Assert.Equal({"Fat"}, Sql("Recept", "SELECT Emballage FROM produktemb WHERE Receptnr = 'R7'").Cast(Of String))
                Assert.Equal({45.0}, Sql("Recept", "SELECT Vikt FROM satsark WHERE Satsnr = '77'").Cast(Of Double))
                Assert.Equal({"Titandioxid"}, Sql("Recept", "SELECT Prodnamn FROM satsark WHERE Satsnr = '77'").Cast(Of String))
                Assert.Equal({"1", "1"}, {f.Label1.Text, f.Label3.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub TestformPrintsDirectlyAndPreviews()
        Kor(Sub()
                Dim f = Formular.Testform
                f.Show()
                Dim utskrifter As New List(Of Boolean)
                ' EndPrint records whether each run was a preview: Button2's run is a preview,
                ' answered by Svara, and Button1 prints directly.
                AddHandler f.PrintDocument1.EndPrint, Sub(s, e) utskrifter.Add(CType(s, PrintDocument).PrintController.IsPreview)
                Using Svara(DialogResult.OK)
                    f.Button2.PerformClick()
                End Using
                f.Button1.PerformClick()
                Assert.Equal({True, False}, {utskrifter.First(), utskrifter.Last()})
                Dim bilder = Hjalp.Sidor(f.PrintDocument1)
                Assert.Equal(1, bilder.Count)
                ' The font is created here rather than taken from the program's shared fonts.
                Assert.True(Visar(bilder(0), "Large font Bold", New Font("Times New Roman", 14, FontStyle.Bold), 200, 50))
            End Sub)
    End Sub
End Class
