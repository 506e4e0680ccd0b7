''' <summary>
''' Intro form that labels the edition from sharedVersion and shows wwwSite as a link that opens on
''' click.
''' </summary>
Public Class dradetix2intro

    Private Sub linklblWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklblWebSite.LinkClicked

        ' Process.Start hands the wwwSite string to the shell, so its default handler opens it.
        System.Diagnostics.Process.Start(wwwSite)

    End Sub

    Private Sub buttonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonClose.Click

        ' The form is hidden before Close is called on it.
        dradetix2Introfrm.Visible = False
        dradetix2Introfrm.Close()

    End Sub

    Private Sub dradetix2intro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' True selects the Lite label; False selects Advanced.
        If sharedVersion Then

            dradetix2Introfrm.lblSharewareVersion.Text = "Lite Edition"

        Else

            dradetix2Introfrm.lblSharewareVersion.Text = "Advanced Edition"

        End If

        ' This is the same string the link click later opens.
        dradetix2Introfrm.linklblWebSite.Text = wwwSite

    End Sub
End Class
