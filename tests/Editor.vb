Imports System.Reflection
Imports System.Threading
Imports OVERTEXT_2022_RELIFT_VB

''' <summary>
''' Runs the editor's own forms in this process, as the program does: one UI thread with a
''' message loop, the forms' default instances, and events raised the way the controls raise them.
''' </summary>
Friend Module Editor
    Private ReadOnly Marshal As Control = StartUi()

    Public ReadOnly Property Forms As Global.OVERTEXT_2022_RELIFT_VB.My.MyProject.MyForms
        Get
            Return Global.OVERTEXT_2022_RELIFT_VB.My.MyProject.Forms
        End Get
    End Property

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
    ''' Starts the action on the UI thread, answers the window it opens with the keys (typing the
    ''' text first, when given), and waits for the action to end.
    ''' </summary>
    Public Sub Answer(action As Action, title As String, keys As String, Optional text As String = Nothing)
        Dim seen = Windows(title)
        Dim running = Marshal.BeginInvoke(action)
        If text Is Nothing Then
            Press(title, keys, seen)
        Else
            Press(title, "ctrl+a", seen)
            Xdotool("type --delay 20 """ & text & """")
            Xdotool("key " & keys)
        End If
        Marshal.EndInvoke(running)
    End Sub

    ''' <summary>Raises an event as the control itself does, through its protected On method.</summary>
    Public Sub Raise(control As Object, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Public Sub Click(link As LinkLabel)
        Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
    End Sub

    ''' <summary>Closes every open window, so that the next test starts with new default instances.</summary>
    Public Sub CloseAll()
        Ui(Sub()
               For Each form In Application.OpenForms.Cast(Of Form).ToList()
                   form.Dispose()
               Next
           End Sub)
    End Sub
End Module
