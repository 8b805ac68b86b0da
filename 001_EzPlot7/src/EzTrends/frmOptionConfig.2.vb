Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
End Namespace
