Imports iPlotLibrary

Namespace EzTrends
Partial Public Class frmTrendsRange
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
End Namespace
