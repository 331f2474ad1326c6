Imports System.Net.Sockets
Imports System.Threading
Imports System.Threading.Tasks

''' <summary>
''' The update-server stand-in (stubs/UpdateServer), serving a new folder while the tests of a
''' class run; setup-update-server.sh has pointed the servers' host names at it.
''' </summary>
Public Class UpdateServer
    Implements IDisposable

    ''' <summary>
    ''' A field initializer runs before the constructor body, so this unique temp folder exists
    ''' before it is passed to the server process.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Server As Process

    Public Sub New()
        ' Both paths are quoted so that spaces in them survive as single arguments. The third
        ' argument is the certificate file.
        Dim arguments = """" & Program("stubs/UpdateServer", "UpdateServer.exe") & """ """ & Folder & """ /etc/update-server/server.pfx"
        Server = Process.Start(New ProcessStartInfo("mono", arguments) With {.UseShellExecute = False})
        ' Polls until a TCP connect to loopback port 443 succeeds; a SocketException means the
        ' server is not listening yet. The probe connection is closed at once.
        WaitUntil(Function()
                      Try
                          Using client As New TcpClient("127.0.0.1", 443)
                              Return True
                          End Using
                      Catch ex As SocketException
                          Return False
                      End Try
                  End Function)
    End Sub

    ''' <summary>
    ''' `file` is a relative path such as Latest. Missing directories are created first, and any
    ''' earlier content at that path is overwritten.
    ''' </summary>
    Public Sub Serve(file As String, content As String)
        Dim served = Path.Combine(Folder, file)
        Directory.CreateDirectory(Path.GetDirectoryName(served))
        IO.File.WriteAllText(served, content)
    End Sub

    Public Sub Withdraw(file As String)
        IO.File.Delete(Path.Combine(Folder, file))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server is killed rather than asked to stop; Dispose then releases the process
        ' handle.
        Server.Kill()
        Server.Dispose()
    End Sub
End Class

''' <summary>Update checking: the editor's CopperCart Update windows (001) and the updater (002).</summary>
Public Class UpdateTests
    Implements IClassFixture(Of UpdateServer), IDisposable

    Private Const Latest = "content/updates/setsearch/ovtxt2022latest.txt"
    Private Const Build = "content/updates/ovprod/ovtxt/2022/latest/ovtxt_2022_run.exe"
    Private ReadOnly Server As UpdateServer
    ''' <summary>
    ''' Copy is where a downloaded build lands beside the editor; Download is the file fetched under
    ''' updates/dl.
    ''' </summary>
    Private ReadOnly Copy As String = Path.Combine(Application.StartupPath, "ovtxt_2022_run.exe")
    Private ReadOnly Download As String = Path.Combine(Application.StartupPath, "updates", "dl", "ovtxt_2022_run.exe")

    ''' <summary>
    ''' xUnit makes one UpdateServer per test class but a new UpdateTests per test, so every test
    ''' starts with checkupd shown.
    ''' </summary>
    Public Sub New(server As UpdateServer)
        Me.Server = server
        Ui(Sub() Forms.checkupd.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        ' Deletes the copied build so the next test's checks on Copy start from nothing.
        File.Delete(Copy)
    End Sub

    ''' <summary>Clicks "Check for available updates": loadingcu's progress runs, then a message follows.</summary>
    Private Shared Function Check() As String
        ' Returns the text of each message answered with Return. Single fails unless exactly one
        ' message appeared.
        Dim texts = Messages(Sub() Forms.checkupd.Button1.PerformClick(), "key Return")
        ' The progress bar must have reached 100, that is, run to its end before the message.
        Assert.Equal(100, Ui(Function() Forms.loadingcu.ProgressBar1.Value))
        Return texts.Single()
    End Function

    <Fact>
    Public Sub UpToDateWhenTheServerNamesThisBuild()
        ' The served answer names the running build's own version, so no update should be offered
        ' or copied.
        Server.Serve(Latest, "True " & Application.ProductVersion)
        Assert.Equal("OverText is up-to-date! There are no updates available at this time.", Check())
        Assert.False(File.Exists(Copy))
    End Sub

    <Fact>
    Public Sub AnotherVersionIsDownloadedAndCopiedBesideTheEditorAtEachOpening()
        Server.Serve(Latest, "True 2023.1.0")
        ' Two passes with different contents show that each opening downloads afresh. Without
        ' that, the second pass would still read "new build" and fail.
        For Each served In {"new build", "newer build"}
            Server.Serve(Build, served)
            ' The window is captured before Check so the test can see that this instance was
            ' disposed. Forms.checkupd is then read again to show the next one.
            Dim window = Ui(Function() Forms.checkupd)
            Assert.Equal("An update is available for OverText. Click OK to download it.", Check())
            Assert.Equal(served, File.ReadAllText(Download))
            Assert.Equal(served, File.ReadAllText(Copy))
            Assert.True(window.IsDisposed)
            Ui(Sub() Forms.checkupd.Show())
        Next
    End Sub

    <Fact>
    Public Sub CancelStopsTheCheckAndTheNextCheckRuns()
        Server.Serve(Latest, "True 2023.1.0")
        Server.Serve(Build, "new build")
        ' The click runs on a background task because it does not return until the check ends.
        ' Meanwhile this thread waits for loadingcu and presses its Button1.
        Dim checking = Task.Run(Sub() Ui(Sub() Forms.checkupd.Button1.PerformClick()))
        WaitUntil(Function() Ui(Function() Forms.loadingcu.Visible))
        Ui(Sub() Raise(Forms.loadingcu.Button1, "OnClick"))
        ' Wait returns False if the click has not returned within 60 s, which fails the test.
        Assert.True(checking.Wait(TimeSpan.FromSeconds(60)))
        ' The pause gives any late message or download time to appear before the assertions that
        ' nothing did.
        Thread.Sleep(8000)
        Assert.Null(Ui(AddressOf Editor.MessageBox))
        Assert.False(File.Exists(Download))
        Assert.False(File.Exists(Copy))
        Assert.Equal("An update is available for OverText. Click OK to download it.", Check())
    End Sub

    <Fact>
    Public Sub WithoutTrueOrAnAnswerTheServerCannotBeFound()
        ' "False" and a missing answer file both give the server-not-found message. So does an
        ' available update whose build is absent: that case shows the update message and then the
        ' error, each answered with one Return.
        Server.Serve(Latest, "False")
        Assert.Equal("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", Check())
        Server.Withdraw(Latest)
        Assert.Equal("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", Check())
        Server.Serve(Latest, "True 2023.1.0")
        Server.Withdraw(Build)
        Assert.Equal({"An update is available for OverText. Click OK to download it.", "Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more."},
                     Messages(Sub() Forms.checkupd.Button1.PerformClick(), "key Return", "key Return"))
    End Sub

    <Fact>
    Public Sub CancelCloseAndHelpKey()
        Ui(Sub()
               ' Showing loadingcu and pressing its Button1 happen in the same call, so the window
               ' is hidden again before the visibility check runs.
               Forms.loadingcu.Show()
               Raise(Forms.loadingcu.Button1, "OnClick")
           End Sub)
        Assert.False(Ui(Function() Forms.loadingcu.Visible))
        Dim window = Ui(Function() Forms.checkupd)
        ' F1 raised through OnKeyDown must open the help window; Button2 must then close checkupd
        ' and dispose it.
        Ui(Sub() Raise(window, "OnKeyDown", New KeyEventArgs(Keys.F1)))
        Assert.True(Ui(Function() Forms.help.Visible))
        Ui(Sub() window.Button2.PerformClick())
        Assert.True(window.IsDisposed)
    End Sub

    ''' <summary>Runs a copy of the updater (002) in a folder of its own, with or without a run file beside it, until it ends.</summary>
    Private Shared Function RunUpdater(runFile As String, Optional leftover As String = Nothing) As String
        ' Each run gets a fresh folder holding every file beside the built updater, so runs never
        ' share a run file or an autoupdate/dl folder.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim built = Path.GetDirectoryName(Program("002_AutoUpdateExecutable/src", "AutoUpdateExecutable.exe"))
        For Each file In Directory.GetFiles(built)
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        If runFile IsNot Nothing Then IO.File.WriteAllText(Path.Combine(folder, "ovtxt_2022_run.exe"), runFile)
        ' A leftover build is placed in autoupdate/dl, creating that folder first, to show that a
        ' stale download is replaced and removed.
        If leftover IsNot Nothing Then IO.File.WriteAllText(Directory.CreateDirectory(Path.Combine(folder, "autoupdate", "dl")).FullName & "/ovtxt_2022_run.exe", leftover)
        Using updater = Start(Path.Combine(folder, "AutoUpdateExecutable.exe"), NewHome())
            WaitUntil(Function() updater.HasExited)
        End Using
        Return folder
    End Function

    <Fact>
    Public Sub UpdaterReplacesTheRunFileWithTheServedOne()
        ' The updater fetches from this download path, not from the Build path used by the editor
        ' tests.
        Server.Serve("content/updates/download/cabpools/ovtxt_2022_run.exe", "served build")
        For Each leftover In {Nothing, "leftover build"}
            Dim folder = RunUpdater("old build", leftover)
            Assert.Equal("served build", File.ReadAllText(Path.Combine(folder, "ovtxt_2022_run.exe")))
            ' In both passes the run file ends up holding the served build and the dl folder ends
            ' up empty.
            Assert.Empty(Directory.GetFiles(Path.Combine(folder, "autoupdate", "dl")))
        Next
        ' With no run file present, the updater must neither create one nor make an autoupdate
        ' folder.
        Dim without = RunUpdater(Nothing)
        Assert.False(File.Exists(Path.Combine(without, "ovtxt_2022_run.exe")))
        Assert.False(Directory.Exists(Path.Combine(without, "autoupdate")))
    End Sub
End Class
