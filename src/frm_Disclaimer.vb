''' <summary>
''' Modal disclaimer shown once at start by the main form's disclaimer timer. The form stores
''' nothing; the caller reads the result of ShowDialog: Yes accepts for good, Retry accepts for
''' this run only, and anything else (No, or closing the window) ends the program.
''' </summary>
Public Class frm_Disclaimer

End Class
