Partial Public Class SplashScreen

End Class
