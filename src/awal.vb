Public Class awal

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Menyimpan token Xambro terenkripsi lalu membuka server yang baru
        mainform.SaveDataToEncryptedLog(TextBox1.Text)
        mainform.buka()
        mainform.GeckoWebBrowser1.Navigate(mainform.TextBox5.Text & "/welcomescreenqwerty2ol6")
        mainform.Show()
        Me.Hide()
    End Sub
End Class
