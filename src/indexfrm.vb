' Restores the table-of-contents window's position and always-on-top state from the current user's
' registry key on load and writes them back when the form is disposed. Closing only hides the
' form, so one instance lives on between uses. Double-clicking a food group lists that group's
' foods in foodlistfrm; a search looks up the trimmed text in the sorted FoodNicname array and
' lists the foods linked to that alias. Both paths clear foodlistfrm.FoodListBox and refill it
' with DictionaryEntry items whose Key is the food number and whose Value is the display name.
Public Class indexfrm
    Private Sub indexfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '位置の復帰、最前面表示
        Dim reg As Microsoft.VisualBasic.MyServices.RegistryProxy
        reg = My.Computer.Registry
        ' The defaults 568 and 125 apply only when the values are missing, such as on first run.
        Me.Location = New Point(reg.GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_x", 568),
                                reg.GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_y", 125))
        ' The stored value is a string, so it is converted to Boolean. The default is "True",
        ' matching the designer's TopMost.
        Me.TopMost = reg.GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_m", Boolean.TrueString)
        ' Setting Checked raises CheckedChanged, which assigns the same TopMost value again.
        Me.IndexCheckBox.Checked = Me.TopMost
        reg = Nothing
        Me.Refresh()
        '初期値設定
        Me.SearchFoodTextBox.Text = ""
        ' Selects the first group so that a double-click or an empty search always has a valid
        ' group index.
        Me.IndexListBox.SelectedIndex = 0
        'Enterキーを押してもOKボタンが押された状態にならないように
        Me.ActiveControl = Me.SearchFoodTextBox
    End Sub

    Private Sub IndexCancelButton_Click(sender As Object, e As EventArgs) Handles IndexCancelButton.Click
        ' Any exception from hiding the food list is swallowed, so this window still hides.
        Try
            foodlistfrm.Hide()
        Catch ex As Exception
        End Try
        Me.Hide()
    End Sub

    Private Sub IndexListBox_DoubleClick(sender As Object, e As EventArgs) Handles IndexListBox.DoubleClick
        Dim NumOfFood As Integer
        foodlistfrm.FoodListBox.Items.Clear()
        Me.SearchFoodTextBox.Text = ""

        ' DictionaryEntry exposes Key and Value properties, so the list box shows the name and
        ' keeps the number as the value.
        foodlistfrm.FoodListBox.DisplayMember = "Value"
        foodlistfrm.FoodListBox.ValueMember = "Key"

        '一覧を表示
        NumOfFood = 0
        ' The food numbers run on across groups, so the first number is the sum of the counts of
        ' all earlier groups. For example, if groups 0 and 1 hold 3 and 5 foods and group 2 is
        ' selected, NumOfFood starts at 8 and the first key added is 9.
        For i = 0 To Me.IndexListBox.SelectedIndex - 1
            NumOfFood += EACH_GROUP_NUM(i)
        Next
        foodlistfrm.FoodListBox.BeginUpdate()
        For j = 0 To EACH_GROUP_NUM(Me.IndexListBox.SelectedIndex) - 1
            NumOfFood += 1
            foodlistfrm.FoodListBox.Items.Add(New DictionaryEntry(NumOfFood, FoodNames(Me.IndexListBox.SelectedIndex)(j)))
        Next
        foodlistfrm.FoodListBox.EndUpdate()
        foodlistfrm.Text = "一覧:" + Me.IndexListBox.SelectedItem.ToString
        foodlistfrm.Show()
        foodlistfrm.BringToFront()
    End Sub

    Private Sub IndexOKButton_Click(sender As Object, e As EventArgs) Handles IndexOKButton.Click
        'ここは２分探索する
        Dim SearchFood As String
        Dim Hit As Integer
        Dim Low As Integer
        Dim High As Integer
        Dim Middle As Integer

        foodlistfrm.FoodListBox.Items.Clear()

        '空の時は、目次の先頭が選択されたように
        If Me.SearchFoodTextBox.Text = String.Empty Then
            ' Only exactly empty text falls back to listing the selected group. Text of spaces
            ' alone is trimmed to empty and searched for.
            IndexListBox_DoubleClick(sender, e)
            Exit Sub
        End If

        SearchFood = Trim(Me.SearchFoodTextBox.Text)
        Hit = -1
        Low = -1
        ' Low and High are exclusive bounds, so Middle stays within 0 to TOTAL_NICNAME_NUM.
        ' FoodNicname must be sorted ascending under the same case-insensitive StrComp for the
        ' halving to work.
        High = TOTAL_NICNAME_NUM + 1
        'lowを０からにすると、Hit時配列外にアクセスあり不可
        Do While (Hit = -1 And Low + 1 <> High)
            ' The division yields a Double that is rounded when stored in the Integer. For
            ' example, Low = -1 and High = 10 gives 4.5, which becomes 4.
            Middle = (Low + High) / 2
            If StrComp(FoodNicname(Middle).NicName, SearchFood, CompareMethod.Text) = 0 Then
                Hit = Middle
            ElseIf StrComp(FoodNicname(Middle).NicName, SearchFood, CompareMethod.Text) = 1 Then
                ' StrComp returns 1 when the entry sorts after the search text, so the upper half
                ' is discarded.
                High = Middle
            Else
                Low = Middle
            End If
        Loop
        If Hit = -1 Then
            MsgBox("「" & Me.SearchFoodTextBox.Text & "」は見あたりません。", vbOKOnly + vbExclamation, "APPRONeasy")
            Me.SearchFoodTextBox.Text = ""
            Exit Sub
        End If

        '食品名を表示
        foodlistfrm.FoodListBox.DisplayMember = "Value"
        foodlistfrm.FoodListBox.ValueMember = "Key"
        foodlistfrm.FoodListBox.BeginUpdate()
        ' One alias can map to several foods. NicNum counts them and FoodNum holds their numbers,
        ' and each name comes from NumtoName.
        For i = 0 To FoodNicname(Hit).NicNum - 1
            foodlistfrm.FoodListBox.Items.Add(New DictionaryEntry(FoodNicname(Hit).FoodNum(i), NumtoName(FoodNicname(Hit).FoodNum(i))))
        Next
        foodlistfrm.FoodListBox.EndUpdate()
        foodlistfrm.Text = "食品名一覧:" + FoodNicname(Hit).NicName
        foodlistfrm.Show()
        foodlistfrm.BringToFront()
    End Sub

    Private Sub IndexCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles IndexCheckBox.CheckedChanged
        If Me.IndexCheckBox.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub indexfrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps the instance alive, so the title-bar close button acts like
        ' Cancel.
        e.Cancel = True
        IndexCancelButton_Click(sender, e)
        '登録はインスタンス破壊時に処理
    End Sub
    ''' <summary>
    ''' KeyPreview is set in the designer, so these keys reach the form whichever control has focus.
    ''' </summary>
    Private Sub indexfrm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            IndexCancelButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            IndexOKButton_Click(sender, e)
        End If
    End Sub

    Private Sub indexfrm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Dim reg As Microsoft.VisualBasic.MyServices.RegistryProxy
        '場所とか保存
        reg = My.Computer.Registry
        reg.SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_x", Me.Location.X)
        reg.SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_y", Me.Location.Y)
        ' This is read back in Load as a string and converted to Boolean.
        reg.SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "index_m", Me.TopMost)
    End Sub

End Class
