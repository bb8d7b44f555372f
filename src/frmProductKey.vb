''' <summary>
''' Declares the frmProductKey form, which frmMain's Register Now label shows.
''' </summary>
Public Class frmProductKey

End Class
