''' <summary>The wait form that SplashScreenManager shows while declarations are printed.</summary>
Public Class WaitForm1

End Class
