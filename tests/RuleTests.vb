''' <summary>
''' Checks the loaded food data against the files it comes from, and checks that totals leave out
''' missing values.
''' </summary>
Public Class RuleTests
    <Fact>
    Sub NumtoNameGivesTheNameOfEachFoodDatRecordAcrossGroupBounds()
        LoadData()
        Dim rec As FoodProperty
        Dim bytes = IO.File.ReadAllBytes(FoodDataDir & "food.dat")
        For food = 1 To EACH_GROUP_NUM.Sum
            ' Each record's 36-byte name is decoded as UTF-8 at offset (food − 1) × the record
            ' length, then trimmed, across every group's foods.
            Assert.Equal(Trim(Text.Encoding.UTF8.GetString(bytes, (food - 1) * Len(rec), 36)), NumtoName(food))
        Next
    End Sub

    <Fact>
    Sub EveryAliasIsFoundWithItsFoods()
        Run(Sub()
                Main.MenufoodSelect.PerformClick()
                Dim index = My.MyProject.Forms.indexfrm
                ' Each line holds an alias followed by its food numbers, and the search must list
                ' exactly those numbers in that order.
                For Each line In IO.File.ReadAllLines(FoodDataDir & "nicname.dat")
                    Dim fields = line.Split(","c)
                    index.SearchFoodTextBox.Text = fields(0)
                    Fire(index, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    Assert.Equal(fields.Skip(1).Select(Function(n) CInt(n)), My.MyProject.Forms.foodlistfrm.FoodListBox.Items.Cast(Of DictionaryEntry).Select(Function(d) CInt(d.Key)))
                Next
            End Sub)
    End Sub

    <Fact>
    Sub MissingValuesStayBlankAndAreLeftOutOfTheTotals()
        Run(Sub()
                Fill(41, 162)
                totalUpdate()
                Assert.Equal("", Main.dGmenu(19, 1).Value)
                ' Food 41 lacks this value, so the total equals food 162's value alone.
                Assert.Equal(CDbl(Main.dGmenu(19, 2).Value), CDbl(Main.dGmenu(19, 0).Value))
            End Sub)
    End Sub
End Class
