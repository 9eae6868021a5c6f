''' <summary>
''' Starts the whole program with a stored main window position and records the title, the total
''' row, the column formats and the location inside Start. The checks follow after the program has
''' ended.
''' </summary>
Public Class StartTests
    <Fact>
    Sub Job1_StartShowsSplashThenMainWindowWithTotalRowFormatsAndBounds()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_x", 60)
        Dim title As String = Nothing, total As String = Nothing
        Dim formats As New List(Of String), location As Point
        Start(Sub()
                  title = Main.Text
                  total = Main.dGmenu(0, 0).Value
                  formats = Main.dGmenu.Columns.Cast(Of DataGridViewColumn).Skip(4).Select(Function(c) c.DefaultCellStyle.Format).ToList
                  location = Main.Location
                  Main.Close()
              End Sub)
        Assert.Equal("APPRONeasy Ver.1.0: 【献立名未設定】", title)
        Assert.Equal("【合計】", total)
        ' The formats of column 4 onward follow, in order, the first field of each line of
        ' struct.dat.
        Assert.Equal(IO.File.ReadAllLines(FoodDataDir & "struct.dat").Select(Function(l) l.Split(","c)(0)), formats)
        Assert.Equal(60, location.X)
    End Sub
End Class
