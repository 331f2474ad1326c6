Imports Microsoft.Win32

''' <summary>Both uninstallers (003 and 004), run as a user runs them.</summary>
Public Class UninstallerTests
    Private Const Title = "IxviNia OverText 2022 Setup"
    Private Const UninstallKey = "Software\Microsoft\Windows\CurrentVersion\Uninstall\OverText2022"
    Private Shared ReadOnly Classes As String() = {".ovtxt", ".rtf", "OverTextDocumentRTF", "OverTextDocument"}

    ''' <summary>
    ''' Builds the path to the uninstaller of the given part, such as "004", from the part's folder
    ''' under the built src tree and the fixed executable name.
    ''' </summary>
    Private Shared Function Uninstaller(part As String) As String
        Return Program(part & "_OverText2022Uninstaller/src", "OverText2022Uninstaller.exe")
    End Function

    ''' <summary>
    ''' Gives the install folder inside a test home: `home/.config/&lt;vendor&gt;/&lt;product&gt;`.
    ''' Every check on the program folder and every setup step goes through this one path.
    ''' </summary>
    Private Shared Function ProgramFolder(home As String) As String
        Return Path.Combine(home, ".config", "IxviNia.com", "IxviNia OverText 2022")
    End Function

    ''' <summary>A home with an installed copy, as the installer leaves it.</summary>
    Private Shared Function Installed() As String
        ' Fills a new home with the program folder, an addins subfolder, the program file and a
        ' desktop shortcut. It then adds the registry keys that the uninstall tests expect to see
        ' removed or reset.
        Dim home = NewHome()
        Directory.CreateDirectory(Path.Combine(ProgramFolder(home), "addins"))
        File.WriteAllText(Path.Combine(ProgramFolder(home), "OverText.exe"), "program")
        File.WriteAllText(Path.Combine(ProgramFolder(home), "addins", "addin.dll"), "addin")
        File.WriteAllText(Path.Combine(home, "Desktop", "IxviNia OverText 2022.lnk"), "shortcut")
        ' Creating the Repair child also creates UninstallKey. Because the key has a child, its
        ' existence check passes only if the whole tree goes, not just an empty key.
        Registry.LocalMachine.CreateSubKey(UninstallKey & "\Repair").Close()
        ' The default value of .rtf is pointed at the product's class. Test 003 expects it to be
        ' reset to "rtffile" afterwards, not deleted.
        Using rtf = Registry.ClassesRoot.CreateSubKey(".rtf")
            rtf.SetValue("", "OverTextDocumentRTF")
        End Using
        Registry.ClassesRoot.CreateSubKey(".ovtxt").Close()
        Registry.ClassesRoot.CreateSubKey("OverTextDocumentRTF\shell\open\command").Close()
        Registry.ClassesRoot.CreateSubKey("OverTextDocument").Close()
        Return home
    End Function

    Private Shared Sub Uninstalled()
        ' Passing False makes a missing key a no-op rather than an exception. This lets the
        ' cleanup run on a machine where nothing was installed.
        Registry.LocalMachine.DeleteSubKeyTree(UninstallKey, False)
        ' The loop walks the same four class keys that Installed creates.
        For Each name In Classes
            Registry.ClassesRoot.DeleteSubKeyTree(name, False)
        Next
    End Sub

    Private Shared Function Exists(root As RegistryKey, name As String) As Boolean
        ' OpenSubKey returns Nothing for a missing key. VB's Using skips Dispose on Nothing, so a
        ' missing key simply yields False.
        Using key = root.OpenSubKey(name)
            Return key IsNot Nothing
        End Using
    End Function

    ''' <summary>Clicks Uninstall, answers the message that follows and returns once the program ended.</summary>
    Private Shared Sub Uninstall(part As String, home As String)
        Using p = Start(Uninstaller(part), home)
            ' The inner Press is an argument, so it is evaluated first: its Return answers the
            ' uninstall prompt. The outer Return then answers the message that follows.
            Press(Title, "key Return", Press(Title, "key Return"))
            WaitUntil(Function() p.HasExited)
        End Using
    End Sub

    <Fact>
    Public Sub Uninstaller004RemovesAnInstalledCopy()
        Dim home = Installed()
        Uninstall("004", home)
        ' The folder held an addins subfolder, so this passes only if removal was recursive.
        Assert.False(Directory.Exists(ProgramFolder(home)))
        Assert.False(Exists(Registry.LocalMachine, UninstallKey))
        Assert.False(File.Exists(Path.Combine(home, "Desktop", "IxviNia OverText 2022.lnk")))
    End Sub

    <Fact>
    Public Sub Uninstaller004WithoutTheProgramFolderStillRemovesTheRest()
        Dim home = Installed()
        ' Deletes the program folder recursively, leaving only the registry keys and the shortcut.
        ' The uninstaller must then cope with a missing folder.
        Directory.Delete(ProgramFolder(home), True)
        Uninstall("004", home)
        Assert.False(Exists(Registry.LocalMachine, UninstallKey))
        Assert.False(File.Exists(Path.Combine(home, "Desktop", "IxviNia OverText 2022.lnk")))
    End Sub

    <Theory>
    <InlineData("003")>
    <InlineData("004")>
    Public Sub CancelEndsTheProgram(part As String)
        Dim home = Installed()
        Using p = Start(Uninstaller(part), home)
            ' Tab moves focus before Return, so the button pressed differs from the one the plain
            ' Return in Uninstall picks.
            Press(Title, "key Tab Return")
            WaitUntil(Function() p.HasExited)
        End Using
        ' The folder still exists, which shows that cancelling removed nothing.
        Assert.True(Directory.Exists(ProgramFolder(home)))
    End Sub

    <Fact>
    Public Sub Uninstaller003RemovesAnInstalledCopy()
        Dim home = Installed()
        Uninstall("003", home)
        Assert.False(Directory.Exists(ProgramFolder(home)))
        Assert.False(Exists(Registry.LocalMachine, UninstallKey))
        Assert.False(Exists(Registry.ClassesRoot, ".ovtxt"))
        Assert.False(Exists(Registry.ClassesRoot, "OverTextDocumentRTF"))
        Assert.False(Exists(Registry.ClassesRoot, "OverTextDocument"))
        ' For 003, .rtf must survive with its default restored to "rtffile", while the product's
        ' own class keys are gone.
        Using rtf = Registry.ClassesRoot.OpenSubKey(".rtf")
            Assert.Equal("rtffile", rtf.GetValue(""))
        End Using
        Assert.False(File.Exists(Path.Combine(home, "Desktop", "IxviNia OverText 2022.lnk")))
    End Sub

    <Fact>
    Public Sub Uninstaller003WithNothingInstalledRunsToItsFinish()
        ' Clears every key first, so the run starts with no registry entries and a home that
        ' Installed never filled. There is no assertion: the test passes once Uninstall returns,
        ' which needs the process to exit.
        Uninstalled()
        Uninstall("003", NewHome())
    End Sub
End Class
