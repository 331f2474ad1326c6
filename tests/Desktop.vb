Imports System.Threading

''' <summary>
''' Runs the built programs as a user does: as their own processes under the X display that the
''' tests run in, their windows found and their keys pressed with xdotool.
''' </summary>
Public Module Desktop
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "001_OVERTEXT2022RELIFTVB"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return dir
    End Function

    ''' <summary>The built program of a project folder, in the configuration these tests were built in.</summary>
    Public Function Program(project As String, exe As String) As String
        Dim config = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).Parent.Name
        Return Path.Combine(Root, project, "bin", config, "net48", exe)
    End Function

    ''' <summary>A new, empty home folder with a Desktop.</summary>
    Public Function NewHome() As String
        Dim home = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(home, "Desktop"))
        Return home
    End Function

    Public Function Start(exe As String, home As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = home
        Return Process.Start(info)
    End Function

    Public Function Xdotool(args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>The visible X windows that carry this title.</summary>
    Public Function Windows(title As String) As String()
        Return Xdotool("search --onlyvisible --name """ & title & """").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>
    ''' Waits for a window with this title that is not among those already seen (a form, or a
    ''' message in front of it), and returns the windows seen now.
    ''' </summary>
    Public Function WaitFor(title As String, Optional seen As String() = Nothing) As String()
        Dim now As String() = {}
        WaitUntil(Function()
                      now = Windows(title)
                      Return now.Except(If(seen, {})).Any()
                  End Function)
        Thread.Sleep(1500)
        Return now
    End Function

    ''' <summary>Waits as WaitFor does, then runs the xdotool commands ("key Return"), a line each, in that window.</summary>
    Public Function Press(title As String, commands As String, Optional seen As String() = Nothing) As String()
        Dim now = WaitFor(title, seen)
        For Each line In commands.Split(ControlChars.Lf)
            Xdotool(line)
        Next
        Return now
    End Function
End Module
