Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Variables Declarations "

#End Region

End Class
End Namespace
