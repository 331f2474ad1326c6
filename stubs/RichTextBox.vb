''' <summary>
''' Stand-in for one member of Mono's RichTextBox, compiled into the editor (001): .NET Framework's
''' LoadFile(path) reads the file as rich text and refuses one that is not ("File format is not
''' valid."); Mono's reads any file without complaint. This one refuses such a file the same way,
''' then hands on to Mono's.
''' </summary>
Public Class RichTextBox
    Inherits System.Windows.Forms.RichTextBox

    Public Shadows Sub LoadFile(path As String)
        Dim start(4) As Char
        Using reader As New IO.StreamReader(path)
            reader.Read(start, 0, start.Length)
        End Using
        If New String(start) <> "{\rtf" Then Throw New ArgumentException("File format is not valid.")
        MyBase.LoadFile(path, RichTextBoxStreamType.RichText)
    End Sub
End Class
