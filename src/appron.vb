' Computes nutrient amounts for a menu grid on the main form from a fixed-record food database
' (food.dat) and a portion table (scaleamount.dat), and saves and loads the grid as a
' comma-separated menu file. Each ingredient row keeps its food record number in column 0's Tag
' and a portion index in column 1's Tag, or -1 when a weight is typed directly. OneFoodSet and
' reCulc read these tags to fill the weight in column 4 and the nutrient columns 5 to 19, and
' totalUpdate sums those columns into row 0. Before calling OneFoodSet, load_treat sets the tags
' and the quantity or weight, and that order must be kept.
Module appron
    '構造体の定義
    Public Structure FoodProperty          '食品データベース用配列
        <VBFixedString(36)> Dim Name As String      '食品名
        <VBFixedArray(TOTAL_COMP_NUM - 1)> Dim Comp() As Double    '15成分
    End Structure

    ''' <summary>
    ''' FoodScale is indexed by a 0-based portion index, while scaleamount.dat stores the same
    ''' indices 1-based.
    ''' </summary>
    Public Structure ScaleUnit      '目安重量配列
        Dim Scale As String         '目安量
        Dim Unit As String          '重量
    End Structure

    Public Structure FoodNicNameProperty
        Dim NicName As String
        Dim NicNum As Integer
        Dim FoodNum() As Integer
    End Structure

    '定数の定義
    Public Const TOTAL_FOOD_NUM As Integer = 383                          '食品数 '食品数600　→　実際383
    Public Const TOTAL_COMP_NUM As Integer = 16                         '成分数(グリグル入れて)
    Public Const TOTAL_COMP_DSP As Integer = 19
    Public Const GROUP_NUM As Integer = 17
    Public Const TOTAL_NICNAME_NUM As Integer = 822
    Public Const TOTAL_SCALE_NUM As Integer = 98
    ''' <summary>
    ''' Food counts per group in group order, as NumtoName walks them. It has 18 entries, indices 0
    ''' to GROUP_NUM.
    ''' </summary>
    Public ReadOnly EACH_GROUP_NUM() As Integer = {40, 14, 5, 17, 4, 60, 22, 10, 10, 58, 30, 5, 14, 8, 26, 19, 33, 9}

    '変数の定義
    Public FoodDataDir As String           '食品dbディレクトリ名
    Public FoodNicname(TOTAL_NICNAME_NUM) As FoodNicNameProperty
    Public FoodScale(TOTAL_SCALE_NUM) As ScaleUnit          '目安重量配列
    Public TargetRow As Integer             '編集データ用
    Public EditFlag As Boolean              '編集モード
    ''' <summary>
    ''' Jagged array holding FoodNames(group)(position within group).
    ''' </summary>
    Public FoodNames()() As String           '食品名ロードファイル管理用配列食品カテゴリ別に格納、食品データベースへの参照に用いる
    ''' <summary>
    ''' Maps a 1-based food number to its group and position by subtracting group sizes until the
    ''' running total reaches Num. For example, Num=45 skips group 0 (40 foods) and stops in group 1
    ''' because 40+14&gt;=45, giving FoodNames(1)(45-40-1) = FoodNames(1)(4).
    ''' </summary>
    Public Function NumtoName(ByVal Num As Integer) As String
        Dim GroupNum, Counter As Integer
        GroupNum = 0
        Counter = 0
        Do Until Counter > GROUP_NUM
            If GroupNum + EACH_GROUP_NUM(Counter) >= Num Then
                Exit Do
            Else
                GroupNum = GroupNum + EACH_GROUP_NUM(Counter)
            End If
            Counter = Counter + 1
        Loop
        NumtoName = FoodNames(Counter)(Num - GroupNum - 1)
    End Function

    ''' <summary>
    ''' Fills one grid row from its tags, so column 0's Tag, column 1's Tag and column 2's quantity
    ''' (or column 4's weight when the tag is -1) must already be set.
    ''' </summary>
    Public Sub OneFoodSet(ByVal WriteRow As Integer)
        Dim x As Integer
        Dim iamount As Double
        Dim amount As Double
        Dim dataFile1, dataFile2 As String
        Dim rec As FoodProperty
        Dim recs As Integer
        Dim buffer() As String
        With rec
            dataFile1 = FoodDataDir & "food.dat"
            ' The record number comes from column 0's Tag and is 1-based for FileGet. File number
            ' 1 is also used by reCulc, so it is closed right after the read.
            FileOpen(1, dataFile1, OpenMode.Random, OpenAccess.Read, OpenShare.LockReadWrite, Len(rec))
            recs = mainfrm.dGmenu(0, WriteRow).Tag
            FileGet(1, rec, recs)
            FileClose(1)

            '食品名
            mainfrm.dGmenu(0, WriteRow).Value = Trim(.Name)
            ' Keeps Comp(0) on column 2 so the portion weight can be reduced by that percentage.
            mainfrm.dGmenu(2, WriteRow).Tag = .Comp(0) '食品重量
            If mainfrm.dGmenu(1, WriteRow).Tag <> (-1) Then
                '量又は目安量をコンボボックスから選択した時
                mainfrm.dGmenu(1, WriteRow).Value = FoodScale(mainfrm.dGmenu(1, WriteRow).Tag).Scale
                mainfrm.dGmenu(3, WriteRow).Value = FoodScale(mainfrm.dGmenu(1, WriteRow).Tag).Unit
                dataFile2 = FoodDataDir & "scaleamount.dat"
                x = 1
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(
                          dataFile2, System.Text.Encoding.Default)
                    MyReader.TextFieldType = FileIO.FieldType.Delimited
                    MyReader.SetDelimiters(",")
                    While Not MyReader.EndOfData
                        buffer = MyReader.ReadFields()
                        ' The line number in scaleamount.dat equals the food record number. Each
                        ' line starts with a pair count n, followed by n pairs of portion index
                        ' and grams per portion.
                        If x = CInt(mainfrm.dGmenu(0, WriteRow).Tag) Then
                            For i = 0 To CInt(buffer(0)) - 1
                                ' The file's 1-based portion index is compared with the 0-based
                                ' tag. If no pair matches, amount stays 0 and the weight becomes
                                ' 0.
                                If CInt(buffer(i * 2 + 1)) - 1 = CInt(mainfrm.dGmenu(1, WriteRow).Tag) Then
                                    amount = buffer(i * 2 + 2)
                                    Exit For
                                End If
                            Next
                            Exit While
                        End If
                        x = x + 1
                    End While
                End Using
                ' The quantity may be a decimal or a fraction such as "1/2".
                If InStr(mainfrm.dGmenu(2, WriteRow).Value, "/") = 0 Then
                    iamount = CDbl(mainfrm.dGmenu(2, WriteRow).Value) * amount
                Else
                    iamount = fractionCulc(mainfrm.dGmenu(2, WriteRow).Value) * amount
                End If
                ' Worked example: quantity "1/2", 60 grams per portion and Comp(0)=10 give 30 ×
                ' (100-10)/100 = 27.
                mainfrm.dGmenu(4, WriteRow).Value = (iamount * (100 - CDbl(mainfrm.dGmenu(2, WriteRow).Tag))) / 100
                ' Gray marks a weight computed from a portion rather than typed.
                mainfrm.dGmenu(4, WriteRow).Style.ForeColor = Color.Gray
            End If
            '各種情報セット
            For x = 1 To TOTAL_COMP_NUM - 1
                ' -1 in the database leaves the cell blank, and totalUpdate skips blank cells.
                If .Comp(x) = -1 Then
                    mainfrm.dGmenu(x + 4, WriteRow).Value = ""
                Else
                    mainfrm.dGmenu(x + 4, WriteRow).Value = (.Comp(x) * CDbl(mainfrm.dGmenu(4, WriteRow).Value)) / 100
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Prepares and shows the weight dialog for TargetRow. Both combo lists are built from the same
    ''' scaleamount.dat line in the same order, so position i in SizeGet matches position i in
    ''' UnitGet.
    ''' </summary>
    Public Sub ChangeWeight()
        Dim x, y, i As Integer
        Dim dataFile As String
        Dim buffer() As String
        weightfrm.Text = "使用重量:" & mainfrm.dGmenu(0, TargetRow).Value
        '初期化
        weightfrm.SizeGet.Items.Clear()
        weightfrm.UnitGet.Items.Clear()
        weightfrm.WeightGet.Items.Clear()
        weightfrm.WeightInput.Text = ""
        ' The current weight is offered for editing only in direct-weight mode, and a weight of
        ' exactly "100.0" leaves the box empty.
        If mainfrm.dGmenu(1, TargetRow).Tag = (-1) Then
            weightfrm.WeightInput.Text = mainfrm.dGmenu(4, TargetRow).Value
            If mainfrm.dGmenu(4, TargetRow).Value = "100.0" Then weightfrm.WeightInput.Text = ""
        End If
        weightfrm.SizeGet.DisplayMember = "Value"
        weightfrm.SizeGet.ValueMember = "Key"
        weightfrm.UnitGet.DisplayMember = "Value"
        weightfrm.UnitGet.ValueMember = "Key"
        '食品ファイルから重量に対する目安重量、単位を取得し配列にセット
        dataFile = FoodDataDir & "scaleamount.dat"
        x = 1
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(
                  dataFile, System.Text.Encoding.Default)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            While Not MyReader.EndOfData
                buffer = MyReader.ReadFields()
                If x = CInt(mainfrm.dGmenu(0, TargetRow).Tag) Then
                    For i = 0 To CInt(buffer(0)) - 1
                        y = buffer(i * 2 + 1)
                        ' Each SizeGet item pairs a 0-based portion index with its name, shown as
                        ' "(なし)" when empty. Each UnitGet item pairs grams per portion with its
                        ' unit.
                        If FoodScale(y - 1).Scale = "" Then weightfrm.SizeGet.Items.Add(New DictionaryEntry(y - 1, "(なし)")) Else weightfrm.SizeGet.Items.Add(New DictionaryEntry(y - 1, FoodScale(y - 1).Scale))
                        weightfrm.UnitGet.Items.Add(New DictionaryEntry(CDbl(buffer(i * 2 + 2)), FoodScale(y - 1).Unit))
                    Next
                    Exit While
                End If
                x = x + 1
            End While
        End Using

        weightfrm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Recomputes the nutrient columns of TargetRow from the weight already in column 4. Unlike
    ''' OneFoodSet, it applies no Comp(0) reduction, so the weight must be final before the call.
    ''' </summary>
    Public Sub reCulc()
        Dim rec As FoodProperty
        Dim recs As Integer
        Dim dataFile As String
        Dim ingredAmount As Double
        '入力変更時の再計算処理
        '重量計算成分表への反映
        ingredAmount = mainfrm.dGmenu(4, TargetRow).Value
        With rec
            dataFile = FoodDataDir & "food.dat"
            FileOpen(1, dataFile, OpenMode.Random, OpenAccess.Read, OpenShare.LockReadWrite, Len(rec))
            recs = mainfrm.dGmenu(0, TargetRow).Tag '<---重要！食品タグ配列の中に食品Numが入っていてそちらを参照している
            FileGet(1, rec, recs)
            FileClose(1)
            For x = 1 To TOTAL_COMP_NUM - 1
                If .Comp(x) = -1 Then
                    mainfrm.dGmenu(x + 4, TargetRow).Value = ""
                Else
                    mainfrm.dGmenu(x + 4, TargetRow).Value = (.Comp(x) * ingredAmount) / 100
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Sums the nutrient columns of every row below row 0 into row 0, one total per column 5 to 19.
    ''' </summary>
    Public Sub totalUpdate()
        '合計データ更新
        Dim totalV(TOTAL_COMP_NUM - 2) As Double
        Dim x, y As Integer
        'Totalデータのクリア
        If mainfrm.dGmenu.RowCount <= 1 Then Exit Sub
        For x = 0 To TOTAL_COMP_NUM - 2
            totalV(x) = 0
        Next
        '合計データの算出
        For x = 0 To mainfrm.dGmenu.RowCount - 2
            For y = 0 To TOTAL_COMP_NUM - 2
                ' Blank cells, from missing database values or an empty trailing row, are skipped
                ' so CDbl never sees an empty string.
                If Trim(mainfrm.dGmenu(y + 5, x + 1).Value) <> "" Then
                    totalV(y) += CDbl(mainfrm.dGmenu(y + 5, x + 1).Value)
                End If
            Next
        Next
        '合計データのセット
        For y = 0 To TOTAL_COMP_NUM - 2
            mainfrm.dGmenu(y + 5, 0).Value = totalV(y)
        Next
    End Sub

    ''' <summary>
    ''' Splits at the first "/" and divides numerator by denominator, so "3/4" gives 0.75. The
    ''' argument is not modified.
    ''' </summary>
    Public Function fractionCulc(ByRef s As String) As Double
        '分数の文字列が引数、返り値はDouble
        Dim ruisekiF, ruisekiB As String
        ruisekiF = Left(s, InStr(s, "/") - 1)
        ruisekiB = Right(s, Len(s) - InStr(s, "/"))
        fractionCulc = ruisekiF / ruisekiB
    End Function

    ''' <summary>
    ''' Writes a header line with the format tag and row count, then one line per ingredient row.
    ''' Any error closes the file, shows a message and returns False.
    ''' </summary>
    Public Function save_treat(ByRef FileName As String) As Boolean
        Dim lineText As String
        Dim MyWriter As System.IO.StreamWriter = Nothing
        On Error GoTo L0
        With My.Computer.FileSystem
            Dim i As Integer
            MyWriter = .OpenTextFileWriter(FileName, False, System.Text.Encoding.Default)
            ' Rows 1 to RowCount-2 are written, excluding totals row 0 and the last grid row.
            lineText = "APPRONeasyV1" & ", " & (mainfrm.dGmenu.RowCount - 2)
            MyWriter.WriteLine(lineText)
            For i = 1 To mainfrm.dGmenu.RowCount - 2
                lineText = Trim(mainfrm.dGmenu(0, i).Tag) & ","
                lineText = lineText & Trim(mainfrm.dGmenu(1, i).Tag) & ","
                ' Direct-weight rows store the weight. Portion rows store the quantity, so
                ' load_treat can rebuild the weight through OneFoodSet.
                If mainfrm.dGmenu(1, i).Tag = (-1) Then
                    lineText = lineText & Trim(mainfrm.dGmenu(4, i).Value)
                Else
                    lineText = lineText & Trim(mainfrm.dGmenu(2, i).Value)
                End If
                MyWriter.WriteLine(lineText)
            Next
            MyWriter.Close()
            Return True
        End With
