''' <summary>
''' Drives the program's forms through each user task on the Ui module's STA thread and checks the
''' grid, the main window's title and the texts of the modal windows answered. Each test body runs
''' inside Run or Start, so forms are reached through the same default instances the program uses.
''' Dialogs are handled by handing Answer one function per expected window, in the order the windows
''' appear, and Answer fails when a different number appears. Grid row 0 is the total row, food rows
''' follow, and the grid's empty new row comes last.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Read afresh on each use because Run disposes every form after a test, and the default
    ''' instance is then created anew.
    ''' </summary>
    Private Shared ReadOnly Property Index As indexfrm
        Get
            Return My.MyProject.Forms.indexfrm
        End Get
    End Property

    Private Shared ReadOnly Property FoodList As foodlistfrm
        Get
            Return My.MyProject.Forms.foodlistfrm
        End Get
    End Property

    Private Shared Function Listed() As List(Of DictionaryEntry)
        ' Each item is a DictionaryEntry whose Key is the food number and whose Value is its name,
        ' so tests can compare keys and names by position.
        Return FoodList.FoodListBox.Items.Cast(Of DictionaryEntry).ToList
    End Function

    ''' <summary>An answer to the weight dialog that sets half of the second portion size.</summary>
    Private Shared Function HalfMedium(f As Form) As Boolean
        Dim w = DirectCast(f, weightfrm)
        w.SizeGet.SelectedIndex = 1
        w.WeightGet.Text = "1/2"
        ' Returning True after the click lets Answer record the dialog; this OK opens no further
        ' window, so a direct click is enough here.
        w.WeightOKButton.PerformClick()
        Return True
    End Function

    <Fact>
    Sub Job2_DoubleClickedGroupListsItsFoodsNumberedAcrossGroups()
        Run(Sub()
                Main.MenufoodSelect.PerformClick()
                ' Selecting index 1 picks the second group in the index list.
                Index.IndexListBox.SelectedIndex = 1
                Fire(Index.IndexListBox, "OnDoubleClick", EventArgs.Empty)
                Assert.True(FoodList.Visible)
                ' Keys 41 to 54 show that food numbers run on from the earlier group rather than
                ' starting again at 1.
                Assert.Equal(Enumerable.Range(41, 14), Listed.Select(Function(d) CInt(d.Key)))
                Assert.Equal("さつまいも（生）", Listed(0).Value)
                Fire(Index.IndexListBox, "OnDoubleClick", EventArgs.Empty)
                ' Nothing is selected in the refreshed list, so OK adds no food and opens no
                ' weight dialog, which would block here because Answer is not running. The 2 rows
                ' are the total row and the new row.
                FoodList.FoodOKButton.PerformClick()
                Assert.Equal(2, Main.dGmenu.RowCount)
            End Sub)
    End Sub

    <Fact>
    Sub Job3_AliasSearchListsItsFoodsRefusesUnknownAndEmptyListsGroup()
        Run(Sub()
                Main.MenufoodSelect.PerformClick()
                Index.SearchFoodTextBox.Text = "精白米"
                Fire(Index, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                ' The alias lists exactly foods 1, 2 and 3, in that order.
                Assert.Equal({1, 2, 3}, Listed.Select(Function(d) CInt(d.Key)))
                Assert.Equal("精白米（めし）", Listed(1).Value)
                Index.SearchFoodTextBox.Text = "ないもの"
                ' An unknown name brings up one message box, answered OK, and leaves the list
                ' empty.
                Assert.Equal({"「ないもの」は見あたりません。"}, Answer(AddressOf Index.IndexOKButton.PerformClick, Reply(DialogResult.OK)))
                Assert.Empty(Listed)
                Index.IndexOKButton.PerformClick()
                ' The second OK brings up no message box and lists 40 foods.
                Assert.Equal(40, Listed.Count)
            End Sub)
    End Sub

    <Fact>
    Sub Job4_PickedFoodFillsRowFor100GramsThenAsksWeight()
        Run(Sub()
                FoodList.FoodListBox.Items.Add(New DictionaryEntry(41, NumtoName(41)))
                FoodList.FoodListBox.SelectedIndex = 0
                ' Enter on the list picks food 41 and opens the weight dialog, titled with its
                ' name, which Escape then dismisses.
                Assert.Equal({"使用重量:さつまいも（生）"}, Answer(Sub() Fire(FoodList, "OnKeyDown", New KeyEventArgs(Keys.Enter)), Key(Keys.Escape)))
                Assert.Equal("さつまいも（生）", Main.dGmenu(0, 1).Value)
                ' Without a weight the row is filled for 100 g. Column 5 then holds 91, and the
                ' total row repeats it because this is the only food.
                Assert.Equal(100.0, CDbl(Main.dGmenu(4, 1).Value))
                Assert.Equal(91.0, CDbl(Main.dGmenu(5, 1).Value))
                ' A value the food lacks stays an empty string rather than 0.
                Assert.Equal("", Main.dGmenu(19, 1).Value)
                Assert.Equal(91.0, CDbl(Main.dGmenu(5, 0).Value))
                Assert.Equal(3, Main.dGmenu.RowCount)
                Fill(162, 1)
                ' Answering No to saving lets Close go on and empty the grid, so the later Fill
                ' leaves only one food row.
                Answer(AddressOf Main.MenuFileClose.PerformClick, Reply(DialogResult.No))
                Fill(41)
                Assert.Equal({"【合計】", "さつまいも（生）", Nothing}, Column(0))
            End Sub)
    End Sub

    <Fact>
    Sub Job5_WeightByFractionOfPortionOrTypedGramsRecomputesRowAndTotals()
        Run(Sub()
                ' Row 1 is food 162 and row 2 is food 41, each at 100 g.
                Fill(162, 41)
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 1)
                Answer(AddressOf Main.MenuWeightEdit.PerformClick, AddressOf HalfMedium)
                Assert.Equal({"中", "1/2", "個"}, {Main.dGmenu(1, 1).Value, Main.dGmenu(2, 1).Value, Main.dGmenu(3, 1).Value})
                ' Half of the second size gives 60 g, so column 5 is 48 × 0.6 = 28.8 for food 162,
                ' and the total becomes 28.8 + 91.
                Assert.Equal(60.0, CDbl(Main.dGmenu(4, 1).Value), 6)
                Assert.Equal(28.8, CDbl(Main.dGmenu(5, 1).Value), 6)
                Assert.Equal(28.8 + 91, CDbl(Main.dGmenu(5, 0).Value), 6)
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 2)
                Dim typed = Function(f As Form)
                                DirectCast(f, weightfrm).WeightInput.Text = "50"
                                Return Key(Keys.Enter)(f)
                            End Function
                Answer(AddressOf Main.MenuWeightEdit.PerformClick, typed)
                ' Typing 50 g gives 91 × 0.5 = 45.5 for food 41.
                Assert.Equal(45.5, CDbl(Main.dGmenu(5, 2).Value), 6)
                Assert.Equal(28.8 + 45.5, CDbl(Main.dGmenu(5, 0).Value), 6)
                Dim refused = Function(quantity As String, grams As String) Function(f As Form)
                                                                              DirectCast(f, weightfrm).WeightGet.Text = quantity
                                                                              DirectCast(f, weightfrm).WeightInput.Text = grams
                                                                              ' The click is posted with BeginInvoke because it
                                                                              ' opens a message box. Run directly, that box would
                                                                              ' open while this answer is still running, before
                                                                              ' Answer has recorded the dialog. Posted, the box
                                                                              ' arrives as the next window, and after it closes
                                                                              ' the weight dialog is seen again and cancelled,
                                                                              ' which accounts for the three texts per case.
                                                                              f.BeginInvoke(New Action(AddressOf DirectCast(f, weightfrm).WeightOKButton.PerformClick))
                                                                              Return True
                                                                          End Function
                ' Food 5 gives row 3 at 100 g, adding 239 to the total.
                Fill(5)
                ' Both empty, grams that are no number, a mistyped fraction, a quantity for a food
                ' without sizes: each is refused and leaves the grid as it was.
                For Each c In {(2, "", ""), (2, "", "abc"), (1, "x/2", ""), (3, "1", "")}
                    Main.dGmenu.CurrentCell = Main.dGmenu(0, c.Item1)
                    Dim title = "使用重量:" & Main.dGmenu(0, c.Item1).Value
                    Assert.Equal({title, "使用重量が設定されていません。", title},
                                 Answer(AddressOf Main.MenuWeightEdit.PerformClick, refused(c.Item2, c.Item3), Reply(DialogResult.OK), Reply(DialogResult.Cancel)))
                Next
                ' The total still holds only the earlier weights plus food 5's 239, so no refused
                ' case changed a row.
                Assert.Equal(28.8 + 45.5 + 239, CDbl(Main.dGmenu(5, 0).Value), 6)
                ' The total row opens no dialog.
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 0)
                ' No answers are given, so any window opening here would make Answer fail.
                Answer(AddressOf Main.MenuWeightEdit.PerformClick)
            End Sub)
    End Sub

    <Fact>
    Sub Job6_RowsDeletedAfterConfirmInsertedSpanDeletedAndCopied()
        Run(Sub()
                Fill(1, 41, 162)
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 2)
                ' Cancelling the confirmation keeps all 5 rows.
                Assert.Equal({"《さつまいも（生）》を削除します。"}, Answer(AddressOf Main.MenufoodDelete.PerformClick, Reply(DialogResult.Cancel)))
                Assert.Equal(5, Main.dGmenu.RowCount)
                Answer(AddressOf Main.MenufoodDelete.PerformClick, Reply(DialogResult.OK))
                Assert.Equal({"【合計】", "精白米（米）", "りんご（生）", Nothing}, Column(0))
                ' Only foods 1 and 162 remain, at 301 and 48 in column 5.
                Assert.Equal(301 + 48, CDbl(Main.dGmenu(5, 0).Value))
                Main.MenuItemInsert.PerformClick()
                ' The blank row goes in at the current row, just above the food that followed the
                ' deleted one.
                Assert.Equal({"【合計】", "精白米（米）", Nothing, "りんご（生）", Nothing}, Column(0))
                Main.dGmenu.ClearSelection()
                Main.dGmenu(0, 1).Selected = True
                Main.dGmenu(5, 1).Selected = True
                Main.MenufoodCopy.PerformClick()
                Assert.Contains("精白米（米）", Clipboard.GetText)
                Assert.Contains("301", Clipboard.GetText)
                Main.dGmenu(0, 3).Selected = True
                Main.dGmenu(0, 4).Selected = True
                ' The confirmation names the first and last selected foods. Every row from the
                ' first to the last selected one goes, blank row included.
                Assert.Equal({"【 精白米（米） ～ りんご（生） 】を一括削除します。"}, Answer(AddressOf Main.MenuAllFoodDelete.PerformClick, Reply(DialogResult.OK)))
                Assert.Equal({"【合計】", Nothing}, Column(0))
                Main.MenuAllFoodSelect.PerformClick()
                ' With all cells selected the selection takes in the total row, so the bulk delete
                ' is refused.
                Assert.Equal({"合計行は削除できません。"}, Answer(AddressOf Main.MenuAllFoodDelete.PerformClick, Reply(DialogResult.OK)))
            End Sub)
    End Sub

    <Fact>
    Sub Job7_NameSetsTitleAndEmptyNameIsRefused()
        Run(Sub()
                Dim name = Function(text As String) Function(f As Form)
                                                        DirectCast(f, namechange).MenuNameChangeTBox.Text = text
                                                        f.BeginInvoke(New Action(AddressOf DirectCast(f, namechange).OK_Button.PerformClick))
                                                        Return True
                                                    End Function
                ' An empty name brings up a message box, and the name dialog then shows again and
                ' is cancelled. Item 1 of the result is that message.
                Dim seen = Answer(AddressOf Main.MenuNameSet.PerformClick, name(""), Reply(DialogResult.OK), Reply(DialogResult.Cancel))
                Assert.Equal("新しい献立名が設定されていません。", seen(1))
                Assert.Equal("APPRONeasy Ver.1.0: 【献立名未設定】", Main.Text)
                Answer(AddressOf Main.MenuNameSet.PerformClick, name("朝食,A"))
                ' The half-width comma in the name shows as a full-width comma in the title.
                Assert.Equal("APPRONeasy Ver.1.0: 【朝食，A】", Main.Text)
                Assert.True(EditFlag)
            End Sub)
    End Sub

    <Fact>
    Sub Job8_SavedMenuClosesAndOpensAgainByMenuOrCommandLineAndOtherFilesAreRefused()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        Dim path = IO.Path.Combine(folder, "朝食.ame")
        ' Rows are compared through their formatted cell texts, so the weights and blank rows must
        ' come back exactly as they were shown.
        Dim grid = Function() Main.dGmenu.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))).ToList
        Dim saved As List(Of String) = Nothing
        Run(Sub()
                Fill(162, 41)
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 1)
                Answer(AddressOf Main.MenuWeightEdit.PerformClick, AddressOf HalfMedium)
                Main.MenuItemInsert.PerformClick()
                saved = grid()
                Answer(AddressOf Main.MenuSaveAs.PerformClick, Choose(path))
                ' After Save As, the title shows the file name without its extension.
                Assert.Equal("APPRONeasy Ver.1.0: 【朝食】", Main.Text)
                ' Closing needs no answer here because the menu has just been saved.
                Main.MenuFileClose.PerformClick()
                Assert.Equal({"【合計】", Nothing}, Column(0))
                Answer(AddressOf Main.MenuFileOpen.PerformClick, Choose(path))
                Assert.Equal(saved, grid())
                IO.File.WriteAllText(IO.Path.Combine(folder, "other.ame"), "text,1" & vbCrLf)
                Assert.Equal("このファイルはAPPRONeasyのファイルではありません。",
                             Answer(AddressOf Main.MenuFileOpen.PerformClick, Choose(IO.Path.Combine(folder, "other.ame")), Reply(DialogResult.OK))(1))
            End Sub)
        Run(Sub()
                ' Disposing mainfrm makes Show create a new one, which reads the path passed as a
                ' command-line argument.
                Main.Dispose()
                Arguments(path)
                Main.Show()
                Assert.Equal(saved, grid())
                Main.MenuItemInsert.PerformClick()
                Main.MenuFileSave.PerformClick()
                ' The header counts 4 rows: the two foods and the two inserted blank rows.
                Assert.Equal("APPRONeasyV1, 4", IO.File.ReadAllLines(path)(0))
                Assert.False(EditFlag)
            End Sub)
    End Sub

    <Fact>
    Sub Job10_QuitAsksToSaveEditsAndWindowsComeBackWhereTheyWereLeft()
        Dim places = {New Point(90, 110), New Point(300, 200), New Point(500, 220)}
        Dim seen As New List(Of Point())
        Dim quit = Sub(edited As Boolean)
                       Main.MenufoodSelect.PerformClick()
                       Fire(Index.IndexListBox, "OnDoubleClick", EventArgs.Empty)
                       Dim windows As Form() = {Main, Index, FoodList}
                       ' Locations are recorded when each run starts, before this run moves the
                       ' windows. Each run then moves them by its own count, so a later run can
                       ' tell which run placed them.
                       seen.Add(windows.Select(Function(w) w.Location).ToArray)
                       For i = 0 To 2
                           windows(i).Location = places(i) + New Size(seen.Count, 0)
                       Next
                       If edited Then
                           Fill(41)
                           ' Cancelling the save question keeps the program running.
                           Assert.Equal({"作業中の献立データを保存しますか?"}, Answer(AddressOf Main.MenuEnd.PerformClick, Reply(DialogResult.Cancel)))
                           Assert.True(Main.Visible)
                           ' Answering No lets the close go ahead without saving.
                           Answer(AddressOf Main.Close, Reply(DialogResult.No))
                       Else
                           Main.MenuEnd.PerformClick()
                       End If
                   End Sub
        Start(Sub() quit(False))
        Start(Sub() quit(True))
        Start(Sub() quit(False))
        ' The second run finds the windows where the first left them, 1 to the right of places.
        Assert.Equal(places.Select(Function(p) p + New Size(1, 0)), seen(1))
        ' The third run finds the moves made by the edited run, which ended through Close and No.
        Assert.Equal(places.Select(Function(p) p + New Size(2, 0)), seen(2))
    End Sub

    <Fact>
    Sub Job9_PreviewAndPrintWalkTheRowsAcrossPagesAndLandscapeChangesLayout()
        Dim path = IO.Path.GetTempFileName
        ' The header and 150 copies of one food row make a menu long enough to need several pages.
        IO.File.WriteAllLines(path, {"APPRONeasyV1, 150"}.Concat(Enumerable.Repeat("162,-1,100", 150)))
        Run(Sub()
                Fill(162, 41)
                Main.dGmenu.CurrentCell = Main.dGmenu(0, 2)
                Main.MenuItemInsert.PerformClick()
                Dim pages As New List(Of Boolean), printed As Integer
                AddHandler Main.PrintDocs.PrintPage, Sub(sender, e)
                                                         pages.Add(e.HasMorePages)
                                                         ' Not of a Boolean used in arithmetic is -1 when
                                                         ' True. Subtracting it therefore adds 1 for each
                                                         ' page that is really printed and leaves preview
                                                         ' pages uncounted.
                                                         printed -= Not Main.PrintDocs.PrintController.IsPreview
                                                     End Sub
                Dim preview = Function()
                                  pages.Clear()
                                  ' Returning False until a page has been drawn makes Answer try
                                  ' again on a later tick, so the preview is closed only after it
                                  ' has rendered.
                                  Answer(AddressOf Main.MenuPreview.PerformClick, Function(f) pages.Count > 0 AndAlso Press("Close")(f))
                                  ' The index of the first page with no more pages, plus 1, is the
                                  ' page count.
                                  Return pages.IndexOf(False) + 1
                              End Function
                Assert.Equal(1, preview())
                ' PProcn is not public, so it is read by reflection.
                Dim commands = DirectCast(GetType(mainfrm).GetField("PProcn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main), Collection)
                Assert.Equal({"N", "L", "F", "L", "1", "S", "3", "L", "T", "L"}, commands.Cast(Of Object).Select(Function(c) CStr(c)))
                pages.Clear()
                Answer(AddressOf Main.MenuPrintGo.PerformClick, Press("OK"))
                Assert.Equal({False}, pages)
                Assert.Equal(1, printed)
                load_treat(path)
                Dim portrait = preview()
                Dim landscape = Function(f As Form)
                                    Controls(f).OfType(Of RadioButton).First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                                    Return Press("OK")(f)
                                End Function
                Answer(AddressOf Main.MenuPageSetup.PerformClick, landscape)
                Assert.True(Main.PrintDocs.DefaultPageSettings.Landscape)
                ' InRange checks 2 ≤ portrait ≤ landscape − 1, so the 150 rows take at least two
                ' pages in portrait and more pages in landscape.
                Assert.InRange(portrait, 2, preview() - 1)
            End Sub)
    End Sub
End Class
