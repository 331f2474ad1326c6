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
    ''' Starts the action on the UI thread, waits for the new window with the title that it opens (a
    ''' dialog), runs the answer in it (xdotool commands, a line each) and waits for the action to end.
    ''' </summary>
    Public Sub Answer(action As Action, title As String, answer As String)
        Dim seen = Windows(title)
        Dim running = Marshal.BeginInvoke(action)
        Press(title, answer, seen)
        Finish(running)
    End Sub

    ''' <summary>
    ''' Starts the action on the UI thread, answers each message box that it shows, in turn, with
    ''' the xdotool command, and returns the messages' texts once the action has ended.
    ''' </summary>
    Public Function Messages(action As Action, ParamArray commands As String()) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As Form = Nothing
        Dim running = Marshal.BeginInvoke(action)
        For Each keys In commands
            Dim box As Form = Nothing
            WaitUntil(Function()
                          box = Ui(AddressOf MessageBox)
                          Return box IsNot Nothing AndAlso box IsNot answered
                      End Function)
            answered = box
            Thread.Sleep(1500)
            texts.Add(Ui(Function() CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))))
            Xdotool(keys)
        Next
        Finish(running)
        Return texts
    End Function

    ''' <summary>The message box in front: Mono's message box form, which holds its text.</summary>
    Public Function MessageBox() As Form
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
    End Function

    Private Sub Finish(running As IAsyncResult)
        If Not running.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException()
        Marshal.EndInvoke(running)
    End Sub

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
