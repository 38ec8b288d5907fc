''' <summary>RecepthanteringF in Receptregister mode: loading, editing, saving and deleting recipes.</summary>
Public Class ReceptTests

    ''' <summary>
    ''' Shared setup: P1 has Bestpunkt 5 and stock 5, P2 has stock 7; R1 has lines of 30 and 20, R2
    ''' one line of 10; the P1 lines get LagerTyp "Tank" and R1 gets a remark; then R1 is chosen in
    ''' Receptregister mode.
    ''' </summary>
    Private Function Registret() As RecepthanteringF
        Produkt("P1", "Titandioxid", 5)
        Produkt("P2", "Bindemedel")
        Lager("P1", 5)
        Lager("P2", 7)
        Receptrad("R1", "Vit grund", 0, "P1", 30)
        Receptrad("R1", "Vit grund", 1, "P2", 20)
        Receptrad("R2", "Blå lack", 0, "P2", 10)
        Sql("Recept", "UPDATE recept SET LagerTyp = 'Tank' WHERE Prodnr = 'P1'")
        Sql("Recept", "INSERT INTO anmarkning (Receptnr, AnmText) VALUES (?,?)", "R1", "Rör väl")
        Dim f = Formular.RecepthanteringF
        f.Show()
        f.ReceptRegRB.Checked = True
        ' Any modal dialog raised while choosing is answered with OK, so the UI thread does not
        ' block.
        Using Svara(DialogResult.OK)
            f.ReceptkodCB.SelectedIndex = 0
        End Using
        Return f
    End Function

    <Fact>
    Public Sub ChoosingARecipeLoadsItsLinesStockAndRemark()
        Kor(Sub()
                Dim f = Registret()
                Dim g = f.DataGridView1
                ' Columns as the asserts use them: 0 marker, 1 product number, 2 name, 7 LagerTyp,
                ' 8 stock; "OBS" is expected only on P1, whose Bestpunkt 5 equals its stock.
                Assert.Equal({"P1", "Titandioxid", "5", "OBS"}, {g(1, 0).Value, g(2, 0).Value, CStr(g(8, 0).Value), g(0, 0).Value})
                Assert.Equal({"P2", "Bindemedel", "7", ""}, {g(1, 1).Value, g(2, 1).Value, CStr(g(8, 1).Value), g(0, 1).Value})
                Assert.Equal({"Tank", ""}, {g(7, 0).Value, g(7, 1).Value})
                ' ReceptViktL is the sum 30 + 20 = 50, shown with three decimals.
                Assert.Equal({"Vit grund", "R1", "Rör väl", "50.000"}, {f.ReceptnamnTB.Text, f.RKodTB.Text, f.AnmarkningTB.Text, f.ReceptViktL.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub EditingLinesFillsNamesResumsAndScalesTo100()
        Kor(Sub()
                Dim f = Registret()
                Dim g = f.DataGridView1
                ' Recept100B rescales column 4 to a total of 100: 30 of 50 becomes 60 and 20 of 50
                ' becomes 40.
                f.Recept100B.PerformClick()
                Assert.Equal({60.0, 40.0}, {CDbl(g(4, 0).Value), CDbl(g(4, 1).Value)})
                g.Focus()
                g.CurrentCell = g(1, 2)
                ' Editing through the editing control and EndEdit, as a user types; the grid must
                ' still have focus afterwards.
                g.BeginEdit(True)
                g.EditingControl.Text = "P1"
                g.EndEdit()
                Assert.Same(g, f.ActiveControl)
                ' Moving to the next row and pressing Enter commits the new line, which fills in
                ' P1's name.
                g.CurrentCell = g(1, 3)
                Tangent(g, Keys.Enter)
                Assert.Equal("Titandioxid", g(2, 2).Value)
                g(4, 2).Value = 25.0
                g.CurrentCell = g(4, 3)
                Tangent(g, Keys.Enter)
                ' After Enter the total is 60 + 40 + 25 = 125.
                Assert.Equal("125.000", f.ReceptViktL.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SparaReceptReplacesTheRowsInOrderAndTheRemark()
        Kor(Sub()
                Dim f = Registret()
                f.DataGridView1(4, 0).Value = 35.0
                f.AnmarkningTB.Text = "Ny text"
                f.SparaReceptB.PerformClick()
                ' Saving R1 writes its rows back in Ordning order, keeps LagerTyp per line and
                ' replaces the remark.
                Assert.Equal({"P1", "P2"}, Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R1' ORDER BY Ordning").Cast(Of String))
                Assert.Equal({35.0, 20.0}, Sql("Recept", "SELECT Vikt FROM recept WHERE Receptnr = 'R1' ORDER BY Ordning").Cast(Of Double))
                Assert.Equal({"Tank", ""}, Sql("Recept", "SELECT LagerTyp FROM recept WHERE Receptnr = 'R1' ORDER BY Ordning").Cast(Of String))
                Assert.Equal({"Ny text"}, Sql("Recept", "SELECT AnmText FROM anmarkning WHERE Receptnr = 'R1'").Cast(Of String))
                ' Saving R1 leaves R2's row untouched.
                Assert.Equal(1, Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R2'").Count)
                ' Under a new code the grid is saved as a second recipe, R3, with its own remark,
                ' while R1's remark stays as it was.
                f.RKodTB.Text = "R3"
                f.ReceptnamnTB.Text = "Ny grund"
                f.AnmarkningTB.Text = "Ny anm"
                f.SparaReceptB.PerformClick()
                Assert.Equal(2, Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R3'").Count)
                Assert.Equal({"Ny anm"}, Sql("Recept", "SELECT AnmText FROM anmarkning WHERE Receptnr = 'R3'").Cast(Of String))
                Assert.Equal({"Ny text"}, Sql("Recept", "SELECT AnmText FROM anmarkning WHERE Receptnr = 'R1'").Cast(Of String))
                f.RKodTB.Text = "R1"
                ' An 81-character text in column 3 makes the save throw; R1 must still hold 35 and
                ' 20, so a failed save keeps the rows of the last good save.
                f.DataGridView1(3, 1).Value = New String("x"c, 81)
                Assert.ThrowsAny(Of Exception)(Sub() f.SparaReceptB.PerformClick())
                Assert.Equal({35.0, 20.0}, Sql("Recept", "SELECT Vikt FROM recept WHERE Receptnr = 'R1' ORDER BY Ordning").Cast(Of Double))
            End Sub)
    End Sub

    <Fact>
    Public Sub RaderaReceptDeletesOnOkOnly()
        Kor(Sub()
                Dim f = Registret()
                ' Cancel keeps both R1 lines; OK deletes R1's lines and remark and nothing of R2.
                Using Svara(DialogResult.Cancel)
                    f.RaderaReceptB.PerformClick()
                End Using
                Assert.Equal(2, Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R1'").Count)
                Using Svara(DialogResult.OK)
                    f.RaderaReceptB.PerformClick()
                End Using
                Assert.Empty(Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R1'"))
                Assert.Empty(Sql("Recept", "SELECT AnmText FROM anmarkning WHERE Receptnr = 'R1'"))
                Assert.Equal(1, Sql("Recept", "SELECT Prodnr FROM recept WHERE Receptnr = 'R2'").Count)
                ' The combo is refilled with R2 alone, in the form code - name - status.
                Assert.Equal({"R2 - Blå lack - Aktiv"}, f.ReceptkodCB.Items.Cast(Of String))
                f.Recept100B.PerformClick()
                ' With no recipe loaded, Recept100B leaves the weight label empty.
                Assert.Equal("", f.ReceptViktL.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub RecipeSheetDrawsTheLinesAndWeight()
        Kor(Sub()
                Dim f = Registret()
                Using Svara(DialogResult.OK)
                    f.Spara.PerformClick()
                End Using
                Dim sidor = Hjalp.Sidor(f.PrintDocument2)
                Assert.Equal(1, sidor.Count)
                ' Weights are right-padded at x 160, one line per 30 pixels from y 186; 21.000
                ' must not match where 20.000 is drawn, so a wrong weight is caught, and the total
                ' 50.000 is drawn in bold at y 788.
                Assert.True(Visar(sidor(0), rightpad("30.000"), SmallFontR, 160, 186))
                Assert.True(Visar(sidor(0), rightpad("20.000"), SmallFontR, 160, 216))
                Assert.False(Visar(sidor(0), rightpad("21.000"), SmallFontR, 160, 216))
                Assert.True(Visar(sidor(0), "P2", SmallFontR, 250, 216))
                Assert.True(Visar(sidor(0), rightpad("50.000"), SmallFontB, 160, 788))
            End Sub)
    End Sub
End Class
