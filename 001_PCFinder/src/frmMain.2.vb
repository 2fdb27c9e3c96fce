Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " frmMain Variables "


#End Region

End Class
