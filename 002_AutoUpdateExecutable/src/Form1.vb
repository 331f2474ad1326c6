''' <summary>
''' Replaces the program's run file with a freshly downloaded build when the form loads, then exits.
''' Load acts only when the run file is already in the startup folder. It makes sure autoupdate/dl
''' exists, downloads the build there, swaps it into place and deletes the downloaded copy. A failed
''' download ends the program at once, leaving the run file untouched.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If the run file is missing, nothing is created or fetched, and control falls to the End
        ' at the bottom.
        If System.IO.File.Exists(Application.StartupPath & "/ovtxt_2022_run.exe") Then
            If Not System.IO.Directory.Exists(Application.StartupPath & "/autoupdate") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "/autoupdate")
            End If
            If Not System.IO.Directory.Exists(Application.StartupPath & "/autoupdate/dl") Then
                System.IO.Directory.CreateDirectory(Application.StartupPath & "/autoupdate/dl")
            End If
            ' A copy already in dl means an earlier pass stopped before cleanup, so the Else
            ' branch deletes it first to give the download a free destination.
            If Not System.IO.File.Exists(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe") Then
                Try
                    My.Computer.Network.DownloadFile("https://download.fabrikam.example/content/updates/download/cabpools/ovtxt_2022_run.exe", Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                Catch ex As Net.WebException
                    ' No build to be had: the run file stays as it is.
                    End
                End Try
                ' The existing run file is deleted before the copy, and then the dl copy is
                ' removed. An empty dl folder sends the next start down this fresh-download path.
                If Not System.IO.File.Exists(Application.StartupPath & "/ovtxt_2022_run.exe") Then
                    System.IO.File.Copy(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe", Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Delete(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                Else
                    System.IO.File.Delete(Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Copy(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe", Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Delete(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                End If

            Else
                System.IO.File.Delete(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                Try
                    My.Computer.Network.DownloadFile("https://download.fabrikam.example/content/updates/download/cabpools/ovtxt_2022_run.exe", Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                Catch ex As Net.WebException
                    ' No build to be had: the run file stays as it is.
                    End
                End Try
                If Not System.IO.File.Exists(Application.StartupPath & "/ovtxt_2022_run.exe") Then
                    System.IO.File.Copy(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe", Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Delete(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                Else
                    System.IO.File.Delete(Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Copy(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe", Application.StartupPath & "/ovtxt_2022_run.exe")
                    System.IO.File.Delete(Application.StartupPath & "/autoupdate/dl/ovtxt_2022_run.exe")
                End If
            End If

        End If
        End

    End Sub
End Class
