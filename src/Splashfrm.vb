' Adds no members; the splash screen's look comes entirely from InitializeComponent.
Public Class Splashfrm

End Class
