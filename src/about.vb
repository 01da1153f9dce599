''' <summary>
''' Opens a fixed web address when its link label is clicked.
''' </summary>
Public Class about

    Private Sub FixedLinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FixedLinkLabel1.LinkClicked
        Process.Start("https://cylenia.example/")
    End Sub
End Class
