Namespace WinSoftApp
Public Class Credits

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passing a URL to Process.Start opens it with the system's default handler, normally the
        ' web browser.
        System.Diagnostics.Process.Start("http://www.famfamfam.com/lab/icons/silk/")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        'WSI Icon by GNOME icon artists
        System.Diagnostics.Process.Start("http://www.gnome.org/")
    End Sub
End Class
End Namespace
