''' <summary>
''' Advises changing the default accounts at start-up; the caller reads chkDontShowAgain.
''' </summary>
Public Class dlgSecurityAdvise

End Class
