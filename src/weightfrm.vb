' Edits one row of the main window's grid, chosen by TargetRow, either from a size, quantity and
' unit choice or from a typed weight in grams. On load, the quantity list is filled and the dialog
' is centred on mainfrm. When shown, the first size is picked if there are sizes; otherwise focus
' goes to the grams box. The size and unit lists are parallel, so index i of one pairs with index
' i of the other. OK writes the grid cells, sets EditFlag, then calls reCulc and totalUpdate.
Public Class weightfrm
    Private Sub weightfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '重量コンボボックスの有効桁数を宣言している
        WeightGet.Items.Add("3")
        WeightGet.Items.Add("2")
        WeightGet.Items.Add("1")
        WeightGet.Items.Add("1/2")
        WeightGet.Items.Add("1/3")
        WeightGet.Items.Add("1/5")
        WeightGet.Items.Add("1/10")
        ' Index 2 is "1", so the default quantity is one.
        WeightGet.SelectedIndex = 2

        ' Integer division keeps the position whole: a main window 800 wide and a dialog 325 wide
        ' give an X offset of 237.
        Me.Location = New Point(mainfrm.Location.X + (mainfrm.Width - Me.Width) \ 2, mainfrm.Location.Y + (mainfrm.Height - Me.Height) \ 2)
    End Sub

    Private Sub weightfrm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If SizeGet.Items.Count <> 0 Then
            SizeGet.SelectedIndex = 0
            UnitGet.SelectedIndex = 0
            Me.ActiveControl = WeightGet
        Else
            WeightGet.Text = ""
            Me.ActiveControl = WeightInput
        End If
        If WeightInput.Text <> "" Then
            Me.ActiveControl = WeightInput
        End If
    End Sub

    Private Sub SizeGet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SizeGet.SelectedIndexChanged
        ' Setting the same index again raises no further change event, so this pair of handlers
        ' doesn't loop.
        UnitGet.SelectedIndex = SizeGet.SelectedIndex
    End Sub

    Private Sub UnitGet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UnitGet.SelectedIndexChanged
        SizeGet.SelectedIndex = UnitGet.SelectedIndex
    End Sub

    Private Sub WeightOKButton_Click(sender As Object, e As EventArgs) Handles WeightOKButton.Click
        Dim DefaultWeight As Double
        '数量コンボボックスと、重量テキストボックスがともに空で決定ボタンが押されるとエラー
        ' So is a typed weight that is no number, or, without one, no size or a quantity that is
        ' neither a number nor a fraction of two numbers.
        If WeightInput.Text = "" And (SizeGet.SelectedIndex = -1 Or Not Split(WeightGet.Text, "/", 2).All(Function(p) IsNumeric(p))) Or WeightInput.Text <> "" And Not IsNumeric(WeightInput.Text) Then
            MsgBox("使用重量が設定されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "APPRONeasy")
            Exit Sub
        End If
        '重量テキストボックスから値の入力があった場合、数量コンボボックスから値の入力があった場合の処理に分岐
        If WeightInput.Text <> "" Then
            ' A typed weight takes priority over the lists, is shown black, and clears the size,
            ' quantity and unit, with Tag -1 marking "no size".
            DefaultWeight = WeightInput.Text
            mainfrm.dGmenu(4, TargetRow).Value = DefaultWeight
            mainfrm.dGmenu(4, TargetRow).Style.ForeColor = Color.Black
            'メニュー定義にない重量の場合
            mainfrm.dGmenu(1, TargetRow).Value = ""
            mainfrm.dGmenu(1, TargetRow).Tag = -1
            mainfrm.dGmenu(2, TargetRow).Value = ""
            mainfrm.dGmenu(3, TargetRow).Value = ""
        Else
            'サイズ名の設定が(なし)の場合は空を代入
            If SizeGet.Text = "(なし)" Then
                mainfrm.dGmenu(1, TargetRow).Value = ""
            Else : mainfrm.dGmenu(1, TargetRow).Value = SizeGet.Text
            End If
            mainfrm.dGmenu(1, TargetRow).Tag = SizeGet.Items(SizeGet.SelectedIndex).key
            mainfrm.dGmenu(2, TargetRow).Value = WeightGet.Text
            mainfrm.dGmenu(3, TargetRow).Value = UnitGet.Text

            If InStr(WeightGet.Text, "/") = 0 Then
                ' For example, quantity "2" with a unit key of 50 gives 100; forms like "1/2" go
                ' through fractionCulc.
                DefaultWeight = CDbl(WeightGet.Text) * CDbl(UnitGet.Items(UnitGet.SelectedIndex).key)

            Else
                DefaultWeight = fractionCulc(WeightGet.Text) * CDbl(UnitGet.Items(UnitGet.SelectedIndex).key)

            End If
            '品数が入力されていない場合全て使う -> 重量をグレーで表示
            mainfrm.dGmenu(4, TargetRow).Value = DefaultWeight * (100 - CDbl(mainfrm.dGmenu(2, TargetRow).Tag)) / 100
            mainfrm.dGmenu(4, TargetRow).Style.ForeColor = Color.Gray
        End If

        EditFlag = True                     'パレットを変更し保存が必要なことを宣言
        ' Totals are updated only after the row weights are recalculated.
        reCulc()                            '重量計算処理
        totalUpdate()                       '合計の更新
        Me.Close()
    End Sub

    Private Sub WeightCancelButton_Click(sender As Object, e As EventArgs) Handles WeightCancelButton.Click
        Me.Close()
    End Sub

    '重量フォーム使用中 Escapeキーを押されたらキャンセルボタンをクリック
    '重量フォーム使用中 Enterキーを押されたら決定ボタンをクリック
    Private Sub weightfrm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            WeightCancelButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter runs the same empty-input check as clicking OK.
            WeightOKButton_Click(sender, e)

        End If
    End Sub
End Class
