''' <summary>
''' The new-document wizard. Confirming replaces the editor's document with a new, empty, unnamed
''' one; cancelling closes the wizard and leaves the document as it was.
''' </summary>
Public Class docwiz

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        texteditor.RichTextBox1.Clear()
        texteditor.DocumentPath = Nothing
    End Sub
End Class
