' Lets the user change editor settings, switch a start-at-login entry on or off, register a file
' association, and reach the updater or web pages, with hover handlers filling DescriptionLabel
' with help text. Colour and font changes are applied straight to the live texteditor form and
' then copied into My.Settings, which is saved after each change and again when this form closes.
' The start-at-login and association handlers write to machine-wide registry hives and report any
' exception as a missing administrator right. The update links run the editor's ToolStripButton13
' handler, start updater.exe from the install folder, then end the whole application.
Imports System.IO

Public Class options

    Private Sub options_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) _
            Handles MyBase.Load


    End Sub
    ''' <summary>
    ''' The colour is applied to the editor first and settings are then read back from
    ''' texteditor.BackColor, not from the dialog. A cancelled dialog therefore re-saves the current
    ''' colour, and the stored value always matches what the editor shows.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            texteditor.BackColor = ColorDialog1.Color
        End If

        My.Settings.backcolor = texteditor.BackColor
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which already saves settings, so this path writes the settings
    ''' file twice.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Me.Close()
        My.Settings.Save()

    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        MessageBox.Show("The changes are automatically saved, so you don't need a cancel button.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs)


    End Sub


    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Each link of this kind passes a fixed web address to Process.Start. Nothing is read back
        ' from the page and no setting changes.
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlid3thingstodowithovtxt?ln=en&pver=2022r1")

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidProductSupport?ln=en&pver=2022r1")
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidOverTextDailyUse?ln=en&pver=2022r1")

    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidProductUpdates?ln=en&pver=2022r1")

    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidUpdatesChangelog?ln=en&pver=2022r1")

    End Sub

    ''' <summary>
    ''' The updater is looked for next to the running executable. The path is joined with a forward
    ''' slash, which Windows accepts, so a StartupPath of C:\Apps\Ed checks C:\Apps\Ed/updater.exe.
    ''' If it is absent, the agent download page opens instead and the editor keeps running.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        If File.Exists(Application.StartupPath + "/updater.exe") Then
            MessageBox.Show("OverText will now close. The document has been saved.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' PerformClick runs the toolbar button's Click handler synchronously. Whatever that
            ' handler does is finished before the updater starts and before the application exits.
            texteditor.ToolStripButton13.PerformClick()
            Process.Start(Application.StartupPath + "/updater.exe")
            ' Exit closes every open form of this process, including texteditor. The updater was
            ' started as a separate process just before, so it keeps running after this one ends.
            Application.Exit()

        Else
            Process.Start("https://support.softwarevendor.example/productupdates/agent")
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the colour handler. On Cancel, the editor's existing font
    ''' is stored again unchanged.
    ''' </summary>
    Private Sub Button2_Click_2(sender As System.Object, e As System.EventArgs)
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            texteditor.RichTextBox1.Font = FontDialog1.Font
        End If

        My.Settings.defaultfont = texteditor.RichTextBox1.Font
        My.Settings.Save()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub LinkLabel9_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidSuggestOptions?ln=en&pver=2022")

    End Sub

    ''' <summary>
    ''' This is the wired colour handler. It sets the help text first, so the label changes even if
    ''' the dialog is cancelled.
    ''' </summary>
    Private Sub CrystalClearButton1_Click(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton1.Click
        DescriptionLabel.Text = "Change the editor background color."
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            texteditor.BackColor = ColorDialog1.Color
        End If
        My.Settings.backcolor = texteditor.BackColor
        My.Settings.Save()
    End Sub

    Private Sub CrystalClearButton2_Click(sender As System.Object, e As System.EventArgs)
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            texteditor.RichTextBox1.Font = FontDialog1.Font
        End If
        My.Settings.defaultfont = texteditor.RichTextBox1.Font
        My.Settings.Save()

    End Sub

    Private Sub CrystalClearButton3_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub LinkLabel10_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        home.Show()
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub CrystalClearButton4_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Saving here persists values that handlers change without saving themselves. One example is
    ''' StartOnBoot, which the login toggle sets but never saves.
    ''' </summary>
    Private Sub options_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.Save()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Which way the toggle goes is decided by the stored StartOnBoot flag, not by reading the
    ''' registry. If the Run entry was removed outside this program while the flag is True, the next
    ''' click deletes nothing and just clears the flag.
    ''' </summary>
    Private Sub CrystalClearButton3_Click_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton3.Click
        Try
            ' This warning is shown on every click, before any registry access is tried.
            MessageBox.Show("You need to run OverText as administrator to enable / disable this option!", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If My.Settings.StartOnBoot = False Then
                ' Writing under LocalMachine needs write access that normal users lack. OpenSubKey
                ' then throws, or returns Nothing if the key is absent, and the call on run
                ' throws. Either way control jumps to Catch before the flag changes.
                Using run = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    ' The value is named after Application.ProductName, and the delete branch
                    ' removes that same name. Both branches must keep using one name to stay
                    ' paired.
                    run.SetValue(Application.ProductName, Application.ExecutablePath)
                End Using
                MessageBox.Show("This program will now launch on boot.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The flag flips only after the registry write succeeded, so a failed attempt
                ' leaves flag and registry as they were.
                My.Settings.StartOnBoot = True

            Else

                ' A value that is already gone counts as removed. Any exception here, including a
                ' missing Run key, lands in the Catch below and shows the administrator message.
                Using run = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                    run.DeleteValue(Application.ProductName, False)
                End Using
                MessageBox.Show("This program will no longer launch on boot.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                My.Settings.StartOnBoot = False
            End If
        Catch ex As Exception
            MessageBox.Show("You've not ran OverText as administrator.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This line is placed after the Try, so the help text is set whether the toggle succeeded
        ' or failed.
        DescriptionLabel.Text = "Launch OverText when you login to Windows."



    End Sub

    Private Sub CrystalClearButton2_Click_1(sender As System.Object, e As System.EventArgs)
        System.Diagnostics.Process.Start("https://support.softwarevendor.example/productupdates/agent")
    End Sub

    Private Sub CrystalClearButton4_Click_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton4.Click
        System.Diagnostics.Process.Start("https://oversuite.softwarevendor.example/downloads/addins")

    End Sub

    Private Sub CrystalClearButton1_MouseHover(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton1.MouseHover
        DescriptionLabel.Text = "Change the OverText background color."

    End Sub

    Private Sub CrystalClearButton3_MouseHover(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton3.MouseHover
        DescriptionLabel.Text = "Launch OverText when you login to Windows."
    End Sub

    Private Sub CrystalClearButton2_MouseHover(sender As System.Object, e As System.EventArgs)
        DescriptionLabel.Text = "The CopperCart Update Agent is the updater.exe file in the " & vbNewLine & "OverText installation folder. This Agent is the medium to get " & vbNewLine & "updates for OverText. You will need an Internet connection to" & vbNewLine & "reinstalll the Update Agent."


    End Sub

    Private Sub CrystalClearButton4_MouseHover(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton4.MouseHover
        DescriptionLabel.Text = "Go online to find addins for OverText."
    End Sub

    Private Sub CrystalClearButton2_MouseHover_1(sender As System.Object, e As System.EventArgs)
        DescriptionLabel.Text = "Reinstall the CopperCart Update Agent to get updates" & vbNewLine & "for IxviNia OverText."
    End Sub

    Private Sub CrystalClearButton2_Click_2(sender As System.Object, e As System.EventArgs)
        ' Only the presence of the file is checked. Its version or whether it runs is not.
        If File.Exists(Application.StartupPath + "/updater.exe") Then
            MessageBox.Show("The CopperCart Update Agent is already installed. Click OK to exit. To use it, click Check for Updates in the Tools menu in the editor.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            System.Diagnostics.Process.Start("https://support.softwarevendor.example/productupdates/agent")

        End If

    End Sub

    ''' <summary>
    ''' Registers the file type, then loads the file this process was started with, if any, unless
    ''' the document has been edited. Command() is empty when no arguments were given, and then
    ''' nothing is loaded.
    ''' </summary>
    Private Sub CrystalClearButton5_Click(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton5.Click
        ' Registration runs first. If it throws, the file is not loaded and the administrator
        ' message is shown instead.
        Try
            CheckAssociation()
            ' Command() gives the raw argument text after the program name. The association writes
            ' a command that passes the clicked file as one quoted argument.
            Dim args As String = Command()
            ' Skipping the load when Modified is set keeps unsaved edits from being replaced by
            ' the file's contents.
            If args <> "" AndAlso Not texteditor.RichTextBox1.Modified Then
                ' Removing every quote turns "C:\My Docs\a.ovtxt" into C:\My Docs\a.ovtxt. Several
                ' quoted arguments would merge into one path string.
                args = Replace(args, """", "")
                ' LoadFile with only a path expects rich text. Other content raises
                ' ArgumentException and a missing file raises an IOException, both handled by the
                ' first Catch.
                texteditor.RichTextBox1.LoadFile(args)
            End If

        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ArgumentException
            ' A file that is missing or not rich text: LoadFile's own message.
            MessageBox.Show(ex.Message, "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            ' Any other exception, such as being denied write access to ClassesRoot, is reported
            ' as missing administrator rights.
            MessageBox.Show("You've not ran OverText as administrator.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CrystalClearButton5_MouseHover(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton5.MouseHover

        DescriptionLabel.Text = "Create the file association with OverText for " & vbNewLine & ".rtf files."

    End Sub

    Private Sub CrystalClearButton6_Click(sender As System.Object, e As System.EventArgs)
        ' The version shown is Application.ProductVersion, taken from the assembly's version
        ' attributes.
        MessageBox.Show("Version of OverText: " + Application.ProductVersion, "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub CrystalClearButton7_Click(sender As System.Object, e As System.EventArgs)
        MessageBox.Show("IxviNia OverText 2022 startup path: " + vbNewLine + vbNewLine + Application.StartupPath, "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub CrystalClearButton6_MouseHover(sender As System.Object, e As System.EventArgs)
        DescriptionLabel.Text = "Show your version of OverText."
    End Sub

    Private Sub CrystalClearButton7_MouseHover(sender As System.Object, e As System.EventArgs)
        DescriptionLabel.Text = "Show the path on your hard drive where" + vbNewLine + "OverText is stored."
    End Sub
    ''' <summary>
    ''' CreateSubKey opens a key that already exists, so repeated calls simply overwrite the same
    ''' three values. The extension key's default value names the class key that the next two lines
    ''' fill in, so all three names must stay in step.
    ''' </summary>
    Sub CheckAssociation()
        My.Computer.Registry.ClassesRoot.CreateSubKey(".ovtxt").SetValue("", "OverText", Microsoft.Win32.RegistryValueKind.String)
        ' The program's path and %1 are each wrapped in quotes, so that a path with spaces is read
        ' as one program and one argument. The quotes are stripped again when the file is loaded.
        My.Computer.Registry.ClassesRoot.CreateSubKey("OverText\shell\open\command").SetValue("", """" & Application.ExecutablePath & """ ""%1"" ", Microsoft.Win32.RegistryValueKind.String)
        ' The icon path is StartupPath plus a fixed file name. If the icon is missing, the
        ' association still works without that icon.
        My.Computer.Registry.ClassesRoot.CreateSubKey("OverText\DefaultIcon").SetValue("", Application.StartupPath & "\OvTextFileIcon.ico")
    End Sub

    Private Sub LinkLabel2_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MessageBox.Show("CopperCart Update is the Update service provided to you by softwarevendor.example to update OverText.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub LinkLabel5_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        MessageBox.Show("The changes are saved automatically, you don't have to manually save them.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub LinkLabel1_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' No explicit save is needed here, because closing triggers the FormClosing handler, which
        ' saves the settings.
        Me.Close()
    End Sub

    Private Sub LinkLabel4_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        MessageBox.Show("OverSuite Online is the OverSuite website, which gives you help, support and additional downloads for OverSuite.", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub LinkLabel6_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Process.Start("https://productredir.softwarevendor.example/r/fromapp/rlidOverSuiteOnlineFromClient?ln=en&prd=ovtxt&pver=2022")

    End Sub

    Private Sub CrystalClearButton8_Click(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton8.Click
        Process.Start("https://update.softwarevendor.example/coppercartupdate/v4/cuagent.aspx")
    End Sub

    Private Sub CrystalClearButton2_Click_3(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton2.Click
        ' The build text is ProductVersion with a fixed suffix, so it changes only when the
        ' assembly version changes.
        MessageBox.Show("IxviNia OverText 2022 Build " + Application.ProductVersion + " - SP1", "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub CrystalClearButton6_Click_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton6.Click
        MessageBox.Show("IxviNia OverText 2022 Installation Path: " + Application.StartupPath, "IxviNia OverText", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub CrystalClearButton7_Click_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton7.Click
        ' A folder path given to Process.Start opens that folder in the shell's file browser.
        Process.Start(Application.StartupPath)
    End Sub

    Private Sub CrystalClearButton8_MouseHover(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton8.MouseHover
        ' Each hover handler only replaces DescriptionLabel's text. The label keeps the last text
        ' set until another hover or click changes it.
        DescriptionLabel.Text = "Go to the CopperCart Update website to download " & vbNewLine & "the CopperCart Update software."

    End Sub

    Private Sub CrystalClearButton2_MouseHover_2(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton2.MouseHover
        DescriptionLabel.Text = "View the OverText Build number."
    End Sub

    Private Sub CrystalClearButton6_MouseHover_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton6.MouseHover
        DescriptionLabel.Text = "View the OverText Installation path."

    End Sub

    Private Sub CrystalClearButton7_MouseHover_1(sender As System.Object, e As System.EventArgs) Handles CrystalClearButton7.MouseHover
        DescriptionLabel.Text = "Open the folder where OverText is installed."
    End Sub

    ''' <summary>
    ''' Saves the document, starts the updater and closes the editor if the updater sits beside the
    ''' executable, otherwise opens the agent download page.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked_1(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' This does the same as the other updater link except for the warning dialog. The document
        ' handler runs, the updater starts, and the application exits with no confirmation.
        If File.Exists(Application.StartupPath + "/updater.exe") Then
            texteditor.ToolStripButton13.PerformClick()
            System.Diagnostics.Process.Start(Application.StartupPath + "/updater.exe")
            Application.Exit()
        Else
            System.Diagnostics.Process.Start("https://support.softwarevendor.example/productupdates/agent")
        End If

    End Sub
End Class
