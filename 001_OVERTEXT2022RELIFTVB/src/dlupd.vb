''' <summary>
''' Declares the dlupd window as a Form, with no members of its own.
''' </summary>
Public Class dlupd
    Inherits System.Windows.Forms.Form
End Class
