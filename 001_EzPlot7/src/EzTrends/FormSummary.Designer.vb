Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSummary
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponent()
	End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CsvsheetCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim CsvsheetCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim CsvsheetCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSummary))
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SumTitle = New System.Windows.Forms.Label
        Me.SummarySheet = New System.Windows.Forms.DataGridView
        Me.Frame3 = New System.Windows.Forms.Panel
        Me.deltaSheet = New System.Windows.Forms.DataGridView
        Me.Deltas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EGT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CHT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cylTube9 = New System.Windows.Forms.Panel
        Me.cylTour9 = New System.Windows.Forms.Panel
        Me.cylTitle9 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.cylTour8 = New System.Windows.Forms.Panel
        Me.cylTitle8 = New System.Windows.Forms.Label
        Me.cylTube8 = New System.Windows.Forms.Panel
        Me.cylTour7 = New System.Windows.Forms.Panel
        Me.cylTitle7 = New System.Windows.Forms.Label
        Me.cylTube7 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cylTour6 = New System.Windows.Forms.Panel
        Me.cylTitle6 = New System.Windows.Forms.Label
        Me.cylTube6 = New System.Windows.Forms.Panel
        Me.CylTour5 = New System.Windows.Forms.Panel
        Me.cylTitle5 = New System.Windows.Forms.Label
        Me.cylTube5 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cylTour4 = New System.Windows.Forms.Panel
        Me.cylTitle4 = New System.Windows.Forms.Label
        Me.cylTube4 = New System.Windows.Forms.Panel
        Me.cylTour3 = New System.Windows.Forms.Panel
        Me.cylTitle3 = New System.Windows.Forms.Label
        Me.cylTube3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cylTour2 = New System.Windows.Forms.Panel
        Me.cylTitle2 = New System.Windows.Forms.Label
        Me.cylTube2 = New System.Windows.Forms.Panel
        Me.cylTour1 = New System.Windows.Forms.Panel
        Me.cylTitle1 = New System.Windows.Forms.Label
        Me.cylTube1 = New System.Windows.Forms.Panel
        CType(Me.SummarySheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.deltaSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.cylTour9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.cylTour8.SuspendLayout()
        Me.cylTour7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.cylTour6.SuspendLayout()
        Me.CylTour5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.cylTour4.SuspendLayout()
        Me.cylTour3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.cylTour2.SuspendLayout()
        Me.cylTour1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdEdit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.Location = New System.Drawing.Point(572, 27)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(248, 25)
        Me.cmdEdit.TabIndex = 52
        Me.cmdEdit.Text = "View or Edit Crew and Weather Information"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(220, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 16)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Copyright © 1999 to 2011 by Example Avionics Co. All Rights Reserved."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox1.Location = New System.Drawing.Point(244, 53)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox1.Size = New System.Drawing.Size(312, 20)
        Me.TextBox1.TabIndex = 50
        Me.TextBox1.Text = "TextBox1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Flight #:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(152, 36)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Aircraft Number:"
        '
        'SumTitle
        '
        Me.SumTitle.BackColor = System.Drawing.Color.White
        Me.SumTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.SumTitle.Font = New System.Drawing.Font("Verdana", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SumTitle.Location = New System.Drawing.Point(12, 10)
        Me.SumTitle.Name = "SumTitle"
        Me.SumTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumTitle.Size = New System.Drawing.Size(208, 27)
        Me.SumTitle.TabIndex = 47
        Me.SumTitle.Text = "Flight Summary"
        '
        'SummarySheet
        '
        Me.SummarySheet.AllowUserToAddRows = False
        Me.SummarySheet.AllowUserToDeleteRows = False
        Me.SummarySheet.AllowUserToResizeColumns = False
        Me.SummarySheet.AllowUserToResizeRows = False
        Me.SummarySheet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummarySheet.BackgroundColor = System.Drawing.Color.White
        Me.SummarySheet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SummarySheet.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.SummarySheet.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        CsvsheetCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        CsvsheetCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CsvsheetCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CsvsheetCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        CsvsheetCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        CsvsheetCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        CsvsheetCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheet.ColumnHeadersDefaultCellStyle = CsvsheetCellStyle9
        Me.SummarySheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummarySheet.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SummarySheet.EnableHeadersVisualStyles = False
        Me.SummarySheet.GridColor = System.Drawing.Color.Silver
        Me.SummarySheet.Location = New System.Drawing.Point(2, 78)
        Me.SummarySheet.Name = "SummarySheet"
        Me.SummarySheet.ReadOnly = True
        CsvsheetCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CsvsheetCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        CsvsheetCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CsvsheetCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        CsvsheetCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        CsvsheetCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        CsvsheetCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheet.RowHeadersDefaultCellStyle = CsvsheetCellStyle10
        Me.SummarySheet.RowHeadersVisible = False
        Me.SummarySheet.RowHeadersWidth = 40
        Me.SummarySheet.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        CsvsheetCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        CsvsheetCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        CsvsheetCellStyle11.ForeColor = System.Drawing.Color.Black
        CsvsheetCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        CsvsheetCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.SummarySheet.RowsDefaultCellStyle = CsvsheetCellStyle11
        Me.SummarySheet.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SummarySheet.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SummarySheet.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.SummarySheet.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SummarySheet.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.SummarySheet.RowTemplate.Height = 18
        Me.SummarySheet.RowTemplate.ReadOnly = True
        Me.SummarySheet.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.SummarySheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SummarySheet.ShowCellToolTips = False
        Me.SummarySheet.Size = New System.Drawing.Size(825, 180)
        Me.SummarySheet.TabIndex = 53
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.AutoScroll = True
        Me.Frame3.BackColor = System.Drawing.Color.White
        Me.Frame3.Controls.Add(Me.deltaSheet)
        Me.Frame3.Controls.Add(Me.Image1)
        Me.Frame3.Controls.Add(Me.GroupBox1)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(-32, 263)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(985, 366)
        Me.Frame3.TabIndex = 54
        Me.Frame3.Text = "Frame3"
        '
        'deltaSheet
        '
        Me.deltaSheet.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deltaSheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.deltaSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.deltaSheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Deltas, Me.EGT, Me.CHT})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.deltaSheet.DefaultCellStyle = DataGridViewCellStyle2
        Me.deltaSheet.EnableHeadersVisualStyles = False
        Me.deltaSheet.GridColor = System.Drawing.Color.White
        Me.deltaSheet.Location = New System.Drawing.Point(98, 40)
        Me.deltaSheet.Name = "deltaSheet"
        Me.deltaSheet.RowHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.deltaSheet.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.deltaSheet.RowTemplate.ReadOnly = True
        Me.deltaSheet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.deltaSheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.deltaSheet.Size = New System.Drawing.Size(340, 200)
        Me.deltaSheet.TabIndex = 39
        '
        'Deltas
        '
        Me.Deltas.Frozen = True
        Me.Deltas.HeaderText = "Deltas:"
        Me.Deltas.Name = "Deltas"
        Me.Deltas.ReadOnly = True
        Me.Deltas.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Deltas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Deltas.Width = 120
        '
        'EGT
        '
        Me.EGT.HeaderText = "EGT"
        Me.EGT.Name = "EGT"
        Me.EGT.ReadOnly = True
        Me.EGT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EGT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CHT
        '
        Me.CHT.HeaderText = "CHT"
        Me.CHT.Name = "CHT"
        Me.CHT.ReadOnly = True
        Me.CHT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(720, 16)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(136, 224)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 33
        Me.Image1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(480, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 250)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(62, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(110, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(62, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(110, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.cylTube9)
        Me.Panel5.Controls.Add(Me.cylTour9)
        Me.Panel5.Location = New System.Drawing.Point(8, 200)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(216, 40)
        Me.Panel5.TabIndex = 23
        '
        'cylTube9
        '
        Me.cylTube9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube9.Location = New System.Drawing.Point(160, 12)
        Me.cylTube9.Name = "cylTube9"
        Me.cylTube9.Size = New System.Drawing.Size(32, 16)
        Me.cylTube9.TabIndex = 10
        Me.cylTube9.Visible = False
        '
        'cylTour9
        '
        Me.cylTour9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour9.Controls.Add(Me.cylTitle9)
        Me.cylTour9.Location = New System.Drawing.Point(129, 4)
        Me.cylTour9.Name = "cylTour9"
        Me.cylTour9.Size = New System.Drawing.Size(32, 32)
        Me.cylTour9.TabIndex = 11
        Me.cylTour9.Visible = False
        '
        'cylTitle9
        '
        Me.cylTitle9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle9.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle9.Name = "cylTitle9"
        Me.cylTitle9.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle9.TabIndex = 1
        Me.cylTitle9.Text = "9"
        Me.cylTitle9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cylTour8)
        Me.Panel4.Controls.Add(Me.cylTube8)
        Me.Panel4.Controls.Add(Me.cylTour7)
        Me.Panel4.Controls.Add(Me.cylTube7)
        Me.Panel4.Location = New System.Drawing.Point(8, 160)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(216, 40)
        Me.Panel4.TabIndex = 22
        '
        'cylTour8
        '
        Me.cylTour8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour8.Controls.Add(Me.cylTitle8)
        Me.cylTour8.Location = New System.Drawing.Point(56, 4)
        Me.cylTour8.Name = "cylTour8"
        Me.cylTour8.Size = New System.Drawing.Size(33, 32)
        Me.cylTour8.TabIndex = 21
        Me.cylTour8.Visible = False
        '
        'cylTitle8
        '
        Me.cylTitle8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle8.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle8.Name = "cylTitle8"
        Me.cylTitle8.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle8.TabIndex = 1
        Me.cylTitle8.Text = "8"
        Me.cylTitle8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube8
        '
        Me.cylTube8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube8.Location = New System.Drawing.Point(25, 12)
        Me.cylTube8.Name = "cylTube8"
        Me.cylTube8.Size = New System.Drawing.Size(32, 16)
        Me.cylTube8.TabIndex = 20
        Me.cylTube8.Visible = False
        '
        'cylTour7
        '
        Me.cylTour7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour7.Controls.Add(Me.cylTitle7)
        Me.cylTour7.Location = New System.Drawing.Point(129, 4)
        Me.cylTour7.Name = "cylTour7"
        Me.cylTour7.Size = New System.Drawing.Size(32, 32)
        Me.cylTour7.TabIndex = 19
        Me.cylTour7.Visible = False
        '
        'cylTitle7
        '
        Me.cylTitle7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle7.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle7.Name = "cylTitle7"
        Me.cylTitle7.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle7.TabIndex = 1
        Me.cylTitle7.Text = "7"
        Me.cylTitle7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube7
        '
        Me.cylTube7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube7.Location = New System.Drawing.Point(160, 12)
        Me.cylTube7.Name = "cylTube7"
        Me.cylTube7.Size = New System.Drawing.Size(32, 16)
        Me.cylTube7.TabIndex = 18
        Me.cylTube7.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cylTour6)
        Me.Panel3.Controls.Add(Me.cylTube6)
        Me.Panel3.Controls.Add(Me.CylTour5)
        Me.Panel3.Controls.Add(Me.cylTube5)
        Me.Panel3.Location = New System.Drawing.Point(8, 120)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(216, 40)
        Me.Panel3.TabIndex = 21
        '
        'cylTour6
        '
        Me.cylTour6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour6.Controls.Add(Me.cylTitle6)
        Me.cylTour6.Location = New System.Drawing.Point(56, 4)
        Me.cylTour6.Name = "cylTour6"
        Me.cylTour6.Size = New System.Drawing.Size(33, 32)
        Me.cylTour6.TabIndex = 19
        Me.cylTour6.Visible = False
        '
        'cylTitle6
        '
        Me.cylTitle6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle6.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle6.Name = "cylTitle6"
        Me.cylTitle6.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle6.TabIndex = 1
        Me.cylTitle6.Text = "6"
        Me.cylTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube6
        '
        Me.cylTube6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube6.Location = New System.Drawing.Point(25, 12)
        Me.cylTube6.Name = "cylTube6"
        Me.cylTube6.Size = New System.Drawing.Size(32, 16)
        Me.cylTube6.TabIndex = 18
        Me.cylTube6.Visible = False
        '
        'CylTour5
        '
        Me.CylTour5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CylTour5.Controls.Add(Me.cylTitle5)
        Me.CylTour5.Location = New System.Drawing.Point(129, 4)
        Me.CylTour5.Name = "CylTour5"
        Me.CylTour5.Size = New System.Drawing.Size(32, 32)
        Me.CylTour5.TabIndex = 17
        Me.CylTour5.Visible = False
        '
        'cylTitle5
        '
        Me.cylTitle5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle5.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle5.Name = "cylTitle5"
        Me.cylTitle5.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle5.TabIndex = 1
        Me.cylTitle5.Text = "5"
        Me.cylTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube5
        '
        Me.cylTube5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube5.Location = New System.Drawing.Point(160, 12)
        Me.cylTube5.Name = "cylTube5"
        Me.cylTube5.Size = New System.Drawing.Size(32, 16)
        Me.cylTube5.TabIndex = 16
        Me.cylTube5.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cylTour4)
        Me.Panel2.Controls.Add(Me.cylTube4)
        Me.Panel2.Controls.Add(Me.cylTour3)
        Me.Panel2.Controls.Add(Me.cylTube3)
        Me.Panel2.Location = New System.Drawing.Point(8, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 40)
        Me.Panel2.TabIndex = 20
        '
        'cylTour4
        '
        Me.cylTour4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour4.Controls.Add(Me.cylTitle4)
        Me.cylTour4.Location = New System.Drawing.Point(56, 4)
        Me.cylTour4.Name = "cylTour4"
        Me.cylTour4.Size = New System.Drawing.Size(33, 32)
        Me.cylTour4.TabIndex = 17
        Me.cylTour4.Visible = False
        '
        'cylTitle4
        '
        Me.cylTitle4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle4.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle4.Name = "cylTitle4"
        Me.cylTitle4.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle4.TabIndex = 1
        Me.cylTitle4.Text = "4"
        Me.cylTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube4
        '
        Me.cylTube4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube4.Location = New System.Drawing.Point(25, 12)
        Me.cylTube4.Name = "cylTube4"
        Me.cylTube4.Size = New System.Drawing.Size(32, 16)
        Me.cylTube4.TabIndex = 16
        Me.cylTube4.Visible = False
        '
        'cylTour3
        '
        Me.cylTour3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour3.Controls.Add(Me.cylTitle3)
        Me.cylTour3.Location = New System.Drawing.Point(129, 4)
        Me.cylTour3.Name = "cylTour3"
        Me.cylTour3.Size = New System.Drawing.Size(32, 32)
        Me.cylTour3.TabIndex = 15
        Me.cylTour3.Visible = False
        '
        'cylTitle3
        '
        Me.cylTitle3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle3.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle3.Name = "cylTitle3"
        Me.cylTitle3.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle3.TabIndex = 1
        Me.cylTitle3.Text = "3"
        Me.cylTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube3
        '
        Me.cylTube3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube3.Location = New System.Drawing.Point(160, 12)
        Me.cylTube3.Name = "cylTube3"
        Me.cylTube3.Size = New System.Drawing.Size(32, 16)
        Me.cylTube3.TabIndex = 14
        Me.cylTube3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cylTour2)
        Me.Panel1.Controls.Add(Me.cylTube2)
        Me.Panel1.Controls.Add(Me.cylTour1)
        Me.Panel1.Controls.Add(Me.cylTube1)
        Me.Panel1.Location = New System.Drawing.Point(8, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 40)
        Me.Panel1.TabIndex = 19
        '
        'cylTour2
        '
        Me.cylTour2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour2.Controls.Add(Me.cylTitle2)
        Me.cylTour2.Location = New System.Drawing.Point(56, 4)
        Me.cylTour2.Name = "cylTour2"
        Me.cylTour2.Size = New System.Drawing.Size(33, 32)
        Me.cylTour2.TabIndex = 15
        Me.cylTour2.Visible = False
        '
        'cylTitle2
        '
        Me.cylTitle2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle2.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle2.Name = "cylTitle2"
        Me.cylTitle2.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle2.TabIndex = 1
        Me.cylTitle2.Text = "2"
        Me.cylTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube2
        '
        Me.cylTube2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube2.Location = New System.Drawing.Point(25, 12)
        Me.cylTube2.Name = "cylTube2"
        Me.cylTube2.Size = New System.Drawing.Size(32, 16)
        Me.cylTube2.TabIndex = 14
        Me.cylTube2.Visible = False
        '
        'cylTour1
        '
        Me.cylTour1.BackColor = System.Drawing.Color.White
        Me.cylTour1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour1.Controls.Add(Me.cylTitle1)
        Me.cylTour1.Location = New System.Drawing.Point(129, 4)
        Me.cylTour1.Name = "cylTour1"
        Me.cylTour1.Size = New System.Drawing.Size(32, 32)
        Me.cylTour1.TabIndex = 13
        Me.cylTour1.Visible = False
        '
        'cylTitle1
        '
        Me.cylTitle1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle1.Location = New System.Drawing.Point(8, 6)
        Me.cylTitle1.Name = "cylTitle1"
        Me.cylTitle1.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle1.TabIndex = 0
        Me.cylTitle1.Text = "1"
        Me.cylTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube1
        '
        Me.cylTube1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube1.Location = New System.Drawing.Point(160, 12)
        Me.cylTube1.Name = "cylTube1"
        Me.cylTube1.Size = New System.Drawing.Size(32, 16)
        Me.cylTube1.TabIndex = 12
        Me.cylTube1.Visible = False
        '
        'FormSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(832, 637)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.SummarySheet)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SumTitle)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSummary"
        Me.Text = "Single Summary"
        CType(Me.SummarySheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.deltaSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.cylTour9.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.cylTour8.ResumeLayout(False)
        Me.cylTour7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.cylTour6.ResumeLayout(False)
        Me.CylTour5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.cylTour4.ResumeLayout(False)
        Me.cylTour3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.cylTour2.ResumeLayout(False)
        Me.cylTour1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents cmdEdit As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents SumTitle As System.Windows.Forms.Label
    Friend WithEvents SummarySheet As System.Windows.Forms.DataGridView
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Panel5 As System.Windows.Forms.Panel
	Friend WithEvents cylTube9 As System.Windows.Forms.Panel
	Friend WithEvents cylTour9 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle9 As System.Windows.Forms.Label
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents cylTour8 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle8 As System.Windows.Forms.Label
	Friend WithEvents cylTube8 As System.Windows.Forms.Panel
	Friend WithEvents cylTour7 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle7 As System.Windows.Forms.Label
	Friend WithEvents cylTube7 As System.Windows.Forms.Panel
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents cylTour6 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle6 As System.Windows.Forms.Label
	Friend WithEvents cylTube6 As System.Windows.Forms.Panel
	Friend WithEvents CylTour5 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle5 As System.Windows.Forms.Label
	Friend WithEvents cylTube5 As System.Windows.Forms.Panel
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents cylTour4 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle4 As System.Windows.Forms.Label
	Friend WithEvents cylTube4 As System.Windows.Forms.Panel
	Friend WithEvents cylTour3 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle3 As System.Windows.Forms.Label
	Friend WithEvents cylTube3 As System.Windows.Forms.Panel
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents cylTour2 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle2 As System.Windows.Forms.Label
	Friend WithEvents cylTube2 As System.Windows.Forms.Panel
	Friend WithEvents cylTour1 As System.Windows.Forms.Panel
	Friend WithEvents cylTitle1 As System.Windows.Forms.Label
    Friend WithEvents cylTube1 As System.Windows.Forms.Panel
    Friend WithEvents deltaSheet As System.Windows.Forms.DataGridView
    Friend WithEvents Deltas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EGT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHT As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
End Namespace
