Imports Microsoft.Win32

''' <summary>The editor's Options window (001): each live control, through the window's own handlers.</summary>
Public Class OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' xdotool search --name takes a regular expression, and the anchors match only this exact
    ''' title.
    ''' </summary>
    Private Const Title = "^IxviNia OverText$"
    Private ReadOnly Settings As Global.OVERTEXT_2022_RELIFT_VB.My.MySettings = Global.OVERTEXT_2022_RELIFT_VB.My.MySettings.Default

    Public Sub New()
        Ui(Sub()
               Forms.texteditor.Show()
               Forms.options.Show()
           End Sub)
    End Sub

    ''' <summary>
    ''' Reset after closing the forms returns the stored settings to their defaults for the next
    ''' test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        Settings.Reset()
    End Sub

    ''' <summary>Runs this assembly's editor host (see Host) as its own process and returns what it printed.</summary>
    Private Shared Function RunEditor(job As String, Optional document As String = "", Optional answer As String = Nothing,
                                      Optional typed As String = Nothing, Optional dialog As String = Title) As String
        ' Starts this test assembly under mono, where Host.Main reads the document argument and
        ' the two environment variables; an empty document still passes an empty quoted argument.
        Dim info As New ProcessStartInfo("mono", """" & GetType(Host).Assembly.Location & """ """ & document & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("OVERTEXT_JOB") = job
        If typed IsNot Nothing Then info.EnvironmentVariables("OVERTEXT_TYPED") = typed
        ' Recorded first because this process's own Options window already carries Title, so Press
        ' waits only for a new window from the started process.
        Dim seen = Windows(dialog)
        Using p = Process.Start(info)
            ' ReadToEnd returns once the process closes its output, so this also waits for the
            ' process to end.
            If answer IsNot Nothing Then Press(dialog, answer, seen)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    <Fact>
    Public Sub BackgroundColourIsPickedSavedAndKeptWhenCancelled()
        ' The preset colour is what the dialog returns when Return accepts it.
        Ui(Sub() Forms.options.ColorDialog1.Color = Color.Orange)
        Answer(Sub() Raise(Forms.options.CrystalClearButton1, "OnClick"), "^Color$", "key Return")
        Assert.Equal(Color.Orange.ToArgb(), Ui(Function() Forms.texteditor.BackColor.ToArgb()))
        ' Reload shows the colour was stored and not just kept in memory; a new editor after
        ' CloseAll must start with it.
        Settings.Reload()
        Assert.Equal(Color.Orange.ToArgb(), Settings.backcolor.ToArgb())
        CloseAll()
        Ui(Sub() Forms.texteditor.Show())
        Assert.Equal(Color.Orange.ToArgb(), Ui(Function() Forms.texteditor.BackColor.ToArgb()))
        Ui(Sub()
               Forms.options.Show()
               Forms.options.ColorDialog1.Color = Color.Green
           End Sub)
        ' Escape cancels the dialog, so green is never applied.
        Answer(Sub() Raise(Forms.options.CrystalClearButton1, "OnClick"), "^Color$", "key Escape")
        Assert.Equal(Color.Orange.ToArgb(), Ui(Function() Forms.texteditor.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub LaunchAtStartupAddsOrRemovesTheRunValueOrAsksForAdministrator()
        Const Run = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        Dim toggle As Action = Sub() Raise(Forms.options.CrystalClearButton3, "OnClick")
        ' False lets the delete pass when the key is missing. Each toggle shows two message boxes,
        ' both answered, and index 1 is the second box's text. Without the Run key the toggle
        ' reports no administrator rights and leaves StartOnBoot false.
        Registry.LocalMachine.DeleteSubKeyTree(Run, False)
        Assert.Equal("You've not ran OverText as administrator.", Messages(toggle, "key Return", "key Return")(1))
        Assert.False(Settings.StartOnBoot)
        ' With the key present, a toggle writes a value named after the product that holds this
        ' process's path, and sets StartOnBoot; the next toggle deletes the value and clears the
        ' setting.
        Registry.LocalMachine.CreateSubKey(Run).Close()
        Assert.Equal("This program will now launch on boot.", Messages(toggle, "key Return", "key Return")(1))
        Assert.True(Settings.StartOnBoot)
        Using key = Registry.LocalMachine.OpenSubKey(Run)
            Assert.Equal(Application.ExecutablePath, key.GetValue(Application.ProductName))
        End Using
        Assert.Equal("This program will no longer launch on boot.", Messages(toggle, "key Return", "key Return")(1))
        Assert.False(Settings.StartOnBoot)
        Using key = Registry.LocalMachine.OpenSubKey(Run)
            Assert.Null(key.GetValue(Application.ProductName))
        End Using
    End Sub

    <Fact>
    Public Sub FileAssociationIsWrittenAndTheStartedDocumentLoaded()
        ' The space in the folder name makes the document path depend on quoting; deleting the
        ' OverText class first shows the keys are written by this run.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "My documents")).FullName
        Dim document = Path.Combine(folder, "letter.ovtxt")
        File.WriteAllText(document, "{\rtf1\ansi Opened text\par}")
        Registry.ClassesRoot.DeleteSubKeyTree("OverText", False)
        ' The started host loads the document from its command line, so the printed text is the
        ' file's text.
        Assert.Equal("Opened text", RunEditor("associate", document))
        Using extension = Registry.ClassesRoot.OpenSubKey(".ovtxt"), command = Registry.ClassesRoot.OpenSubKey("OverText\shell\open\command")
            Assert.Equal("OverText", extension.GetValue(""))
            ' Both the executable and %1 are quoted, with a trailing space.
            Assert.Equal("""" & GetType(Host).Assembly.Location & """ ""%1"" ", command.GetValue(""))
        End Using
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("OverText\DefaultIcon"))
        ' With OVERTEXT_TYPED set, the printed text is exactly the typed text.
        Assert.Equal("Typed text", RunEditor("associate", document, typed:="Typed text"))
        ' A missing document makes the started process open a window titled as Title, which is
        ' answered with Return, and the printed text is empty.
        Assert.Equal("", RunEditor("associate", Path.Combine(folder, "missing.ovtxt"), "key Return"))
    End Sub

    <Fact>
    Public Sub BuildNumberPathAndHelpLinksAnswerWithTheirMessages()
        ' The array is built eagerly, so the five actions run in order; Single throws unless each
        ' one showed exactly one message box.
        Dim shown = {
            Messages(Sub() Raise(Forms.options.CrystalClearButton2, "OnClick"), "key Return"),
            Messages(Sub() Raise(Forms.options.CrystalClearButton6, "OnClick"), "key Return"),
            Messages(Sub() Click(Forms.options.LinkLabel5), "key Return"),
            Messages(Sub() Click(Forms.options.LinkLabel2), "key Return"),
            Messages(Sub() Click(Forms.options.LinkLabel4), "key Return")}.Select(Function(m) m.Single())
        Assert.Equal({"IxviNia OverText 2022 Build " & Application.ProductVersion & " - SP1",
                      "IxviNia OverText 2022 Installation Path: " & Application.StartupPath,
                      "The changes are saved automatically, you don't have to manually save them.",
                      "CopperCart Update is the Update service provided to you by softwarevendor.example to update OverText.",
                      "OverSuite Online is the OverSuite website, which gives you help, support and additional downloads for OverSuite."}, shown)
    End Sub


    <Fact>
    Public Sub ButtonsThatNeedAdministratorHaveRedText()
        ' Counts the pixels that are exactly Color.Red, with pixel i at x = i Mod width and y = i
        ' \ width, so width 100 and i 250 give (50, 2); the first button must have none and the
        ' other two some.
        Dim redPixels = Ui(Function() {Forms.options.CrystalClearButton1, Forms.options.CrystalClearButton3, Forms.options.CrystalClearButton5}.Select(
                                Function(button)
                                    Using picture As New Bitmap(button.Width, button.Height)
                                        button.DrawToBitmap(picture, New Rectangle(0, 0, button.Width, button.Height))
                                        Return Enumerable.Range(0, picture.Width * picture.Height).Count(Function(i) picture.GetPixel(i Mod picture.Width, i \ picture.Width).ToArgb() = Color.Red.ToArgb())
                                    End Using
                                End Function).ToList())
        Assert.Equal(0, redPixels(0))
        Assert.All(redPixels.Skip(1), Sub(count) Assert.True(count > 0))
    End Sub
    <Fact>
    Public Sub HoveringAButtonDescribesIt()
        Dim descriptions = Ui(Function() {Forms.options.CrystalClearButton1, Forms.options.CrystalClearButton2, Forms.options.CrystalClearButton3, Forms.options.CrystalClearButton4,
                                         Forms.options.CrystalClearButton5, Forms.options.CrystalClearButton6, Forms.options.CrystalClearButton7, Forms.options.CrystalClearButton8}.Select(
                                             Function(button)
                                                 ' Line breaks in the label become single spaces, so
                                                 ' each description compares as one line.
                                                 Raise(button, "OnMouseHover")
                                                 Return Forms.options.DescriptionLabel.Text.Replace(vbNewLine, " ")
                                             End Function).ToList())
        Assert.Equal({"Change the OverText background color.", "View the OverText Build number.", "Launch OverText when you login to Windows.",
                      "Go online to find addins for OverText.", "Create the file association with OverText for  .rtf files.",
                      "View the OverText Installation path.", "Open the folder where OverText is installed.",
                      "Go to the CopperCart Update website to download  the CopperCart Update software."}, descriptions)
    End Sub

    <Fact>
    Public Sub SaveAndCloseClosesTheWindowAndSavesTheSettings()
        ' Taken before the click, because afterwards Forms.options would return a new default
        ' instance instead of the disposed one.
        Dim window = Ui(Function() Forms.options)
        ' Set only in memory, so the value surviving Reload shows the link saved the settings.
        Settings.StartOnBoot = True
        Ui(Sub() Click(window.LinkLabel1))
        Assert.True(window.IsDisposed)
        Settings.Reload()
        Assert.True(Settings.StartOnBoot)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesSavesTheDocumentStartsTheUpdaterAndEndsTheEditor()
        Dim updater = Path.Combine(Application.StartupPath, "updater.exe"), ran = Path.Combine(Application.StartupPath, "updater-ran")
        ' The fake updater only creates the marker file, and chmod lets it be started as a
        ' program.
        File.WriteAllText(updater, "#!/bin/sh" & vbLf & "touch """ & ran & """" & vbLf)
        Process.Start("chmod", "+x """ & updater & """").WaitForExit()
        Try
            Dim saved = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".ovtxt")
            ' The update job saves through Save As; an empty print, with the typed text found in
            ' the saved file, shows the text went to the file and was not printed.
            Assert.Equal("", RunEditor("update", answer:=FileName(saved), typed:="Typed text", dialog:="^Save As$"))
            ' The updater runs as its own process, so the test polls for the marker for up to 10
            ' seconds.
            WaitUntil(Function() File.Exists(ran), 10)
            Assert.Contains("Typed text", File.ReadAllText(saved))
        Finally
            ' Removing the script keeps it from changing which window Check for updates opens in
            ' other tests.
            File.Delete(updater)
            File.Delete(ran)
        End Try
    End Sub
End Class
