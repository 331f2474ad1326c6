''' <summary>
''' Declares the help class; its body adds no members or handlers.
''' </summary>
Public Class help

End Class
