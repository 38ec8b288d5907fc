''' <summary>The program's start and the rules in MDlib that the jobs rest on.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartWithoutArgumentListsActiveRecipes()
        Kor(Sub()
                Receptrad("R1", "Vit grund", 0, "P1", 10)
                ' This recipe is marked "Passiv", so only R1 is expected in the list.
                Receptrad("R2", "Gammal lack", 0, "P1", 10, "Passiv")
                Dim namn As String = ""
                Dim poster As New List(Of String)
                ' With no arguments, the callback is expected to receive the recipe window, whose
                ' combo box holds recipe codes and names joined by " - ".
                Starta(New String() {}, Sub(f)
                                            namn = f.Name
                                            poster = CType(f, RecepthanteringF).ReceptkodCB.Items.Cast(Of String).ToList()
                                        End Sub)
                Assert.Equal("RecepthanteringF", namn)
                Assert.Equal({"R1 - Vit grund"}, poster)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartWithFormNameOpensThatWindow()
        Kor(Sub()
                Dim namn As String = ""
                ' A form's name given as the only argument is expected to open the window of that
                ' name.
                Starta(New String() {"LagerLoggF"}, Sub(f) namn = f.Name)
                Assert.Equal("LagerLoggF", namn)
            End Sub)
    End Sub

    <Fact>
    Public Sub NullhanteringGivesTextAndNumbers()
        ' With "S" the result is text, and Nothing or DBNull become an empty string.
        Assert.Equal("", nullhantering(DBNull.Value, "S"))
        Assert.Equal("", nullhantering(Nothing, "S"))
        Assert.Equal("abc", nullhantering("abc", "S"))
        ' With "T" the result is a number, and DBNull, empty text or non-numeric text all become
        ' 0.
        Assert.Equal(0.0, nullhantering(DBNull.Value, "T"))
        Assert.Equal(0.0, nullhantering("", "T"))
        Assert.Equal(0.0, nullhantering("abc", "T"))
        Assert.Equal(12.5, nullhantering("12.5", "T"))
    End Sub

    <Fact>
    Public Sub GettimestampIsDistinctInATightLoop()
        ' A set drops duplicates, so a count of 1000 shows that no two calls in a row returned the
        ' same stamp.
        Dim stamps As New HashSet(Of String)
        For i = 1 To 1000
            stamps.Add(gettimestamp())
        Next
        Assert.Equal(1000, stamps.Count)
    End Sub

    <Fact>
    Public Sub GetnummerKollaLeavesTheNumberAndTakingMovesIt()
        Kor(Sub()
                ' "Kolla" reads the counter without moving it, so it gives 1 twice; "Ta" returns 1
                ' and advances it, so the next check gives 2.
                Assert.Equal("1", getnummer("Kolla", "Nästa satsnr"))
                Assert.Equal("1", getnummer("Kolla", "Nästa satsnr"))
                Assert.Equal("1", getnummer("Ta", "Nästa satsnr"))
                Assert.Equal("2", getnummer("Kolla", "Nästa satsnr"))
            End Sub)
    End Sub

    <Fact>
    Public Sub HamptaproduktFindsAProductAndClearsForAnUnknownOne()
        Kor(Sub()
                Produkt("P1", "Titandioxid", 5)
                Lager("P1", 8)
                ' The stock entries 8 and -2 are expected to sum to a quantity of 6.
                Lager("P1", -2)
                pprodnr = "P1"
                Assert.Equal("P1", hamptaprodukt("LikaNr"))
                Assert.Equal("Titandioxid", pprodnamn)
                Assert.Equal(5.0, pbestpunkt)
                Assert.Equal(6.0, pantal)
                ' An unknown number returns "" and clears the product name and quantity.
                pprodnr = "XX"
                Assert.Equal("", hamptaprodukt("LikaNr"))
                Assert.Equal("", pprodnamn)
                Assert.Equal(0.0, pantal)
            End Sub)
    End Sub
End Class
