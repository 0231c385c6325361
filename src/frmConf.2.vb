Partial Public Class frmConf
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Code"

#End Region

End Class
