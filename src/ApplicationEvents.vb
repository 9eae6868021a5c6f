' The start: My.Application shows Splashfrm as the splash screen and runs mainfrm as the main
' form. Startup points FoodDataDir at the program's folder, where the data files lie, and loads
' the food database before mainfrm is created.
Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.approneazy.Splashfrm
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.approneazy.mainfrm
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            FoodDataDir = Application.Info.DirectoryPath & IO.Path.DirectorySeparatorChar
            LoadFoodData()
        End Sub
    End Class
End Namespace
