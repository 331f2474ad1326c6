Imports System.Security.AccessControl
Imports System.IO
Imports Microsoft.Win32

Public Class Form1

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim adp As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            Dim sm As String = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)

            ' A missing folder or key is skipped, so the later steps still run.
            If Directory.Exists(adp & "/IxviNia.com/IxviNia OverText 2022/") Then
                My.Computer.FileSystem.DeleteDirectory(adp & "/IxviNia.com/IxviNia OverText 2022/", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            ' Throws without write access to LocalMachine, after the folder is already deleted.
            My.Computer.Registry.LocalMachine.DeleteSubKeyTree("Software" & "\" & "Microsoft" & "\" & "Windows" & "\" & "CurrentVersion" & "\" & "Uninstall" & "\" & "OverText2022", False)
            ' Missing shortcuts are skipped, not errors.
            If File.Exists(desktop & "/IxviNia OverText 2022" & ".lnk") Then
                File.Delete(desktop & "/IxviNia OverText 2022" & ".lnk")
            End If
            If File.Exists(sm & "/IxviNia OverText 2022" & ".lnk") Then
                File.Delete(sm & "/IxviNia OverText 2022" & ".lnk")
            End If
            MessageBox.Show("IxviNia OverText 2022 has successfully been uninstalled.", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        Catch ex As Exception
            MessageBox.Show("IxviNia OverText 2022 could not be uninstalled: " & ex.Message & " Error code : 112", "IxviNia OverText 2022 Setup", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub
End Class
