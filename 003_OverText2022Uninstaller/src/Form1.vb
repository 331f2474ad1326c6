''' <summary>
''' Removes the application from the current user's machine in a single synchronous pass inside the
''' Button1 click handler. It deletes the program files and folder under Roaming AppData, removes
''' the uninstall entry and file-association keys from the registry, points .rtf back to rtffile,
''' and deletes the Desktop and Start Menu shortcuts. Each step writes a line to StatusTextBox and
''' sets the shared HasUninstallationFailed flag when it fails or finds nothing to remove. At the
''' end that flag chooses the closing message, and then the process ends.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Only ever set to True and never reset; that is acceptable because the process ends after one
    ''' run, so each launch performs at most one uninstall.
    ''' </summary>
    Dim HasUninstallationFailed As Boolean = False
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Disabling Button2 and hiding the control box keeps the user from ending the process
        ' through those controls partway through, which could leave files deleted but registry
        ' keys still present.
        Button2.Enabled = False
        Label2.Text = "Please while IxviNia OverText 2022 is being uninstalled..."
        Me.UseWaitCursor = True
        Me.ControlBox = False
        UninstallProgressPanel.Visible = True
        StatusTextBox.Text = ""
        ' These are per-user folders (Roaming AppData, the user's Desktop and the user's Start
        ' Menu), so another account's files and shortcuts are not touched; the paths are joined
        ' with forward slashes, which the Windows file APIs accept.
        Dim AppdataDir = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        Dim DesktopDir = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim StartMenuDir = System.Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
        Dim AppdataBuildDir = AppdataDir & "/IxviNia.com/IxviNia OverText 2022/"
        ' Each deleted file adds 5, and Math.Min caps the value at Maximum, because a value above
        ' Maximum would throw; for example, with Maximum 100 and 20 files the bar reaches 5 + 19 ×
        ' 5 = 100 and stays there.
        UninstallProgressBar.Value = 5
        CurrentTask.Text = "Gathering information..."
        CurrentTask.Text = "Uninstalling IxviNia OverText 2022..."
        If IO.Directory.Exists(AppdataBuildDir) = True Then
            Dim DirInfo As New System.IO.DirectoryInfo(AppdataBuildDir)
            ' GetFiles returns only the top-level files, so anything inside subfolders is removed
            ' later by the recursive Directory.Delete.
            Dim FileList As System.IO.FileInfo() = DirInfo.GetFiles()
            Dim file As System.IO.FileInfo
            For Each file In FileList
                Try
                    UninstallProgressBar.Value = Math.Min(UninstallProgressBar.Value + 5, UninstallProgressBar.Maximum)
                    IO.File.Delete(AppdataBuildDir & file.ToString)
                    ' This empty-check pattern recurs throughout: the first entry sets Text and
                    ' later entries append after a newline, so the log never starts with a blank
                    ' line.
                    If StatusTextBox.Text <> "" Then
                        StatusTextBox.AppendText(System.Environment.NewLine + "Removed " & file.ToString)
                    Else
                        StatusTextBox.Text = "Removed " & file.ToString
                    End If
                Catch
                    ' Any exception from one file is logged and marks the run as failed, but the
                    ' loop still continues with the next file.
                    StatusTextBox.AppendText(System.Environment.NewLine + "Error while removing " & file.ToString)
                    HasUninstallationFailed = True
                End Try
            Next
        Else
            ' A missing program folder counts as a failure; the Directory.Delete below still runs
            ' and, finding no folder, logs a second error.
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the program files. Continuing process...")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "Error while removing the program files. Continuing process..."
                HasUninstallationFailed = True
            End If
        End If
        Try
            ' Passing True deletes any remaining subfolders and files, so the folder is removed
            ' even if the loop above left something behind.
            System.IO.Directory.Delete(AppdataBuildDir, True)
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "Removed the main program directory.")
            Else
                StatusTextBox.Text = "Removed the main program directory."
            End If
        Catch ex As Exception
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the main program directory.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "Error while removing the main program directory."
                HasUninstallationFailed = True
            End If
        End Try
        CurrentTask.Text = "Cleaning the Windows registry..."
        'Delete registry keys...
        If My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Uninstall\OverText2022") Is Nothing Then
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "The Uninstall\OverText2022 subkey does not exist.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "The Uninstall\OverText2022 subkey does not exist."
                HasUninstallationFailed = True
            End If
        Else
            ' Each registry step that fails, for want of administrator rights, is logged and the
            ' next step still runs.
            Try
                My.Computer.Registry.LocalMachine.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Uninstall\OverText2022")
                If StatusTextBox.Text <> "" Then
                    StatusTextBox.AppendText(System.Environment.NewLine & "Removed the subkey Uninstall\OverText2022")
                Else
                    StatusTextBox.Text = "Removed the subkey Uninstall\OverText2022"
                End If
            Catch
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the subkey Uninstall\OverText2022")
                HasUninstallationFailed = True
            End Try
        End If
        ' Unlike the Uninstall key above, a successful removal of this key, or of the two document
        ' keys below, adds nothing to the log; only failures are reported.
        If My.Computer.Registry.ClassesRoot.OpenSubKey(".ovtxt") Is Nothing Then
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "The .ovtxt subkey does not exist.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "The .ovtxt subkey does not exist."
                HasUninstallationFailed = True
            End If
        Else
            Try
                My.Computer.Registry.ClassesRoot.DeleteSubKeyTree(".ovtxt")
            Catch
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the .ovtxt subkey.")
                HasUninstallationFailed = True
            End Try
        End If
        If My.Computer.Registry.ClassesRoot.OpenSubKey(".rtf") Is Nothing Then
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "The .rtf subkey does not exist.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "The .rtf subkey does not exist."
                HasUninstallationFailed = True
            End If
        Else
            Try
                ' The .rtf key is kept rather than deleted. CreateSubKey opens the existing key
                ' for writing, and setting the value with an empty name replaces the key's default
                ' value, so .rtf files are again associated with the rtffile class.
                Dim key = My.Computer.Registry.ClassesRoot.CreateSubKey(".rtf")
                key.SetValue("", "rtffile", Microsoft.Win32.RegistryValueKind.String)
                key.Close()
            Catch
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while restoring the .rtf subkey.")
                HasUninstallationFailed = True
            End Try
        End If
        ' The two document-class keys are checked and deleted independently, so a failure on one
        ' does not stop the attempt on the other.
        If My.Computer.Registry.ClassesRoot.OpenSubKey("OverTextDocumentRTF") Is Nothing Then
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "The OverTextDocumentRTF subkey does not exist.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "The OverTextDocumentRTF subkey does not exist."
                HasUninstallationFailed = True
            End If
        Else
            Try
                My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("OverTextDocumentRTF")
            Catch
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the OverTextDocumentRTF subkey.")
                HasUninstallationFailed = True
            End Try
        End If
        If My.Computer.Registry.ClassesRoot.OpenSubKey("OverTextDocument") Is Nothing Then
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "The OverTextDocument subkey does not exist.")
                HasUninstallationFailed = True
            Else
                StatusTextBox.Text = "The OverTextDocument subkey does not exist."
                HasUninstallationFailed = True
            End If
        Else
            Try
                My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("OverTextDocument")
            Catch
                StatusTextBox.AppendText(System.Environment.NewLine & "Error while removing the OverTextDocument subkey.")
                HasUninstallationFailed = True
            End Try
        End If
        ' A missing shortcut is silently skipped and, unlike a missing registry key, does not mark
        ' the run as failed.
        If System.IO.File.Exists(DesktopDir & "/IxviNia OverText 2022.lnk") = True Then
            IO.File.Delete(DesktopDir & "/IxviNia OverText 2022.lnk")
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "Removed the shortcut on the Desktop.")
            Else
                StatusTextBox.Text = "Removed the shortcut on the Desktop."
            End If
        End If
        If System.IO.File.Exists(StartMenuDir & "/IxviNia OverText 2022.lnk") = True Then
            IO.File.Delete(StartMenuDir & "/IxviNia OverText 2022.lnk")
            If StatusTextBox.Text <> "" Then
                StatusTextBox.AppendText(System.Environment.NewLine & "Removed the shortcut in the Start Menu.")
            Else
                StatusTextBox.Text = "Removed the shortcut in the Start Menu."
            End If
        End If
        ' The bar is forced to full whatever value the per-file steps reached, since the file
        ' count need not fill it exactly.
        UninstallProgressBar.Value = UninstallProgressBar.Maximum
        ' The flag decides between a warning and an informational message; after the user closes
        ' the box, End terminates the process immediately.
        If HasUninstallationFailed Then
            MessageBox.Show("Setup has finished, but could not remove all of IxviNia OverText 2022 from your computer. See the list in the Setup window.", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show("Setup has finished uninstalling IxviNia OverText 2022 from your computer.", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        End
    End Sub
    ''' <summary>
    ''' Ends the process without changing anything, so it works only as a cancel before the
    ''' uninstall starts; Button1 disables it once the uninstall begins.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub
    Private Sub wait(seconds As Integer)
        Dim waitTill As Integer
        waitTill = seconds * 100
        For i As Integer = 0 To waitTill
            Threading.Thread.Sleep(10)
            Application.DoEvents()
        Next
    End Sub
End Class
