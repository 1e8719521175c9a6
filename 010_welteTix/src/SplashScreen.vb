''' <summary>
''' Splash form class with no code or members of its own.
''' </summary>
Public Class SplashScreen

End Class
