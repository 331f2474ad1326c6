''' <summary>The editor (001): its documents, start, settings and Tools menu.</summary>
Public Class EditorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test writes into its own new temporary
    ''' folder.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Disposing every form after each test makes the next Forms.texteditor a new default instance,
    ''' with no text or path kept from before.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>
    ''' Replaces the whole text on the UI thread; showing the editor first creates its default
    ''' instance.
    ''' </summary>
    Private Shared Sub Type(text As String)
        Ui(Sub()
               Forms.texteditor.Show()
               Forms.texteditor.RichTextBox1.Text = text
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsksForANameThenSavesRichText()
        Dim file = Path.Combine(Folder, "letter.ovtxt")
        Type("Dear reader")
        ' An unnamed document must ask for a name on its first save, and the file written must be
        ' RTF.
        Answer(Sub() Forms.texteditor.ToolStripButton13.PerformClick(), "^Save As$", FileName(file))
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(file))
        Assert.Contains("Dear reader", IO.File.ReadAllText(file))
        Type("Dear reader, again")
        ' Ui waits for the click with no dialog answered, so this save must write straight to the
        ' named file.
        Ui(Sub() Click(Forms.texteditor.LinkLabel12))
        Assert.Contains("Dear reader, again", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub OpenLoadsADocumentAndSaveAsWritesASecondFile()
        Dim first = Path.Combine(Folder, "first.ovtxt"), second = Path.Combine(Folder, "second.ovtxt")
        IO.File.WriteAllText(first, "{\rtf1\ansi Opened text\par}")
        Type("")
        Answer(Sub() Click(Forms.texteditor.LinkLabel6), "^Open$", FileName(first))
        ' Trim drops any line break the box holds after loading RTF.
        Assert.Equal("Opened text", Ui(Function() Forms.texteditor.RichTextBox1.Text.Trim()))
        Answer(Sub() Click(Forms.texteditor.LinkLabel8), "^Save As$", FileName(second))
        Assert.Contains("Opened text", IO.File.ReadAllText(second))
        Assert.Equal("{\rtf1\ansi Opened text\par}", IO.File.ReadAllText(first))
    End Sub

    <Fact>
    Public Sub NewDocumentWizardStartsAnUnnamedDocumentOnlyWhenConfirmed()
        Dim old = Path.Combine(Folder, "old.ovtxt"), fresh = Path.Combine(Folder, "new.ovtxt")
        Type("Old text")
        Answer(Sub() Forms.texteditor.ToolStripButton13.PerformClick(), "^Save As$", FileName(old))
        ' Escape cancels the wizard, and both the text and DocumentPath must stay as they were.
        Answer(Sub() Click(Forms.texteditor.LinkLabel7), "^New document$", "key Escape")
        Assert.Equal("Old text", Ui(Function() Forms.texteditor.RichTextBox1.Text))
        Assert.Equal(old, Ui(Function() Forms.texteditor.DocumentPath))
        Answer(Sub() Click(Forms.texteditor.LinkLabel7), "^New document$", "key Return")
        Assert.Equal("", Ui(Function() Forms.texteditor.RichTextBox1.Text))
        ' Confirming cleared DocumentPath, so saving asks for a name again, and the old file keeps
        ' its text.
        Answer(Sub() Forms.texteditor.ToolStripButton13.PerformClick(), "^Save As$", FileName(fresh))
        Assert.True(IO.File.Exists(fresh))
        Assert.Contains("Old text", IO.File.ReadAllText(old))
    End Sub

    <Fact>
    Public Sub StartsWithTheSavedColourAndFont()
        Dim settings = Global.OVERTEXT_2022_RELIFT_VB.My.MySettings.Default
        settings.backcolor = Color.LightBlue
        settings.defaultfont = New Font(FontFamily.GenericSerif, 14)
        ' Saved and reloaded before the editor is first shown, so the editor starts from stored
        ' values; Reset in Finally keeps them out of later tests.
        settings.Save()
        settings.Reload()
        Try
            Ui(Sub() Forms.texteditor.Show())
            Assert.Equal(Color.LightBlue.ToArgb(), Ui(Function() Forms.texteditor.BackColor.ToArgb()))
            Assert.Equal(14.0F, Ui(Function() Forms.texteditor.RichTextBox1.Font.Size))
        Finally
            settings.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub ToolsMenuOpensOptionsAndTheUpdateWindows()
        Dim updater = Path.Combine(Application.StartupPath, "updater.exe")
        Ui(Sub() Forms.texteditor.OptionsToolStripMenuItem.PerformClick())
        Assert.True(Ui(Function() Forms.options.Visible))
        ' An empty updater.exe beside the program is enough for Check for updates to open
        ' checkupd.
        IO.File.WriteAllText(updater, "")
        Try
            Ui(Sub() Forms.texteditor.CheckForUpdatesToolStripMenuItem.PerformClick())
            Assert.True(Ui(Function() Forms.checkupd.Visible))
        Finally
            IO.File.Delete(updater)
        End Try
        ' With the file gone and new default instances, the click opens the not-installed window,
        ' whose first button hides it and opens checkupd.
        CloseAll()
        Ui(Sub() Forms.texteditor.CheckForUpdatesToolStripMenuItem.PerformClick())
        Assert.True(Ui(Function() Forms.ifupdateagentnotinstalled.Visible))
        Ui(Sub() Raise(Forms.ifupdateagentnotinstalled.CrystalClearButton1, "OnClick"))
        Assert.False(Ui(Function() Forms.ifupdateagentnotinstalled.Visible))
        Assert.True(Ui(Function() Forms.checkupd.Visible))
    End Sub
End Class
