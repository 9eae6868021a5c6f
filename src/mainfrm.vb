' Runs the main menu window: a grid whose row 0 is a frozen total row and whose later rows are
' foods, with handlers that edit rows, open and save menu files through load_treat and save_treat,
' and print. The title holds the menu name between 【 and 】 and Tag holds the saved file path, so
' naming, saving and printing all read the name back out of Text. Each action that would discard
' work first calls File_Closing, which may save and can stop the action. Printing builds a command
' list in PProcn with CollectionSet, then pdoc_PrintPage walks it with the PProcP cursor across as
' many pages as needed.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Public Class mainfrm
    ''' <summary>
    ''' Print commands built by CollectionSet: "N" menu name, "L" rule line, "F" column headers, "S"
    ''' gap for a blank row, "T" total row, and an Integer grid row index for each food row.
    ''' </summary>
    Dim PProcn As Collection
    ''' <summary>
    ''' 1-based position in PProcn of the next command; it persists between PrintPage calls so each
    ''' page resumes where the last stopped.
    ''' </summary>
    Dim PProcP As Integer

    Private Sub mainfrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any runtime error below, including a struct.dat with more lines than columns, jumps to
        ' Lerr, which shows Err.Number in a critical message box and closes the window.
        On Error GoTo Lerr
        PProcn = New Collection
        Dim i As Integer
        Dim struct_file As String
        Dim s() As String

        With My.Computer.Registry
            ' Missing settings fall back to a normal window 782 by 554 at (37, 29); bounds are
            ' applied only to a normal window, matching what mainfrm_Closing writes.
            Me.WindowState = .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_s", FormWindowState.Normal)
            If WindowState = FormWindowState.Normal Then
                Location = New System.Drawing.Point(.GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_x", 37), .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_y", 29))
                Width = .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_w", 782)
                Height = .GetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_h", 554)
            End If
        End With
        Me.Refresh()

        Text = "APPRONeasy Ver.1.0: 【献立名未設定】"
        Tag = ""
        '合計欄の設定
        dGmenu.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Row 0 becomes the total row and row 1 the first entry row; the delete handlers keep the
        ' last row, so the grid never drops below this pair.
        dGmenu.RowCount = 2
        dGmenu.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        dGmenu.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dGmenu.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dGmenu.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        struct_file = FoodDataDir & "struct.dat"
        i = 0
        Using MyParser = New TextFieldParser(struct_file, System.Text.Encoding.Default)
            MyParser.TextFieldType = FieldType.Delimited
            MyParser.SetDelimiters(",")
            While Not MyParser.EndOfData
                s = MyParser.ReadFields()
                ' Line n of struct.dat (counting from 0) sets the display format of column n+4
                ' from its first field, so only columns 4 to 19, sixteen lines, can be formatted.
                dGmenu.Columns(i + 4).DefaultCellStyle.Format = s(0)
                i += 1
            End While
        End Using
        dGmenu(0, 0).Value = "【合計】"
        dGmenu(0, 0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dGmenu.Rows(0).DefaultCellStyle.BackColor = Color.Linen
        dGmenu.Rows(0).Frozen = True
        ' Starts on the first entry row so commands keyed to CurrentCell do not target the total
        ' row.
        dGmenu.CurrentCell = dGmenu(0, 1)

        ' The first command line argument is treated as a menu file path and loaded at start.
        If Not My.Application.CommandLineArgs.Count = 0 Then
            load_treat(My.Application.CommandLineArgs(0))
            totalUpdate()
        End If
        EditFlag = False

        Exit Sub
Lerr:
        MsgBox("重大なエラー発生(Error No.=" & Err.Number & ")によりプログラムを終了します。" & vbCrLf & "(プログラムの再インストールを奨励)", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "APPRONeasy")
        Close()

    End Sub
    Private Sub MenuEnd_Click(sender As Object, e As EventArgs) Handles MenuEnd.Click

        Close()
    End Sub
    Private Sub MenuSelect_Click(sender As Object, e As EventArgs) Handles MenufoodSelect.Click, ToolFoodSelect.Click, ContextMenuFoodSelect.Click
        indexfrm.Show()
        indexfrm.BringToFront()
    End Sub

    Private Sub MenuWeightEdit_Click(sender As Object, e As EventArgs) Handles MenuWeightEdit.Click, ToolWeightEdit.Click, ContextMenuWeightEdit.Click

        TargetRow = dGmenu.CurrentCell.RowIndex
        ' Only rows with a food name in column 0 can have their weight changed; an empty or unset
        ' cell counts as blank, and the total row is refused.
        If TargetRow > 0 AndAlso Not dGmenu(0, TargetRow).Value = "" Then ChangeWeight()

    End Sub
    Private Sub MenufoodDelete_Click(sender As Object, e As EventArgs) Handles MenufoodDelete.Click, ToolFoodDelete.Click, ContextMenuFoodDelete.Click

        TargetRow = dGmenu.CurrentCell.RowIndex
        ' Row 0 and the last row are never deleted, keeping the total row and the trailing entry
        ' row in place.
        If TargetRow = dGmenu.RowCount - 1 Or TargetRow = 0 Then Exit Sub 'Totalを含む最終行を削除しない　2016.03.04
        ' Blank rows go without confirmation or a total recalculation, since they contribute
        ' nothing to the totals.
        If dGmenu(0, TargetRow).Value = "" Then
            dGmenu.Rows.RemoveAt(TargetRow)
        Else
            If MsgBox("《" & dGmenu(0, TargetRow).Value & "》を削除します。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, "APPRONeasy") = MsgBoxResult.Ok Then
                dGmenu.Rows.RemoveAt(TargetRow)
                totalUpdate()
            End If
        End If
        EditFlag = True
    End Sub
    Private Sub MenuItemInsert_Click(sender As Object, e As EventArgs) Handles MenuItemInsert.Click, ToolItemInsert.Click, ContextMenuItemInsert.Click

        TargetRow = dGmenu.CurrentCell.RowIndex
        ' Refused on row 0 so nothing lands above the total row; elsewhere an empty row is
        ' inserted above the current one.
        If TargetRow = 0 Then Exit Sub '2016.03.04

        dGmenu.Rows.Insert(dGmenu.CurrentCell.RowIndex)
        EditFlag = True


    End Sub

    Private Sub MenufoodCopy_Click(sender As Object, e As EventArgs) Handles MenufoodCopy.Click
        Try
            ' Copying is enabled only for this call, with header text, then switched off again;
            ' clipboard failures are ignored.
            dGmenu.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithAutoHeaderText
            If dGmenu.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                Clipboard.SetText(dGmenu. _
                  GetClipboardContent.GetText, _
                  TextDataFormat.Text)
            End If
            dGmenu.ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
        Catch ex As Exception
        End Try

    End Sub
    Private Sub MenuAllFoodSelect_Click(sender As Object, e As EventArgs) Handles MenuAllFoodSelect.Click
        dGmenu.SelectAll()
    End Sub

    Private Sub MenuAllFoodDelete_Click(sender As Object, e As EventArgs) Handles MenuAllFoodDelete.Click
        Dim i, jH, jL As Integer

        ' jH and jL become the lowest and highest selected row indexes.
        jH = dGmenu.SelectedCells(0).RowIndex
        jL = jH
        For i = 1 To dGmenu.SelectedCells.Count - 1
            If jH > dGmenu.SelectedCells(i).RowIndex Then
                jH = dGmenu.SelectedCells(i).RowIndex
            ElseIf jL < dGmenu.SelectedCells(i).RowIndex Then
                jL = dGmenu.SelectedCells(i).RowIndex
            End If
        Next i
        ' The last row stays, as in the single delete; selecting it alone deletes nothing.
        jL = Math.Min(jL, dGmenu.RowCount - 2)
        If jH > jL Then Exit Sub
        If jH <= 0 Then
            MsgBox("合計行は削除できません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "APPRONeasy")
            Exit Sub
        End If
        If MsgBox("【 " & dGmenu(0, jH).Value & " ～ " & dGmenu(0, jL).Value & " 】を一括削除します。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "APPRONeasy0") = MsgBoxResult.Ok Then
            ' Deletes the whole span jH to jL, unselected rows included; removing at jH each time
            ' works because later rows shift up. Example: selections in rows 2 and 5 remove four
            ' rows, 2 through 5.
            For i = jH To jL
                dGmenu.Rows.Remove(dGmenu.Rows(jH))
            Next i
        End If
        EditFlag = True
        totalUpdate()
    End Sub

    Private Sub MenuNameSet_Click(sender As Object, e As EventArgs) Handles MenuNameSet.Click, ToolNameSet.Click
        ' The title is "APPRONeasy Ver.1.0: 【name】"; the name starts at character 22 and Len-22
        ' drops the closing 】. For 【朝食】 the title is 24 characters and Mid returns the 2
        ' characters 朝食.
        namechange.MenuNameChangeTBox.Text = Mid(Text, 22, Len(Text) - 22)
        namechange.ShowDialog()

    End Sub
#Region "FILE MENU"
    Private Sub MenuFileOpen_Click(sender As Object, e As EventArgs) Handles MenuFileOpen.Click, ToolFileOpen.Click
        ' Proceeds only when File_Closing returns True: the user saved, declined saving, or had
        ' nothing to save.
        If Not File_Closing() = False Then
            Dim OpenFileDlg As New OpenFileDialog
            Dim row As Integer

            With OpenFileDlg
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                .Filter = "献立ファイル (*.ame)|*.ame|すべてのファイル (*.*)|*.*"
                If .ShowDialog() = DialogResult.OK Then
                    '初期化  2016.03.04
                    For row = 1 To dGmenu.RowCount - 2
                        ' Removing index 1 RowCount-2 times clears every row between the total row
                        ' and the last row, restoring the two-row state from load.
                        dGmenu.Rows.RemoveAt(1)
                    Next row
                    ' Total cells 1 to TOTAL_COMP_DSP are blanked before load_treat fills the grid
                    ' and totalUpdate recalculates.
                    For j As Integer = 1 To TOTAL_COMP_DSP
                        dGmenu(j, 0).Value = ""
                    Next j
                    'End 初期化
                    load_treat(.FileName)
                    EditFlag = False
                    totalUpdate()
                End If
            End With

        End If
    End Sub
    Private Sub MenuFileClose_Click(sender As Object, e As EventArgs) Handles MenuFileClose.Click
        Dim row As Integer


        ' Same reset as opening a file, and the title and Tag also return to the unnamed state.
        If Not File_Closing() = False Then
            For row = 1 To dGmenu.RowCount - 2
                dGmenu.Rows.RemoveAt(1)
            Next row
            For j As Integer = 1 To TOTAL_COMP_DSP
                dGmenu(j, 0).Value = ""
            Next j
            Text = "APPRONeasy Ver.1.0: 【献立名未設定】"
            Tag = ""
            EditFlag = False
        End If

    End Sub

    Private Sub MenuFileSave_Click(sender As Object, e As EventArgs) Handles MenuFileSave.Click, ToolFileSave.Click

        ' An empty Tag means the menu has no file yet, so the save-as path is taken.
        If Trim(Tag) = "" Then
            MenuSaveAs_Click(sender, e)
        Else
            If save_treat(Trim(Tag)) = True Then
                EditFlag = False
            End If
        End If

    End Sub

    Private Sub MenuSaveAs_Click(sender As Object, e As EventArgs) Handles MenuSaveAs.Click
        Dim saveFileDlg As New SaveFileDialog
        Dim retfilename As String

        With saveFileDlg
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .Filter = "献立ファイル (*.ame)|*.ame|すべてのファイル (*.*)|*.*"
            .FileName = Mid(Text, 22, Len(Text) - 22)
            If .ShowDialog() = DialogResult.OK Then
                retfilename = .FileName
                If save_treat(retfilename) = True Then
                    ' After a successful save the title name becomes the file name without
                    ' extension, and Tag keeps the full path for later overwrite saves.
                    Text = "APPRONeasy Ver.1.0: 【" & Path.GetFileNameWithoutExtension(retfilename) & "】"
                    Tag = retfilename
                    EditFlag = False
                End If
            End If
        End With
    End Sub

#End Region
#Region "PRINT MENU"
    Private Sub MenuPreview_Click(sender As Object, e As EventArgs) Handles MenuPreview.Click, ToolPrintPreview.Click

        ' The command list is rebuilt before each preview or print so it matches the current rows.
        CollectionSet()
        PProcP = 1
        Try

            PrintPreviewDlg.Document = PrintDocs
            PrintPreviewDlg.ShowDialog()

        Catch ex As Exception
            MsgBox("プレビューができません。", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "APPRONeasy")

        End Try


    End Sub

    Private Sub MenuPrintGo_Click(sender As Object, e As EventArgs) Handles MenuPrintGo.Click, ToolPrintGo.Click

        CollectionSet()
        PProcP = 1

        Try

            PrintDlg.Document = PrintDocs
            If PrintDlg.ShowDialog() = DialogResult.OK Then
                ' Mono's preview leaves its own controller on the document, which would print
                ' to the preview again.
                PrintDocs.PrintController = New Printing.StandardPrintController
                PrintDocs.Print()
            End If

        Catch ex As Exception
            MsgBox("印刷ができません。", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "APPRONeasy")

        End Try


    End Sub
    ''' <summary>
    ''' Fills PProcn in page order: name, line, headers, line, one entry per row between the total
    ''' row and the last row, then line, total, line. Example: RowCount 5 with foods in rows 1 and 3
    ''' and row 2 blank gives N, L, F, L, 1, S, 3, L, T, L.
    ''' </summary>
    Sub CollectionSet()
        Dim i As Integer

        PProcn.Clear()
        PProcn.Add("N") 'Name
        PProcn.Add("L")
        PProcn.Add("F") 'Column
        PProcn.Add("L")
        For i = 1 To dGmenu.RowCount - 2
            If Not dGmenu(0, i).Value = "" Then
                PProcn.Add(i)
            Else
                PProcn.Add("S")
            End If
        Next i
        PProcn.Add("L")
        PProcn.Add("T") 'Total
        PProcn.Add("L")
    End Sub
    ''' <summary>
    ''' Prints one page per call, drawing commands from PProcn starting at PProcP until the page is
    ''' full or the list ends.
    ''' </summary>
    Sub pdoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocs.PrintPage

        Dim x, y, h, w As Integer
        Dim i As Integer
        Dim totalW, colW() As Double
        Dim fs As Double
        Dim fColumn, fNomal As Font
        Dim sf As StringFormat
        Dim jF As Integer
        Dim yF, yW As Double
        Dim rectF1 As RectangleF

        PrintDocs.DocumentName = Mid(Text, 22, Len(Text) - 22)


        '用紙設定の取得
        With PrintDocs.DefaultPageSettings
            '用紙方向
            If .Landscape Then
                ' In landscape, paper width and height are swapped so h and w describe the page as
                ' printed.
                h = .PaperSize.Width    '用紙縦幅 ※横向きになります
                w = .PaperSize.Height   '用紙横幅※横向きになります
            Else
                h = .PaperSize.Height   '用紙縦幅
                w = .PaperSize.Width    '用紙横幅
            End If
            '-マージンを除く印刷領域の幅と高さ
            h = h - .Margins.Top - .Margins.Bottom
            ' h and w now hold the printable area inside the margins, and (x, y) is its top left
            ' corner.
            w = w - .Margins.Left - .Margins.Right
            '-印刷領域の左上座標
            x = .Margins.Left
            y = .Margins.Top
        End With


        ReDim colW(dGmenu.ColumnCount - 1)
        totalW = 0.0
        For i = 0 To dGmenu.ColumnCount - 1
            totalW = totalW + (dGmenu.Columns.Item(i).Width * 1.1)
            colW(i) = dGmenu.Columns.Item(i).Width * 1.1
        Next i

        ' Scales the widened columns to fill the printable width exactly. Example: widths
        ' totalling 1000 with w of 750 give a factor of 0.75, so a 95 wide column prints 104.5 ×
        ' 0.75 ≈ 78.4 wide.
        For i = 0 To dGmenu.ColumnCount - 1
            colW(i) = colW(i) * w / totalW
        Next i
        fs = dGmenu.ColumnHeadersDefaultCellStyle.Font.Size
        ' The header font size is scaled by the same factor; this font is used for headers, rows
        ' and the total so text fits the narrowed columns.
        fs = fs * w / totalW
        fColumn = New Font("Meiryo UI", fs)
        fNomal = New Font("Meiryo UI", 12)
        sf = New StringFormat
        sf.FormatFlags = StringFormatFlags.NoWrap
        yF = 2.0
        ' yW is the running vertical position on this page; yF is the gap added after most items.
        yW = y
        Do While PProcP <= PProcn.Count
            Select Case CType(PProcn(PProcP), String)
                Case "N" 'Name
                    e.Graphics.DrawString(Mid(Text, 22, Len(Text) - 22), fNomal, System.Drawing.Brushes.Black, x, yW)
                    yW = yW + fNomal.Height + yF
                Case "F" 'Column
                    rectF1.X = x
                    rectF1.Y = yW
                    For i = 0 To dGmenu.ColumnCount - 1
                        If i = 0 Or i = 1 Or i = 3 Then
                            sf.Alignment = StringAlignment.Center
                        Else
                            sf.Alignment = StringAlignment.Far
                        End If
                        rectF1.Width = colW(i)
                        e.Graphics.DrawString(dGmenu.Columns.Item(i).HeaderCell.Value, fColumn, System.Drawing.Brushes.Black, rectF1, sf)
                        rectF1.X = rectF1.X + rectF1.Width
                    Next i
                    yW = yW + fColumn.Height + yF
                Case "L"
                    e.Graphics.DrawLine(Pens.Black, x, CInt(yW), w + x, CInt(yW))
                    yW = yW + yF
                Case "S"
                    ' A blank grid row leaves one line of height without the usual gap.
                    yW = yW + fColumn.Height
                Case "T"
                    rectF1.X = x
                    rectF1.Y = yW
                    For i = 0 To dGmenu.ColumnCount - 1
                        rectF1.Width = colW(i)
                        ' The total row prints only columns 5 onward, so the 【合計】 label and
                        ' columns 1 to 4 stay empty.
                        If i >= 5 Then
                            sf.Alignment = StringAlignment.Far
                            e.Graphics.DrawString(dGmenu(i, 0).EditedFormattedValue, fColumn, System.Drawing.Brushes.Black, rectF1, sf)
                        End If
                        rectF1.X = rectF1.X + rectF1.Width
                    Next i
                    yW = yW + fColumn.Height + yF
                Case Else
                    If CType(PProcn(PProcP), String) <> "" Then
                        jF = PProcn(PProcP)
                        ' Only indexes from the first entry row to the row before the last are
                        ' drawn; any other index still takes up a line.
                        If jF >= 1 And jF <= dGmenu.RowCount - 2 Then
                            rectF1.X = x
                            rectF1.Y = yW
                            For i = 0 To dGmenu.ColumnCount - 1
                                If i = 0 Or i = 1 Or i = 3 Then
                                    sf.Alignment = StringAlignment.Near
                                Else
                                    sf.Alignment = StringAlignment.Far
                                End If
                                rectF1.Width = colW(i)
                                e.Graphics.DrawString(dGmenu(i, jF).EditedFormattedValue, fColumn, System.Drawing.Brushes.Black, rectF1, sf)
                                rectF1.X = rectF1.X + rectF1.Width
                            Next i
                        End If
                        yW = yW + fColumn.Height + yF
                    End If
            End Select
            ' PProcP advances before the page check, so the item just drawn is not repeated on the
            ' next page.
            PProcP += 1
            ' A new page starts once less than one name-font line remains above the bottom margin.
            If (yW + fNomal.Height) >= (y + h) Then
                e.HasMorePages = True
                fColumn.Dispose() : fNomal.Dispose() : sf.Dispose()
                Exit Sub
            End If
        Loop
        e.HasMorePages = False
        fColumn.Dispose() : fNomal.Dispose() : sf.Dispose()
        ' Resetting the cursor lets the same list print again, such as printing after a preview.
        PProcP = 1
    End Sub

    Private Sub MenuPageSetup_Click(sender As Object, e As EventArgs) Handles MenuPageSetup.Click
        With PageSetupDlg
            .EnableMetric = True
            ' pdoc_PrintPage reads DefaultPageSettings for paper size, orientation and margins, so
            ' settings chosen here change the layout.
            .PageSettings = PrintDocs.DefaultPageSettings
            .Document = PrintDocs
        End With
        If PageSetupDlg.ShowDialog = DialogResult.OK Then
            PrintDocs.DefaultPageSettings = PageSetupDlg.PageSettings
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns True when the caller may discard the current menu and False to abort. It asks only
    ''' when the grid holds more than the total row and last row and EditFlag is set; No returns
    ''' True without saving, Cancel returns False.
    ''' </summary>
    Function File_Closing()
        Dim retfilename As String
        Dim SMsgRet As MsgBoxResult
        Dim saveFileDlg As New SaveFileDialog

        If dGmenu.RowCount > 2 And EditFlag Then
            SMsgRet = MsgBox("作業中の献立データを保存しますか?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.OkOnly, "APPRONeasy")
            If SMsgRet = MsgBoxResult.Cancel Then
                Return (False)
            ElseIf SMsgRet = MsgBoxResult.Yes Then
                ' Without a saved path the user picks a file; cancelling the dialog or a failed
                ' save_treat returns False.
                If Tag = "" Then
                    With saveFileDlg
                        .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                        .Filter = "献立ファイル (*.ame)|*.ame|すべてのファイル (*.*)|*.*"
                        .FileName = Mid(Text, 22, Len(Text) - 22)
                        If .ShowDialog() = DialogResult.OK Then
                            retfilename = .FileName
                            If save_treat(retfilename) = True Then
                            Else
                                Return (False)
                            End If
                        Else
                            Return (False)
                        End If
                    End With
                Else
                    ' With a saved path the user may overwrite it, or choose No to save under a
                    ' new name through the same dialog.
                    If MsgBox("上書き保存しますか?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.OkOnly, "APPRONeasy") = MsgBoxResult.Yes Then
                        If save_treat(Trim(Tag)) = True Then
                        Else
                            Return (False)
                        End If
                    Else
                        With saveFileDlg
                            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                            .Filter = "献立ファイル (*.ame)|*.ame|すべてのファイル (*.*)|*.*"
                            .FileName = Mid(Text, 22, Len(Text) - 22)
                            If .ShowDialog() = DialogResult.OK Then
                                retfilename = .FileName
                                If save_treat(retfilename) = True Then
                                Else
                                    Return (False)
                                End If
                            Else
                                Return (False)
                            End If
                        End With
                    End If
                End If
            End If
        End If
        File_Closing = True
    End Function
    Private Sub mainfrm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Closing is cancelled when File_Closing declines, so window settings are written only
        ' when the window really closes.
        If File_Closing() = False Then
            e.Cancel = True
            Exit Sub
        End If

        With My.Computer.Registry
            ' The state is always saved, a minimized window as normal, but position and size only
            ' for a normal window, so closing while maximized keeps the last normal bounds.
            .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_s", CType(If(Me.WindowState = FormWindowState.Minimized, FormWindowState.Normal, Me.WindowState), Integer))
            If Me.WindowState = FormWindowState.Normal Then
                .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_x", Me.Location.X)
                .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_y", Me.Location.Y)
                .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_w", Me.Width)
                .SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_h", Me.Height)
            End If
        End With

    End Sub


End Class
