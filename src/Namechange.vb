' The dialog renames the current menu. It rejects an empty name, puts the trimmed name into
' mainfrm's title, clears mainfrm.Tag and sets EditFlag.
Public Class namechange
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' Text of spaces alone is rejected too, since the name is trimmed below.
        If Trim(Me.MenuNameChangeTBox.Text).Length = 0 Then
            MsgBox("新しい献立名が設定されていません。", vbOKOnly + vbExclamation, "APPRONEasy")
            Me.MenuNameChangeTBox.Focus()
            Exit Sub
        End If

        ' DialogResult is set before Close so the caller of ShowDialog sees OK.
        Me.DialogResult = DialogResult.OK

        Dim s As String
        s = Me.MenuNameChangeTBox.Text
        ' Every ASCII comma in the name is replaced by a full-width comma before the name is
        ' shown.
        s = s.Replace(","c, "，"c)
        mainfrm.Text = "APPRONeasy Ver.1.0: " & ChrW(&H3010) & Trim(s) & ChrW(&H3011)
        mainfrm.Tag = ""
        EditFlag = True
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub namechange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MenuNameChangeTBox.SelectionStart = 0
        ' Selects any text already in the box so that typing replaces it.
        Me.MenuNameChangeTBox.SelectionLength = Me.MenuNameChangeTBox.Text.Length
    End Sub

    Private Sub MenuNameChangeTBox_KeyDown(sender As Object, e As KeyEventArgs) Handles MenuNameChangeTBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter goes through the same empty check as the OK button.
                OK_Button_Click(sender, e)
            Case Keys.Escape
                Cancel_Button_Click(sender, e)
        End Select
    End Sub

End Class
