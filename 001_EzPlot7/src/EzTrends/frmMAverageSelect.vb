' Dialog that picks how many points a moving average spans for the plot, the R plot and the O
' plot. Load shows the stored count of each plot whose MoveClick flag is set, and OK writes the
' chosen count back to those same plots and closes. Both handlers read and write shared flags and
' counts kept outside the form.
Namespace EzTrends
Public Class frmMAverageSelect
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Every flagged plot gets the same choice. optAll is stored as 0, and the Else branch stores 5
	''' whenever neither optAll nor opt3Points is checked, including when no option is checked at
	''' all.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		If PlotMoveClick = True Then
			If optAll.Checked = True Then
				PlotPoints = 0
			ElseIf opt3Points.Checked = True Then 
				PlotPoints = 3
			Else
				PlotPoints = 5
			End If
		End If
		
		If RPlotMoveClick = True Then
			If optAll.Checked = True Then
				RPlotPoints = 0
			ElseIf opt3Points.Checked = True Then 
				RPlotPoints = 3
			Else
				RPlotPoints = 5
			End If
		End If
		
		If OPlotMoveClick = True Then
			If optAll.Checked = True Then
				OPlotPoints = 0
			ElseIf opt3Points.Checked = True Then 
				OPlotPoints = 3
			Else
				OPlotPoints = 5
			End If
		End If
		
		Me.Close()
	End Sub
	
	Private Sub frmMAverageSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Clearing all three first means a stored count other than 0, 3 or 5 leaves no option
		' checked, and pressing OK would then store 5. When several flags are set, the later
		' blocks run last, so the O plot's count is applied last.
		optAll.Checked = False
		opt3Points.Checked = False
		opt5Points.Checked = False
		If PlotMoveClick = True Then
			If PlotPoints = 0 Then
				optAll.Checked = True
			ElseIf PlotPoints = 3 Then 
				opt3Points.Checked = True
			ElseIf PlotPoints = 5 Then 
				opt5Points.Checked = True
			End If
		End If
		
		If RPlotMoveClick = True Then
			If RPlotPoints = 0 Then
				optAll.Checked = True
			ElseIf RPlotPoints = 3 Then 
				opt3Points.Checked = True
			ElseIf RPlotPoints = 5 Then 
				opt5Points.Checked = True
			End If
		End If
		
		If OPlotMoveClick = True Then
			If OplotPoints = 0 Then
				optAll.Checked = True
			ElseIf OplotPoints = 3 Then 
				opt3Points.Checked = True
			ElseIf OplotPoints = 5 Then 
				opt5Points.Checked = True
			End If
		End If
		
	End Sub
	
End Class
End Namespace
