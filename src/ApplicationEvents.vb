' The start: My.Application shows Splashfrm as the splash screen and runs mainfrm as the main
' form. Startup points FoodDataDir at the program's folder, where the data files lie, and loads
' the food database before mainfrm is created. Shutdown disposes the forms still open or hidden
' (indexfrm, foodlistfrm), as Windows Forms does when the main form closes, so that their Disposed
' handlers store their window settings.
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

        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            For Each f In OpenForms.Cast(Of Form).ToArray
                f.Dispose()
            Next
        End Sub
    End Class
End Namespace
