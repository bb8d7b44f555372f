''' <summary>
''' Declares the frmAMCKey form class; no members are added here.
''' </summary>
Public Class frmAMCKey

End Class
