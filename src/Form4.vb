''' <summary>
''' Form whose link label, when clicked, is marked visited and opens a fixed web address through the
''' system's default handler.
''' </summary>
Public Class Form4

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        LinkLabel1.LinkVisited = True
        System.Diagnostics.Process.Start("http://author-site.example/")
    End Sub

End Class
