''' <summary>
''' Lets the user open the product-updates web page through Process.Start, or hide this window and
''' show checkupd instead.
''' </summary>
Public Class ifupdateagentnotinstalled

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://productredir.updates.example/r/fromapp/rlidProductUpdates?ln=en&pver=2022")
    End Sub

    Private Sub CrystalClearButton1_Click(sender As Object, e As EventArgs) Handles CrystalClearButton1.Click
        ' Hide keeps this form's instance alive, unlike Close, while checkupd takes over.
        Me.Hide()
        checkupd.Show()
    End Sub

    Private Sub UpdateCountTimer_Tick(sender As Object, e As EventArgs) Handles UpdateCountTimer.Tick

    End Sub

    Private Sub ifupdateagentnotinstalled_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub StatusProgressBar_Click(sender As Object, e As EventArgs)

    End Sub
End Class
