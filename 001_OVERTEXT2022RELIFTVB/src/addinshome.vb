''' <summary>
''' Declares the addinshome window as a Form, with no members of its own.
''' </summary>
Public Class addinshome
    Inherits System.Windows.Forms.Form
End Class