L0:
        If MyWriter IsNot Nothing Then MyWriter.Close()
        MsgBox("献立ファイルを保存できませんでした。", MsgBoxStyle.Exclamation, "APPRONeasy")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the grid from a file written by save_treat, sizing it to count+2 rows for the
    ''' totals row and the trailing row.
    ''' </summary>
    Public Function load_treat(ByVal FileName As String) As Boolean
        '読込用
        Dim buffer() As String
        Dim i, food_num As Integer
        On Error GoTo L0
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(
                  FileName, System.Text.Encoding.Default)
            '食品データソースファイルの読み込み、配列へ格納
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            buffer = MyReader.ReadFields()
            If buffer(0) <> "APPRONeasyV1" Then
                MsgBox("このファイルはAPPRONeasyのファイルではありません。", MsgBoxStyle.Critical, "APPRONeasy")
                Return False
            End If
            food_num = buffer(1)
            mainfrm.dGmenu.RowCount = food_num + 2
            For i = 1 To food_num
                buffer = MyReader.ReadFields()
                If buffer(0) <> "" Then
                    mainfrm.dGmenu(0, i).Tag = buffer(0)
                    mainfrm.dGmenu(1, i).Tag = buffer(1)
                    ' Typed weights are shown in black, distinguishing them from the gray computed
                    ' weights set by OneFoodSet.
                    If mainfrm.dGmenu(1, i).Tag = (-1) Then
                        mainfrm.dGmenu(4, i).Value = CDbl(buffer(2))
                        mainfrm.dGmenu(4, i).Style.ForeColor = Color.Black
                    Else
                        mainfrm.dGmenu(2, i).Value = buffer(2)
                    End If
                    '他の情報も取得
                    OneFoodSet(i)
                End If
            Next i
        End Using ' MyReader オブジェクトによって占有されるファイルを閉じます
        mainfrm.Text = "APPRONeasy Ver.1.0: 【" & System.IO.Path.GetFileNameWithoutExtension(FileName) & "】"
        ' Keeps the full path on the form's Tag, while the title shows only the name without
        ' extension.
        mainfrm.Tag = FileName
        Return True
