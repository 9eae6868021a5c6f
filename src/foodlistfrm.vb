' Lets the user pick a food from the list and write it into a row of mainfrm.dGmenu with a weight
' of "100.0" in column 4. Load reads the window position and on-top flag from
' HKEY_CURRENT_USER\software\APPRONeasy, and Disposed writes them back under the same food_x,
' food_y and food_m names. Closing is turned into Hide, so the form persists between uses. Enter
' and the OK button both run the double-click handler, and Escape runs the cancel handler.
Public Class foodlistfrm
    Private Sub foodlistfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ActiveControl = FoodListBox
        ' The list must already hold at least one item, since index 0 is selected.
        FoodListBox.SelectedIndex = 0
        With My.Computer.Registry
            ' 730 and 29 are used only when no position has been stored yet.
            Me.Location = New Point(.GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_x", 730), .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_y", 29))
            Me.TopMost = .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_m", Boolean.TrueString)
            ' Setting the box raises CheckedChanged, which reapplies the same TopMost value.
            FoodCheckBox.Checked = TopMost
        End With
        Me.Refresh()
    End Sub
    Private Sub FoodCancelButton_Click(sender As Object, e As EventArgs) Handles FoodCancelButton.Click
        Me.Hide()
    End Sub

    Private Sub FoodCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles FoodCheckBox.CheckedChanged
        If FoodCheckBox.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub FoodListBox_DoubleClick(sender As Object, e As EventArgs) Handles FoodListBox.DoubleClick
        Dim RowC As Integer
        ' A list refilled by indexfrm has nothing selected until the user picks a food.
        If FoodListBox.SelectedIndex = -1 Then Exit Sub
        Dim KEY As Integer = FoodListBox.SelectedItem.key
        ' Example with RowCount 5: cursor on row 4 gives RowC 4 and adds row 5 for the cursor;
        ' cursor on an empty row 2 fills row 2 and moves to row 3.
        If mainfrm.dGmenu.CurrentCell.RowIndex = mainfrm.dGmenu.RowCount - 1 Then
            RowC = mainfrm.dGmenu.RowCount - 1
            mainfrm.dGmenu.RowCount += 1
            mainfrm.dGmenu.CurrentCell = mainfrm.dGmenu(0, mainfrm.dGmenu.RowCount - 1)
        ElseIf mainfrm.dGmenu.CurrentRow.Cells(0).Value = "" Then
            RowC = mainfrm.dGmenu.CurrentCell.RowIndex
            mainfrm.dGmenu.CurrentCell = mainfrm.dGmenu(0, mainfrm.dGmenu.CurrentCell.RowIndex + 1)
        Else
            ' A filled current row is not overwritten; the food goes into the last row and a new
            ' one is added.
            RowC = mainfrm.dGmenu.RowCount - 1
            mainfrm.dGmenu.RowCount += 1
            mainfrm.dGmenu.CurrentCell = mainfrm.dGmenu(0, mainfrm.dGmenu.RowCount - 1)
        End If
        mainfrm.dGmenu(0, RowC).Tag = KEY
        mainfrm.dGmenu(1, RowC).Tag = -1
        mainfrm.dGmenu(4, RowC).Value = "100.0"
        mainfrm.dGmenu(4, RowC).Tag = mainfrm.dGmenu(4, RowC).Value
        mainfrm.dGmenu(4, RowC).Style.ForeColor = Color.Black
        OneFoodSet(RowC)
        totalUpdate()
        EditFlag = True
        TargetRow = RowC
        ChangeWeight()
    End Sub

    Private Sub foodlistfrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancelling keeps the form reusable, so the registry is written only when it is disposed.
        e.Cancel = True
        FoodCancelButton_Click(sender, e)
    End Sub

    Private Sub foodlistfrm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            FoodCancelButton_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            ' KeyPreview lets the form see Enter before the list box does.
            FoodListBox_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub FoodOKButton_Click(sender As Object, e As EventArgs) Handles FoodOKButton.Click
        FoodListBox_DoubleClick(sender, e)
    End Sub

    Private Sub foodlistfrm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        With My.Computer.Registry
            .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_x", Me.Location.X)
            .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_y", Me.Location.Y)
            .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "food_m", Me.TopMost)
        End With
    End Sub
End Class
