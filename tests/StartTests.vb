Public Class StartTests
    <Fact>
    Sub Job1_StartShowsSplashThenMainWindowWithTotalRowFormatsAndBounds()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\software\APPRONeasy", "main_x", 60)
        Dim splashSeen As Boolean, title As String = Nothing, total As String = Nothing
        Dim formats As New List(Of String), location As Point
        OnThread(
            Sub()
                Dim splash = My.MyProject.Forms.Splashfrm
                AddHandler splash.VisibleChanged, Sub() splashSeen = splashSeen Or splash.Visible
                Dim timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick,
                    Sub()
                        Dim forms = Application.OpenForms.Cast(Of Form).ToArray
                        For Each f In forms
                            If TypeOf f Is mainfrm AndAlso f.Visible AndAlso splashSeen AndAlso Not forms.Any(Function(s) TypeOf s Is Splashfrm AndAlso s.Visible) Then
                                timer.Stop()
                                Dim m = DirectCast(f, mainfrm)
                                title = m.Text
                                total = m.dGmenu(0, 0).Value
                                formats = m.dGmenu.Columns.Cast(Of DataGridViewColumn).Skip(4).Select(Function(c) c.DefaultCellStyle.Format).ToList
                                location = m.Location
                                m.Close()
                            End If
                        Next
                    End Sub
                timer.Start()
                My.MyProject.Application.Run(New String() {})
            End Sub)
        Assert.True(splashSeen)
        Assert.Equal("APPRONeasy Ver.1.0: 【献立名未設定】", title)
        Assert.Equal("【合計】", total)
        Assert.Equal(IO.File.ReadAllLines(FoodDataDir & "struct.dat").Select(Function(l) l.Split(","c)(0)), formats)
        Assert.Equal(60, location.X)
    End Sub
End Class