L0:
        MsgBox("献立ファイルを読み込めませんでした。", MsgBoxStyle.Exclamation, "APPRONeasy")
        Return False
    End Function

    ''' <summary>
    ''' Fills FoodNames from food.dat's records in group order, FoodScale from scale.dat and
    ''' FoodNicname from nicname.dat, whose lines hold an alias and its food numbers. The aliases
    ''' are sorted as indexfrm's binary search compares them.
    ''' </summary>
    Public Sub LoadFoodData()
        Dim rec As FoodProperty
        Dim recs, i, j As Integer
        FileOpen(1, FoodDataDir & "food.dat", OpenMode.Random, OpenAccess.Read, OpenShare.LockReadWrite, Len(rec))
        ReDim FoodNames(GROUP_NUM)
        recs = 0
        For i = 0 To GROUP_NUM
            ReDim FoodNames(i)(EACH_GROUP_NUM(i) - 1)
            For j = 0 To EACH_GROUP_NUM(i) - 1
                recs += 1
                FileGet(1, rec, recs)
                FoodNames(i)(j) = Trim(rec.Name)
            Next
        Next
        FileClose(1)
        i = 0
        For Each buffer In ReadDataFile("scale.dat")
            FoodScale(i).Scale = buffer(0)
            FoodScale(i).Unit = buffer(1)
            i += 1
        Next
        i = 0
        For Each buffer In ReadDataFile("nicname.dat")
            FoodNicname(i).NicName = buffer(0)
            FoodNicname(i).NicNum = buffer.Length - 1
            ReDim FoodNicname(i).FoodNum(buffer.Length - 2)
            For j = 1 To buffer.Length - 1
                FoodNicname(i).FoodNum(j - 1) = CInt(buffer(j))
            Next
            i += 1
        Next
        Array.Sort(FoodNicname, Function(a, b) StrComp(a.NicName, b.NicName, CompareMethod.Text))
    End Sub

    Private Function ReadDataFile(ByVal FileName As String) As List(Of String())
        ReadDataFile = New List(Of String())
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(
                  FoodDataDir & FileName, System.Text.Encoding.Default)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            While Not MyReader.EndOfData
                ReadDataFile.Add(MyReader.ReadFields())
            End While
        End Using
    End Function

End Module
