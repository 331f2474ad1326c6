Imports System.Net
Public Class loadingcu

    Private Sub loadingcu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each tick adds 2 to the bar, so from 0 the value passes through every even number. The
    ''' status text changes at 10, 20, 30, 40, 50, 70 and 90, and the real update check runs only
    ''' when the value reaches 100.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ProgressBar1.Increment(2)
        If ProgressBar1.Value = 10 Then
            txtcheck.Text = "Loading process..."
        End If
        If ProgressBar1.Value = 20 Then
            txtcheck.Text = "Checking version..."
        End If
        If ProgressBar1.Value = 30 Then
            txtcheck.Text = "Sending informations to the server..."
        End If
        If ProgressBar1.Value = 40 Then
            txtcheck.Text = "Attempting to see if an update is available..."
        End If
        If ProgressBar1.Value = 50 Then
            txtcheck.Text = "Getting response from server..."
        End If
        If ProgressBar1.Value = 70 Then
            txtcheck.Text = "Downloading informations packages..."
        End If
        If ProgressBar1.Value = 90 Then
            txtcheck.Text = "Ending process... Starting..."
        End If
        If ProgressBar1.Value = 100 Then
            ' Close does not end this handler, so every step below still runs. Disposing the timer
            ' stops further ticks, so the check runs once.
            Me.Close()
            Timer1.Dispose()
            ' OR-ing in Tls12 keeps any protocols already enabled and adds TLS 1.2 for the HTTPS
            ' requests that follow.
            ServicePointManager.SecurityProtocol = ServicePointManager.SecurityProtocol Or SecurityProtocolType.Tls12
            Dim objhttp As Net.HttpWebRequest = System.Net.WebRequest.Create("https://download.updates.example/content/updates/setsearch/ovtxt2022latest.txt")
            Dim objresp As Net.HttpWebResponse
            Try
                ' GetResponse throws WebException on connection failures and error status codes,
                ' so objresp is only read after a successful call.
                objresp = objhttp.GetResponse
            Catch ex As WebException
                ' No answer, or an error status, from the server.
                MessageBox.Show("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            Dim objsr As New IO.StreamReader(objresp.GetResponseStream)
            Dim ReadT As String = objsr.ReadToEnd
            objsr.Close()
            Dim applicationVersion As String = Application.ProductVersion

            ' Text without True is handled the same way as an unreachable server.
            If ReadT.Contains("True") Then
                If ReadT.Split().Contains(applicationVersion) Then
                    MessageBox.Show("OverText is up-to-date! There are no updates available at this time.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If objresp.StatusCode = HttpStatusCode.OK Then
                        'Server is online and reachable.
                        MessageBox.Show("An update is available for OverText. Click OK to download it.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        'Server is down.
                        MessageBox.Show("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Try
                        ' The installer lands in updates/dl under the startup folder. A
                        ' WebException here returns before any copy is made.
                        My.Computer.Network.DownloadFile("https://download.updates.example/content/updates/ovprod/ovtxt/2022/latest/ovtxt_2022_run.exe", Application.StartupPath & "/updates/dl/ovtxt_2022_run.exe")
                    Catch ex As WebException
                        MessageBox.Show("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try
                    ' The code acts only on a file that exists on disk. It closes checkupd, then
                    ' copies the installer up to the startup folder, and the True flag overwrites
                    ' any earlier copy.
                    If My.Computer.FileSystem.FileExists(Application.StartupPath & "/updates/dl/ovtxt_2022_run.exe") Then
                        checkupd.Close()
                        My.Computer.FileSystem.CopyFile(Application.StartupPath & "/updates/dl/ovtxt_2022_run.exe", Application.StartupPath & "/ovtxt_2022_run.exe", True)
                    End If
                End If
            Else
                MessageBox.Show("Cannot find the server. Please try again later. See support.updates.example/productupdates/inapp for more.", "CopperCart Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Stopping the timer first means the cancel is not followed by another tick, so the update
        ' check does not start.
        Timer1.Stop()
        Me.Close()
    End Sub
End Class
