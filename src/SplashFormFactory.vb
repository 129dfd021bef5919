''' <summary>
''' Declares no members, so it holds no state and does nothing.
''' </summary>
Public Class SplashFormFactory
End Class
