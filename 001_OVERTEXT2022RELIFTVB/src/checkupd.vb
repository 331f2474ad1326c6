''' <summary>
''' A dialog for software updates that hands the update check to the loadingcu form, opens update
''' pages in the browser, and shows embedded help on F1. When it loads, it clears the local download
''' folder under the startup path. Button2 closes the dialog; the two links and F1 help all go to
''' fixed web pages.
''' </summary>
Public Class checkupd

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The timer must start before ShowDialog, because ShowDialog blocks until loadingcu
        ' closes.
        loadingcu.Timer1.Start()
        loadingcu.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        dlupd.ShowDialog()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://productredir.ixvinia.com/r/fromapp/rlidProductUpdates?ln=en&pver=2022")
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub checkupd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The delete is permanent rather than to the recycle bin, and only errors raise a dialog.
        If (My.Computer.FileSystem.DirectoryExists(Application.StartupPath + "/updates/dl/")) Then My.Computer.FileSystem.DeleteDirectory(Application.StartupPath + "/updates/dl", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently) Else My.Computer.FileSystem.CreateDirectory(Application.StartupPath + "/updates/dl")
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "/updates/dl/setup.msi") Then System.Diagnostics.Process.Start(Application.StartupPath + "/updates/dl/setup.msi")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("https://productredir.ixvinia.com/r/fromapp/rlidAboutUpdateServices?ln=en&from=ovtxt2022")
    End Sub

    Private Sub checkupd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Help is shown without blocking, so this dialog stays usable while the page loads.
            help.Show()
            help.WebBrowser1.Navigate("http://support.ixvinia.com/embed/ovtext/update-howto.html")
        End If
    End Sub
End Class
