Imports System.IO

''' <summary>
''' Removes an installed application's per-user data folder, its uninstall registry entry, and its
''' desktop and Start menu shortcuts when Button1 is clicked, then ends the process. The steps run
''' in a fixed order inside one Try block, so a failure skips the remaining steps while earlier
''' deletions stay done. Button2 exits without changing anything.
''' </summary>
Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim appData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim startMenu As String = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)

            ' A missing folder or key is skipped, so the later steps still run.
            If Directory.Exists(appData & "/IxviNia.com/IxviNia OverText 2022/") Then
                ' DeleteAllContents removes the folder with every file and subfolder inside it,
                ' not only when empty.
                My.Computer.FileSystem.DeleteDirectory(appData & "/IxviNia.com/IxviNia OverText 2022/", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            ' Throws without write access to LocalMachine, after the folder is already deleted.
            My.Computer.Registry.LocalMachine.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Uninstall\OverText2022", False)
            ' Missing shortcuts are skipped, not errors.
            If File.Exists(desktop & "/IxviNia OverText 2022.lnk") Then
                File.Delete(desktop & "/IxviNia OverText 2022.lnk")
            End If
            If File.Exists(startMenu & "/IxviNia OverText 2022.lnk") Then
                File.Delete(startMenu & "/IxviNia OverText 2022.lnk")
            End If
            MessageBox.Show("IxviNia OverText 2022 has successfully been uninstalled.", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        Catch ex As Exception
            ' Either outcome ends the application, so the message is the only report of which step
            ' failed.
            MessageBox.Show("IxviNia OverText 2022 could not be uninstalled: " & ex.Message & " Error code : 112", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Ends the process at once, with no cleanup.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub
End Class
