''' <summary>The error paths that the jobs rest on: an unknown recipe, an empty batch weight, an unknown product, an unreachable database.</summary>
Public Class FelTests

    <Fact>
    Public Sub UnreachableDatabaseIsShownWhenTheRecipesAreListed()
        ' Kor empties the test tables before each body, so every test builds its own rows and
        ' starts without leftovers from earlier tests.
        Kor(Sub()
                Dim f = Formular.RecepthanteringF
                f.Show()
                ' odbcsourcer is shared state that Sql also reads, so the Finally restores it;
                ' without that, every later test would connect to "Saknas".
                Dim kalla = odbcsourcer
                odbcsourcer = "Saknas"
                Try
                    ' The text change must happen inside the Using block, because disposing the
                    ' timer stops it from answering dialogs and a later dialog would block the UI
                    ' thread.
                    Using Svara(DialogResult.OK)
                        f.RKodTB.Text = "R"
                    End Using
                Finally
                    odbcsourcer = kalla
                End Try
                ' Svara clears Besvarade when it starts, so this checks that exactly one dialog
                ' was answered during the text change and that its caption was "Fel".
                Assert.Equal({"Fel"}, Besvarade)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnknownRecipeChoiceLeavesAnEmptyGrid()
        Kor(Sub()
                Receptrad("R1", "Vit grund", 0, "P1", 10)
                Dim f = Formular.RecepthanteringF
                f.Show()
                ' The recipe rows are deleted after the form has listed them, so choosing index 0
                ' finds no lines; the weight label shows zero as ".000".
                Sql("Recept", "DELETE FROM recept")
                f.ReceptkodCB.SelectedIndex = 0
                Assert.Null(f.DataGridView1(1, 0).Value)
                Assert.Equal(".000", f.ReceptViktL.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EmptyBatchWeightScalesToZero()
        Kor(Sub()
                Receptrad("R1", "Vit grund", 0, "P1", 10)
                Dim f = Formular.RecepthanteringF
                f.Show()
                f.ReceptkodCB.SelectedIndex = 0
                ' An empty batch weight confirmed with Enter is expected to scale the single line
                ' of 10 to 0 and not throw.
                f.SatsViktTB.Text = ""
                Tangent(f.SatsViktTB, Keys.Enter)
                Assert.Equal(0.0, CDbl(f.DataGridView1(5, 0).Value))
                Assert.Equal(".000", f.SatsviktLL.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnknownProductNumberGivesNoName()
        Kor(Sub()
                Produkt("P1", "Titandioxid")
                Dim f = Formular.RecepthanteringF
                f.Show()
                f.ReceptRegRB.Checked = True
                Dim g = f.DataGridView1
                ' A line is committed by setting the cell, moving to the next row and pressing
                ' Enter; "XX" matches no product, so its name cell ends up "".
                g(1, 0).Value = "P1"
                g.CurrentCell = g(1, 1)
                Tangent(g, Keys.Enter)
                g(1, 1).Value = "XX"
                g.CurrentCell = g(1, 2)
                Tangent(g, Keys.Enter)
                Assert.Equal({"Titandioxid", ""}, {g(2, 0).Value, g(2, 1).Value})
                ' The same unknown number typed into the order form's synonym box leaves its name
                ' label empty.
                Dim o = Formular.OmtappningsOrderF
                o.Show()
                o.SynonymTB.Text = "XX"
                Assert.Equal("", o.Synnamnl.Text)
            End Sub)
    End Sub
End Class
