''' <summary>
''' Declares the home window as a Form, with no members of its own.
''' </summary>
Public Class home
    Inherits System.Windows.Forms.Form
End Class
