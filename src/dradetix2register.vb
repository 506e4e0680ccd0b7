Public Class dradetix2register
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


    Private Sub buttonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRegister.Click
        ' With no close box, OK is the only way out; it closes the form held in modMain.
        modMain.dradetix2Registerfrm.Close()
    End Sub

    Private Sub linklabelRegister1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linklabelRegister1.LinkClicked
        ' The shell opens this host name in the default browser.
        System.Diagnostics.Process.Start("www.paypal.com")
    End Sub

End Class
