Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the editor's own forms in this process, as the program does: one UI thread with a
''' message loop, and the forms' default instances.
''' </summary>
Friend Module Editor
    Private ReadOnly Marshal As Control = StartUi()

    Private Function StartUi() As Control
        Dim ready As New ManualResetEvent(False)
        Dim marshal As Control = Nothing
        Dim ui As New Thread(Sub()
                                 marshal = New Control()
                                 marshal.CreateControl()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        Return marshal
    End Function

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Public Sub Ui(action As Action)
        Marshal.Invoke(action)
    End Sub

    Public Function Ui(Of T)(value As Func(Of T)) As T
        Return CType(Marshal.Invoke(value), T)
    End Function

    ''' <summary>
    ''' Starts the action on the UI thread; for each answer (xdotool commands, a line each), waits for a new window with
    ''' the title (a message or a dialog), notes its message text (Nothing for a dialog) and runs
    ''' the command in it; then waits for the action to end and returns the texts.
    ''' </summary>
    Public Function Answer(action As Action, title As String, ParamArray commands As String()) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen = Windows(title)
        Dim running = Marshal.BeginInvoke(action)
        For Each keys In commands
            seen = WaitFor(title, seen)
            messages.Add(Ui(AddressOf Message))
            For Each part In keys.Split(ControlChars.Lf)
                Xdotool(part)
            Next
        Next
        If Not running.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException()
        Marshal.EndInvoke(running)
        Return messages
    End Function

    ''' <summary>The text of the message box in front, read from Mono's message box form.</summary>
    Private Function Message() As String
        Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box Is Nothing Then Return Nothing
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>Types a file's path into the file dialog in front and confirms it.</summary>
    Public Function FileName(path As String) As String
        Return "key ctrl+a" & vbLf & "type --delay 20 """ & path & """" & vbLf & "key Return"
    End Function

    ''' <summary>Closes every open window, so that the next test starts with new default instances.</summary>
    Public Sub CloseAll()
        Ui(Sub()
               For Each form In Application.OpenForms.Cast(Of Form).ToList()
                   form.Dispose()
               Next
           End Sub)
    End Sub
End Module
