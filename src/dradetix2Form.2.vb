Partial Public Class dradetix2Form
    Inherits System.Windows.Forms.Form

#Region "Form Declarations"

#End Region

End Class
