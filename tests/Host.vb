Imports System.Reflection

''' <summary>
''' The editor's forms and their events, shared by the tests in this process and by this
''' assembly's own start: "mono Tests.exe [document]" shows the editor and its options, as the
''' editor does, puts the text OVERTEXT_TYPED into the editor as a user's edit, clicks the options
''' control that OVERTEXT_JOB names and prints the editor's text, for the jobs that read the command
''' line or end the process.
''' </summary>
Friend Module Host
    Public ReadOnly Property Forms As Global.OVERTEXT_2022_RELIFT_VB.My.MyProject.MyForms
        Get
            Return Global.OVERTEXT_2022_RELIFT_VB.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Raises an event as the control itself does, through its protected On method.</summary>
    Public Sub Raise(control As Object, method As String, Optional e As EventArgs = Nothing)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {If(e, EventArgs.Empty)})
    End Sub

    Public Sub Click(link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    <STAThread>
    Sub Main()
        Forms.texteditor.Show()
        Forms.options.Show()
        Dim typed = Environment.GetEnvironmentVariable("OVERTEXT_TYPED")
        If typed IsNot Nothing Then Forms.texteditor.RichTextBox1.SelectedText = typed
        Select Case Environment.GetEnvironmentVariable("OVERTEXT_JOB")
            Case "associate" : Raise(Forms.options.CrystalClearButton5, "OnClick")
            Case "update" : Click(Forms.options.LinkLabel3)
        End Select
        Console.WriteLine(Forms.texteditor.RichTextBox1.Text)
    End Sub
End Module
