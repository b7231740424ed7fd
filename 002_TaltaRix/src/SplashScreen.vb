''' <summary>
''' The start-up splash that My.MyApplication shows (OnCreateSplashScreen) while Frm_main loads: the
''' program's name on a plain borderless window. My.Application closes it when the main window opens.
''' </summary>
Public Class SplashScreen

End Class
