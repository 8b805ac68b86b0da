' Holds the form's embedded ActiveX spreadsheet control, declared WithEvents for Handles-based
' event binding.
Namespace EzPlot7._9
Partial Public Class FormSummaryTwin
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents SummarySheetR As AxOWC.AxSpreadsheet
#End Region 
End Class
End Namespace
