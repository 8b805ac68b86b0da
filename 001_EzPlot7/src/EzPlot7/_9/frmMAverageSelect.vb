' Lets the user choose a moving-average point count of 0 (all), 3 or 5 for whichever of the three
' plots has its move-click flag set, and stores it in the shared PlotPoints, RPlotPoints and
' OplotPoints values. On Load the stored counts are copied into the option buttons, and on OK the
' checked button is written back before the form closes.
Option Strict Off
Option Explicit On
Namespace EzPlot7._9
Partial Public Class frmMAverageSelect
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Each flag is tested on its own, so when several are set the same choice is written to
        ' every flagged count; if no button is checked, the Else branch stores 5.
        If PlotMoveClick Then
            If optAll.Checked = True Then
                PlotPoints = 0
            ElseIf opt3Points.Checked = True Then
                PlotPoints = 3
            Else
                PlotPoints = 5
            End If
        End If
        If RPlotMoveClick Then
            If optAll.Checked = True Then
                RPlotPoints = 0
            ElseIf opt3Points.Checked = True Then
                RPlotPoints = 3
            Else
                RPlotPoints = 5
            End If
        End If
        If OPlotMoveClick Then
            If optAll.Checked = True Then
                OplotPoints = 0
            ElseIf opt3Points.Checked = True Then
                OplotPoints = 3
            Else
                OplotPoints = 5
            End If
        End If
		Me.Close()
	End Sub

    Private Sub frmMAverageSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All buttons are cleared first, so a stored count other than 0, 3 or 5 leaves none
        ' checked; when several flags are set, the last flagged plot's count decides which button
        ' ends up checked.
        optAll.Checked = False
        opt3Points.Checked = False
        opt5Points.Checked = False
        If PlotMoveClick Then
            Select Case PlotPoints
                Case 0
                    optAll.Checked = True
                Case 3
                    opt3Points.Checked = True
                Case 5
                    opt5Points.Checked = True
            End Select
        End If
        If RPlotMoveClick Then
            Select Case RPlotPoints
                Case 0
                    optAll.Checked = True
                Case 3
                    opt3Points.Checked = True
                Case 5
                    opt5Points.Checked = True
            End Select
        End If
        If OPlotMoveClick Then
            Select Case OplotPoints
                Case 0
                    optAll.Checked = True
                Case 3
                    opt3Points.Checked = True
                Case 5
                    opt5Points.Checked = True
            End Select
        End If
    End Sub
End Class
End Namespace
