Namespace EzPlot7._9
Partial Class FormSummaryTwin
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Lpl4 As System.Windows.Forms.Panel
    Friend WithEvents AxChartSpaceR As AxOWC10.AxChartSpace
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AxSpreadsheetR As AxOWC10.AxSpreadsheet
    Friend WithEvents Lpl5 As System.Windows.Forms.Panel
    Friend WithEvents LPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents RPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Rpl5 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cylTube2R As System.Windows.Forms.Panel
    Friend WithEvents Rpl4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Rpl1 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cylTour9R As System.Windows.Forms.Panel
    Friend WithEvents Rpl2 As System.Windows.Forms.Panel
    Friend WithEvents Rpl3 As System.Windows.Forms.Panel
    Friend WithEvents cylTube9R As System.Windows.Forms.Panel
    Friend WithEvents Lpl3 As System.Windows.Forms.Panel
    Friend WithEvents cylTour8R As System.Windows.Forms.Panel
    Friend WithEvents cylTube1R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle2R As System.Windows.Forms.Label
    Friend WithEvents cylTour2R As System.Windows.Forms.Panel
    Friend WithEvents AxChartSpace1 As AxOWC10.AxChartSpace
    Friend WithEvents cylTube3R As System.Windows.Forms.Panel
    Friend WithEvents AxSpreadsheet1 As AxOWC10.AxSpreadsheet
    Friend WithEvents cylTitle3R As System.Windows.Forms.Label
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cylTour3R As System.Windows.Forms.Panel
    Friend WithEvents cylTube4R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle4R As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cylTour4R As System.Windows.Forms.Panel
    Friend WithEvents cylTube1 As System.Windows.Forms.Panel
    Friend WithEvents cylTube5R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle1 As System.Windows.Forms.Label
    Friend WithEvents cylTitle5R As System.Windows.Forms.Label
    Friend WithEvents cylTour1 As System.Windows.Forms.Panel
    Friend WithEvents cylTour5R As System.Windows.Forms.Panel
    Friend WithEvents cylTube2 As System.Windows.Forms.Panel
    Friend WithEvents cylTube6R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle2 As System.Windows.Forms.Label
    Friend WithEvents cylTitle6R As System.Windows.Forms.Label
    Friend WithEvents cylTour2 As System.Windows.Forms.Panel
    Friend WithEvents cylTour6R As System.Windows.Forms.Panel
    Friend WithEvents cylTube3 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle1R As System.Windows.Forms.Label
    Friend WithEvents cylTitle3 As System.Windows.Forms.Label
    Friend WithEvents cylTour1R As System.Windows.Forms.Panel
    Friend WithEvents cylTour3 As System.Windows.Forms.Panel
    Friend WithEvents Lpl2 As System.Windows.Forms.Panel
    Friend WithEvents cylTube4 As System.Windows.Forms.Panel
    Friend WithEvents Lpl1 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cylTour4 As System.Windows.Forms.Panel
    Friend WithEvents cylTube8R As System.Windows.Forms.Panel
    Public WithEvents LineMID As System.Windows.Forms.Label
    Friend WithEvents cylTube5 As System.Windows.Forms.Panel
    Public WithEvents LabelLeft As System.Windows.Forms.Label
    Friend WithEvents cylTour7R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle5 As System.Windows.Forms.Label
    Friend WithEvents cylTube7R As System.Windows.Forms.Panel
    Public WithEvents LabelRight As System.Windows.Forms.Label
    Friend WithEvents cylTour5 As System.Windows.Forms.Panel
    Public WithEvents Image3 As System.Windows.Forms.PictureBox
    Friend WithEvents cylTube6 As System.Windows.Forms.Panel
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents cylTitle6 As System.Windows.Forms.Label
    Public WithEvents DeltaSheetR As AxOWC.AxSpreadsheet
    Friend WithEvents cylTour6 As System.Windows.Forms.Panel
    Friend WithEvents cylTour9 As System.Windows.Forms.Panel
    Friend WithEvents cylTube9 As System.Windows.Forms.Panel
    Friend WithEvents cylTube7 As System.Windows.Forms.Panel
    Friend WithEvents cylTour7 As System.Windows.Forms.Panel
    Friend WithEvents cylTube8 As System.Windows.Forms.Panel
    Friend WithEvents cylTour8 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents SummarySheet As AxOWC.AxSpreadsheet
    Public WithEvents SumTitle As System.Windows.Forms.Label
    Public WithEvents DeltaSheet As AxOWC.AxSpreadsheet
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
#End Region

    Private r As Integer
    Private G As Integer
    Private B As Integer
    Private Col As Integer

End Class
End Namespace
