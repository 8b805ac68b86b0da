Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSummaryTwin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSummaryTwin))
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SummarySheet = New System.Windows.Forms.DataGridView
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SumTitle = New System.Windows.Forms.Label
        Me.SummarySheetR = New System.Windows.Forms.DataGridView
        Me.Frame3 = New System.Windows.Forms.Panel
        Me.deltaSheetR = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Rpl5 = New System.Windows.Forms.Panel
        Me.cylTour9R = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.cylTube9R = New System.Windows.Forms.Panel
        Me.Rpl4 = New System.Windows.Forms.Panel
        Me.cylTour8R = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.cylTube8R = New System.Windows.Forms.Panel
        Me.cylTour7R = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.cylTube7R = New System.Windows.Forms.Panel
        Me.RPictureBox1 = New System.Windows.Forms.PictureBox
        Me.RPictureBox2 = New System.Windows.Forms.PictureBox
        Me.Rpl3 = New System.Windows.Forms.Panel
        Me.cylTour6R = New System.Windows.Forms.Panel
        Me.cylTitle6R = New System.Windows.Forms.Label
        Me.cylTube6R = New System.Windows.Forms.Panel
        Me.cylTour5R = New System.Windows.Forms.Panel
        Me.cylTitle5R = New System.Windows.Forms.Label
        Me.cylTube5R = New System.Windows.Forms.Panel
        Me.Rpl2 = New System.Windows.Forms.Panel
        Me.cylTour4R = New System.Windows.Forms.Panel
        Me.cylTitle4R = New System.Windows.Forms.Label
        Me.cylTube4R = New System.Windows.Forms.Panel
        Me.cylTour3R = New System.Windows.Forms.Panel
        Me.cylTitle3R = New System.Windows.Forms.Label
        Me.cylTube3R = New System.Windows.Forms.Panel
        Me.Rpl1 = New System.Windows.Forms.Panel
        Me.cylTour2R = New System.Windows.Forms.Panel
        Me.cylTitle2R = New System.Windows.Forms.Label
        Me.cylTube1R = New System.Windows.Forms.Panel
        Me.cylTube2R = New System.Windows.Forms.Panel
        Me.cylTour1R = New System.Windows.Forms.Panel
        Me.cylTitle1R = New System.Windows.Forms.Label
        Me.LabelRight = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lpl5 = New System.Windows.Forms.Panel
        Me.cylTour9 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.cylTube9 = New System.Windows.Forms.Panel
        Me.Lpl4 = New System.Windows.Forms.Panel
        Me.cylTour8 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.cylTube8 = New System.Windows.Forms.Panel
        Me.cylTour7 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.cylTube7 = New System.Windows.Forms.Panel
        Me.LPictureBox2 = New System.Windows.Forms.PictureBox
        Me.LPictureBox1 = New System.Windows.Forms.PictureBox
        Me.Lpl3 = New System.Windows.Forms.Panel
        Me.cylTour6 = New System.Windows.Forms.Panel
        Me.cylTitle6 = New System.Windows.Forms.Label
        Me.cylTube6 = New System.Windows.Forms.Panel
        Me.cylTour5 = New System.Windows.Forms.Panel
        Me.cylTitle5 = New System.Windows.Forms.Label
        Me.cylTube5 = New System.Windows.Forms.Panel
        Me.Lpl2 = New System.Windows.Forms.Panel
        Me.cylTour4 = New System.Windows.Forms.Panel
        Me.cylTitle4 = New System.Windows.Forms.Label
        Me.cylTube4 = New System.Windows.Forms.Panel
        Me.cylTour3 = New System.Windows.Forms.Panel
        Me.cylTitle3 = New System.Windows.Forms.Label
        Me.cylTube3 = New System.Windows.Forms.Panel
        Me.Lpl1 = New System.Windows.Forms.Panel
        Me.cylTour2 = New System.Windows.Forms.Panel
        Me.cylTitle2 = New System.Windows.Forms.Label
        Me.cylTube1 = New System.Windows.Forms.Panel
        Me.cylTube2 = New System.Windows.Forms.Panel
        Me.cylTour1 = New System.Windows.Forms.Panel
        Me.cylTitle1 = New System.Windows.Forms.Label
        Me.LabelLeft = New System.Windows.Forms.Label
        Me.LineMID = New System.Windows.Forms.Label
        Me.deltaSheet = New System.Windows.Forms.DataGridView
        Me.Deltas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EGT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CHT = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Image1 = New System.Windows.Forms.PictureBox
        CType(Me.SummarySheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummarySheetR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.deltaSheetR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Rpl5.SuspendLayout()
        Me.cylTour9R.SuspendLayout()
        Me.Rpl4.SuspendLayout()
        Me.cylTour8R.SuspendLayout()
        Me.cylTour7R.SuspendLayout()
        CType(Me.RPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Rpl3.SuspendLayout()
        Me.cylTour6R.SuspendLayout()
        Me.cylTour5R.SuspendLayout()
        Me.Rpl2.SuspendLayout()
        Me.cylTour4R.SuspendLayout()
        Me.cylTour3R.SuspendLayout()
        Me.Rpl1.SuspendLayout()
        Me.cylTour2R.SuspendLayout()
        Me.cylTour1R.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Lpl5.SuspendLayout()
        Me.cylTour9.SuspendLayout()
        Me.Lpl4.SuspendLayout()
        Me.cylTour8.SuspendLayout()
        Me.cylTour7.SuspendLayout()
        CType(Me.LPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Lpl3.SuspendLayout()
        Me.cylTour6.SuspendLayout()
        Me.cylTour5.SuspendLayout()
        Me.Lpl2.SuspendLayout()
        Me.cylTour4.SuspendLayout()
        Me.cylTour3.SuspendLayout()
        Me.Lpl1.SuspendLayout()
        Me.cylTour2.SuspendLayout()
        Me.cylTour1.SuspendLayout()
        CType(Me.deltaSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SummarySheet
        '
        Me.SummarySheet.AllowUserToAddRows = False
        Me.SummarySheet.AllowUserToDeleteRows = False
        Me.SummarySheet.AllowUserToResizeColumns = False
        Me.SummarySheet.AllowUserToResizeRows = False
        Me.SummarySheet.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.SummarySheet.BackgroundColor = System.Drawing.Color.White
        Me.SummarySheet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SummarySheet.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.SummarySheet.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.SummarySheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummarySheet.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SummarySheet.EnableHeadersVisualStyles = False
        Me.SummarySheet.GridColor = System.Drawing.Color.Silver
        Me.SummarySheet.Location = New System.Drawing.Point(14, 81)
        Me.SummarySheet.Name = "SummarySheet"
        Me.SummarySheet.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheet.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.SummarySheet.RowHeadersVisible = False
        Me.SummarySheet.RowHeadersWidth = 40
        Me.SummarySheet.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.SummarySheet.RowsDefaultCellStyle = DataGridViewCellStyle3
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
        Me.SummarySheet.Size = New System.Drawing.Size(489, 168)
        Me.SummarySheet.TabIndex = 60
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdEdit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.Location = New System.Drawing.Point(573, 30)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(248, 25)
        Me.cmdEdit.TabIndex = 59
        Me.cmdEdit.Text = "View or Edit Crew and Weather Information"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(221, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 16)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Copyright © 1999 to 2011 by Example Avionics Co. All Rights Reserved."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox1.Location = New System.Drawing.Point(245, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox1.Size = New System.Drawing.Size(312, 20)
        Me.TextBox1.TabIndex = 57
        Me.TextBox1.Text = "TextBox1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(157, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Flight #:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(152, 36)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Aircraft Number:"
        '
        'SumTitle
        '
        Me.SumTitle.BackColor = System.Drawing.Color.White
        Me.SumTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.SumTitle.Font = New System.Drawing.Font("Verdana", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SumTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SumTitle.Location = New System.Drawing.Point(13, 13)
        Me.SumTitle.Name = "SumTitle"
        Me.SumTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumTitle.Size = New System.Drawing.Size(208, 27)
        Me.SumTitle.TabIndex = 54
        Me.SumTitle.Text = "Flight Summary"
        '
        'SummarySheetR
        '
        Me.SummarySheetR.AllowUserToAddRows = False
        Me.SummarySheetR.AllowUserToDeleteRows = False
        Me.SummarySheetR.AllowUserToResizeColumns = False
        Me.SummarySheetR.AllowUserToResizeRows = False
        Me.SummarySheetR.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.SummarySheetR.BackgroundColor = System.Drawing.Color.White
        Me.SummarySheetR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SummarySheetR.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.SummarySheetR.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheetR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.SummarySheetR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummarySheetR.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SummarySheetR.EnableHeadersVisualStyles = False
        Me.SummarySheetR.GridColor = System.Drawing.Color.Silver
        Me.SummarySheetR.Location = New System.Drawing.Point(505, 81)
        Me.SummarySheetR.Name = "SummarySheetR"
        Me.SummarySheetR.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SummarySheetR.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.SummarySheetR.RowHeadersVisible = False
        Me.SummarySheetR.RowHeadersWidth = 40
        Me.SummarySheetR.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.SummarySheetR.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.SummarySheetR.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SummarySheetR.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SummarySheetR.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.SummarySheetR.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SummarySheetR.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.SummarySheetR.RowTemplate.Height = 18
        Me.SummarySheetR.RowTemplate.ReadOnly = True
        Me.SummarySheetR.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.SummarySheetR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SummarySheetR.ShowCellToolTips = False
        Me.SummarySheetR.Size = New System.Drawing.Size(489, 168)
        Me.SummarySheetR.TabIndex = 61
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.AutoScroll = True
        Me.Frame3.BackColor = System.Drawing.Color.White
        Me.Frame3.Controls.Add(Me.deltaSheetR)
        Me.Frame3.Controls.Add(Me.GroupBox2)
        Me.Frame3.Controls.Add(Me.LabelRight)
        Me.Frame3.Controls.Add(Me.GroupBox1)
        Me.Frame3.Controls.Add(Me.LabelLeft)
        Me.Frame3.Controls.Add(Me.LineMID)
        Me.Frame3.Controls.Add(Me.deltaSheet)
        Me.Frame3.Controls.Add(Me.Image1)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 252)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(1040, 408)
        Me.Frame3.TabIndex = 62
        Me.Frame3.Text = "Frame3"
        '
        'deltaSheetR
        '
        Me.deltaSheetR.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deltaSheetR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.deltaSheetR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.deltaSheetR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.deltaSheetR.DefaultCellStyle = DataGridViewCellStyle8
        Me.deltaSheetR.EnableHeadersVisualStyles = False
        Me.deltaSheetR.GridColor = System.Drawing.Color.White
        Me.deltaSheetR.Location = New System.Drawing.Point(570, 91)
        Me.deltaSheetR.Name = "deltaSheetR"
        Me.deltaSheetR.RowHeadersVisible = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.deltaSheetR.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.deltaSheetR.RowTemplate.ReadOnly = True
        Me.deltaSheetR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.deltaSheetR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.deltaSheetR.Size = New System.Drawing.Size(283, 200)
        Me.deltaSheetR.TabIndex = 45
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Deltas:"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "EGT"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "CHT"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Rpl5)
        Me.GroupBox2.Controls.Add(Me.Rpl4)
        Me.GroupBox2.Controls.Add(Me.RPictureBox1)
        Me.GroupBox2.Controls.Add(Me.RPictureBox2)
        Me.GroupBox2.Controls.Add(Me.Rpl3)
        Me.GroupBox2.Controls.Add(Me.Rpl2)
        Me.GroupBox2.Controls.Add(Me.Rpl1)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(858, 59)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(144, 242)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        '
        'Rpl5
        '
        Me.Rpl5.Controls.Add(Me.cylTour9R)
        Me.Rpl5.Controls.Add(Me.cylTube9R)
        Me.Rpl5.Location = New System.Drawing.Point(8, 192)
        Me.Rpl5.Name = "Rpl5"
        Me.Rpl5.Size = New System.Drawing.Size(128, 40)
        Me.Rpl5.TabIndex = 30
        '
        'cylTour9R
        '
        Me.cylTour9R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour9R.Controls.Add(Me.Label6)
        Me.cylTour9R.Location = New System.Drawing.Point(68, 4)
        Me.cylTour9R.Name = "cylTour9R"
        Me.cylTour9R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour9R.TabIndex = 17
        Me.cylTour9R.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "9"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube9R
        '
        Me.cylTube9R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube9R.Location = New System.Drawing.Point(99, 12)
        Me.cylTube9R.Name = "cylTube9R"
        Me.cylTube9R.Size = New System.Drawing.Size(25, 16)
        Me.cylTube9R.TabIndex = 16
        Me.cylTube9R.Visible = False
        '
        'Rpl4
        '
        Me.Rpl4.Controls.Add(Me.cylTour8R)
        Me.Rpl4.Controls.Add(Me.cylTube8R)
        Me.Rpl4.Controls.Add(Me.cylTour7R)
        Me.Rpl4.Controls.Add(Me.cylTube7R)
        Me.Rpl4.Location = New System.Drawing.Point(8, 152)
        Me.Rpl4.Name = "Rpl4"
        Me.Rpl4.Size = New System.Drawing.Size(128, 40)
        Me.Rpl4.TabIndex = 29
        '
        'cylTour8R
        '
        Me.cylTour8R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour8R.Controls.Add(Me.Label8)
        Me.cylTour8R.Location = New System.Drawing.Point(27, 4)
        Me.cylTour8R.Name = "cylTour8R"
        Me.cylTour8R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour8R.TabIndex = 19
        Me.cylTour8R.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 18)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube8R
        '
        Me.cylTube8R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube8R.Location = New System.Drawing.Point(4, 12)
        Me.cylTube8R.Name = "cylTube8R"
        Me.cylTube8R.Size = New System.Drawing.Size(24, 16)
        Me.cylTube8R.TabIndex = 18
        Me.cylTube8R.Visible = False
        '
        'cylTour7R
        '
        Me.cylTour7R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour7R.Controls.Add(Me.Label9)
        Me.cylTour7R.Location = New System.Drawing.Point(68, 4)
        Me.cylTour7R.Name = "cylTour7R"
        Me.cylTour7R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour7R.TabIndex = 17
        Me.cylTour7R.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 18)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "7"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube7R
        '
        Me.cylTube7R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube7R.Location = New System.Drawing.Point(99, 12)
        Me.cylTube7R.Name = "cylTube7R"
        Me.cylTube7R.Size = New System.Drawing.Size(25, 16)
        Me.cylTube7R.TabIndex = 16
        Me.cylTube7R.Visible = False
        '
        'RPictureBox1
        '
        Me.RPictureBox1.BackgroundImage = CType(resources.GetObject("RPictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.RPictureBox1.Image = CType(resources.GetObject("RPictureBox1.Image"), System.Drawing.Image)
        Me.RPictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.RPictureBox1.Name = "RPictureBox1"
        Me.RPictureBox1.Size = New System.Drawing.Size(110, 22)
        Me.RPictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.RPictureBox1.TabIndex = 27
        Me.RPictureBox1.TabStop = False
        '
        'RPictureBox2
        '
        Me.RPictureBox2.BackgroundImage = CType(resources.GetObject("RPictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.RPictureBox2.Image = CType(resources.GetObject("RPictureBox2.Image"), System.Drawing.Image)
        Me.RPictureBox2.Location = New System.Drawing.Point(16, 8)
        Me.RPictureBox2.Name = "RPictureBox2"
        Me.RPictureBox2.Size = New System.Drawing.Size(110, 22)
        Me.RPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.RPictureBox2.TabIndex = 26
        Me.RPictureBox2.TabStop = False
        '
        'Rpl3
        '
        Me.Rpl3.Controls.Add(Me.cylTour6R)
        Me.Rpl3.Controls.Add(Me.cylTube6R)
        Me.Rpl3.Controls.Add(Me.cylTour5R)
        Me.Rpl3.Controls.Add(Me.cylTube5R)
        Me.Rpl3.Location = New System.Drawing.Point(8, 112)
        Me.Rpl3.Name = "Rpl3"
        Me.Rpl3.Size = New System.Drawing.Size(128, 40)
        Me.Rpl3.TabIndex = 24
        '
        'cylTour6R
        '
        Me.cylTour6R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour6R.Controls.Add(Me.cylTitle6R)
        Me.cylTour6R.Location = New System.Drawing.Point(27, 4)
        Me.cylTour6R.Name = "cylTour6R"
        Me.cylTour6R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour6R.TabIndex = 19
        Me.cylTour6R.Visible = False
        '
        'cylTitle6R
        '
        Me.cylTitle6R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle6R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle6R.Name = "cylTitle6R"
        Me.cylTitle6R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle6R.TabIndex = 1
        Me.cylTitle6R.Text = "6"
        Me.cylTitle6R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube6R
        '
        Me.cylTube6R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube6R.Location = New System.Drawing.Point(4, 12)
        Me.cylTube6R.Name = "cylTube6R"
        Me.cylTube6R.Size = New System.Drawing.Size(24, 16)
        Me.cylTube6R.TabIndex = 18
        Me.cylTube6R.Visible = False
        '
        'cylTour5R
        '
        Me.cylTour5R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour5R.Controls.Add(Me.cylTitle5R)
        Me.cylTour5R.Location = New System.Drawing.Point(68, 4)
        Me.cylTour5R.Name = "cylTour5R"
        Me.cylTour5R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour5R.TabIndex = 17
        Me.cylTour5R.Visible = False
        '
        'cylTitle5R
        '
        Me.cylTitle5R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle5R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle5R.Name = "cylTitle5R"
        Me.cylTitle5R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle5R.TabIndex = 1
        Me.cylTitle5R.Text = "5"
        Me.cylTitle5R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube5R
        '
        Me.cylTube5R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube5R.Location = New System.Drawing.Point(99, 12)
        Me.cylTube5R.Name = "cylTube5R"
        Me.cylTube5R.Size = New System.Drawing.Size(25, 16)
        Me.cylTube5R.TabIndex = 16
        Me.cylTube5R.Visible = False
        '
        'Rpl2
        '
        Me.Rpl2.Controls.Add(Me.cylTour4R)
        Me.Rpl2.Controls.Add(Me.cylTube4R)
        Me.Rpl2.Controls.Add(Me.cylTour3R)
        Me.Rpl2.Controls.Add(Me.cylTube3R)
        Me.Rpl2.Location = New System.Drawing.Point(8, 72)
        Me.Rpl2.Name = "Rpl2"
        Me.Rpl2.Size = New System.Drawing.Size(128, 40)
        Me.Rpl2.TabIndex = 23
        '
        'cylTour4R
        '
        Me.cylTour4R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour4R.Controls.Add(Me.cylTitle4R)
        Me.cylTour4R.Location = New System.Drawing.Point(27, 4)
        Me.cylTour4R.Name = "cylTour4R"
        Me.cylTour4R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour4R.TabIndex = 17
        Me.cylTour4R.Visible = False
        '
        'cylTitle4R
        '
        Me.cylTitle4R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle4R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle4R.Name = "cylTitle4R"
        Me.cylTitle4R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle4R.TabIndex = 1
        Me.cylTitle4R.Text = "4"
        Me.cylTitle4R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube4R
        '
        Me.cylTube4R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube4R.Location = New System.Drawing.Point(4, 12)
        Me.cylTube4R.Name = "cylTube4R"
        Me.cylTube4R.Size = New System.Drawing.Size(24, 16)
        Me.cylTube4R.TabIndex = 16
        Me.cylTube4R.Visible = False
        '
        'cylTour3R
        '
        Me.cylTour3R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour3R.Controls.Add(Me.cylTitle3R)
        Me.cylTour3R.Location = New System.Drawing.Point(68, 4)
        Me.cylTour3R.Name = "cylTour3R"
        Me.cylTour3R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour3R.TabIndex = 15
        Me.cylTour3R.Visible = False
        '
        'cylTitle3R
        '
        Me.cylTitle3R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle3R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle3R.Name = "cylTitle3R"
        Me.cylTitle3R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle3R.TabIndex = 1
        Me.cylTitle3R.Text = "3"
        Me.cylTitle3R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube3R
        '
        Me.cylTube3R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube3R.Location = New System.Drawing.Point(99, 12)
        Me.cylTube3R.Name = "cylTube3R"
        Me.cylTube3R.Size = New System.Drawing.Size(25, 16)
        Me.cylTube3R.TabIndex = 14
        Me.cylTube3R.Visible = False
        '
        'Rpl1
        '
        Me.Rpl1.Controls.Add(Me.cylTour2R)
        Me.Rpl1.Controls.Add(Me.cylTube1R)
        Me.Rpl1.Controls.Add(Me.cylTube2R)
        Me.Rpl1.Controls.Add(Me.cylTour1R)
        Me.Rpl1.Location = New System.Drawing.Point(8, 32)
        Me.Rpl1.Name = "Rpl1"
        Me.Rpl1.Size = New System.Drawing.Size(128, 40)
        Me.Rpl1.TabIndex = 22
        '
        'cylTour2R
        '
        Me.cylTour2R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour2R.Controls.Add(Me.cylTitle2R)
        Me.cylTour2R.Location = New System.Drawing.Point(27, 4)
        Me.cylTour2R.Name = "cylTour2R"
        Me.cylTour2R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour2R.TabIndex = 15
        Me.cylTour2R.Visible = False
        '
        'cylTitle2R
        '
        Me.cylTitle2R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle2R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle2R.Name = "cylTitle2R"
        Me.cylTitle2R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle2R.TabIndex = 1
        Me.cylTitle2R.Text = "2"
        Me.cylTitle2R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube1R
        '
        Me.cylTube1R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube1R.Location = New System.Drawing.Point(99, 12)
        Me.cylTube1R.Name = "cylTube1R"
        Me.cylTube1R.Size = New System.Drawing.Size(25, 16)
        Me.cylTube1R.TabIndex = 12
        Me.cylTube1R.Visible = False
        '
        'cylTube2R
        '
        Me.cylTube2R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube2R.Location = New System.Drawing.Point(4, 12)
        Me.cylTube2R.Name = "cylTube2R"
        Me.cylTube2R.Size = New System.Drawing.Size(24, 16)
        Me.cylTube2R.TabIndex = 14
        Me.cylTube2R.Visible = False
        '
        'cylTour1R
        '
        Me.cylTour1R.BackColor = System.Drawing.Color.White
        Me.cylTour1R.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour1R.Controls.Add(Me.cylTitle1R)
        Me.cylTour1R.Location = New System.Drawing.Point(68, 4)
        Me.cylTour1R.Name = "cylTour1R"
        Me.cylTour1R.Size = New System.Drawing.Size(32, 32)
        Me.cylTour1R.TabIndex = 13
        Me.cylTour1R.Visible = False
        '
        'cylTitle1R
        '
        Me.cylTitle1R.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle1R.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle1R.Name = "cylTitle1R"
        Me.cylTitle1R.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle1R.TabIndex = 0
        Me.cylTitle1R.Text = "1"
        Me.cylTitle1R.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelRight
        '
        Me.LabelRight.BackColor = System.Drawing.Color.White
        Me.LabelRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRight.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelRight.Location = New System.Drawing.Point(898, 14)
        Me.LabelRight.Name = "LabelRight"
        Me.LabelRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRight.Size = New System.Drawing.Size(96, 40)
        Me.LabelRight.TabIndex = 43
        Me.LabelRight.Text = "RIGHT ENGINE"
        Me.LabelRight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lpl5)
        Me.GroupBox1.Controls.Add(Me.Lpl4)
        Me.GroupBox1.Controls.Add(Me.LPictureBox2)
        Me.GroupBox1.Controls.Add(Me.LPictureBox1)
        Me.GroupBox1.Controls.Add(Me.Lpl3)
        Me.GroupBox1.Controls.Add(Me.Lpl2)
        Me.GroupBox1.Controls.Add(Me.Lpl1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 59)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 242)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'Lpl5
        '
        Me.Lpl5.Controls.Add(Me.cylTour9)
        Me.Lpl5.Controls.Add(Me.cylTube9)
        Me.Lpl5.Location = New System.Drawing.Point(8, 192)
        Me.Lpl5.Name = "Lpl5"
        Me.Lpl5.Size = New System.Drawing.Size(128, 40)
        Me.Lpl5.TabIndex = 28
        '
        'cylTour9
        '
        Me.cylTour9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour9.Controls.Add(Me.Label7)
        Me.cylTour9.Location = New System.Drawing.Point(68, 4)
        Me.cylTour9.Name = "cylTour9"
        Me.cylTour9.Size = New System.Drawing.Size(32, 32)
        Me.cylTour9.TabIndex = 17
        Me.cylTour9.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 18)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "9"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube9
        '
        Me.cylTube9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube9.Location = New System.Drawing.Point(99, 12)
        Me.cylTube9.Name = "cylTube9"
        Me.cylTube9.Size = New System.Drawing.Size(25, 16)
        Me.cylTube9.TabIndex = 16
        Me.cylTube9.Visible = False
        '
        'Lpl4
        '
        Me.Lpl4.Controls.Add(Me.cylTour8)
        Me.Lpl4.Controls.Add(Me.cylTube8)
        Me.Lpl4.Controls.Add(Me.cylTour7)
        Me.Lpl4.Controls.Add(Me.cylTube7)
        Me.Lpl4.Location = New System.Drawing.Point(8, 152)
        Me.Lpl4.Name = "Lpl4"
        Me.Lpl4.Size = New System.Drawing.Size(128, 40)
        Me.Lpl4.TabIndex = 27
        '
        'cylTour8
        '
        Me.cylTour8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour8.Controls.Add(Me.Label4)
        Me.cylTour8.Location = New System.Drawing.Point(27, 4)
        Me.cylTour8.Name = "cylTour8"
        Me.cylTour8.Size = New System.Drawing.Size(32, 32)
        Me.cylTour8.TabIndex = 19
        Me.cylTour8.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 18)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "8"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube8
        '
        Me.cylTube8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube8.Location = New System.Drawing.Point(4, 12)
        Me.cylTube8.Name = "cylTube8"
        Me.cylTube8.Size = New System.Drawing.Size(24, 16)
        Me.cylTube8.TabIndex = 18
        Me.cylTube8.Visible = False
        '
        'cylTour7
        '
        Me.cylTour7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour7.Controls.Add(Me.Label5)
        Me.cylTour7.Location = New System.Drawing.Point(68, 4)
        Me.cylTour7.Name = "cylTour7"
        Me.cylTour7.Size = New System.Drawing.Size(32, 32)
        Me.cylTour7.TabIndex = 17
        Me.cylTour7.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 18)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "7"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube7
        '
        Me.cylTube7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube7.Location = New System.Drawing.Point(99, 12)
        Me.cylTube7.Name = "cylTube7"
        Me.cylTube7.Size = New System.Drawing.Size(25, 16)
        Me.cylTube7.TabIndex = 16
        Me.cylTube7.Visible = False
        '
        'LPictureBox2
        '
        Me.LPictureBox2.BackgroundImage = CType(resources.GetObject("LPictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.LPictureBox2.Image = CType(resources.GetObject("LPictureBox2.Image"), System.Drawing.Image)
        Me.LPictureBox2.Location = New System.Drawing.Point(16, 8)
        Me.LPictureBox2.Name = "LPictureBox2"
        Me.LPictureBox2.Size = New System.Drawing.Size(110, 22)
        Me.LPictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LPictureBox2.TabIndex = 26
        Me.LPictureBox2.TabStop = False
        '
        'LPictureBox1
        '
        Me.LPictureBox1.BackgroundImage = CType(resources.GetObject("LPictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.LPictureBox1.Image = CType(resources.GetObject("LPictureBox1.Image"), System.Drawing.Image)
        Me.LPictureBox1.Location = New System.Drawing.Point(16, 8)
        Me.LPictureBox1.Name = "LPictureBox1"
        Me.LPictureBox1.Size = New System.Drawing.Size(110, 22)
        Me.LPictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LPictureBox1.TabIndex = 25
        Me.LPictureBox1.TabStop = False
        '
        'Lpl3
        '
        Me.Lpl3.Controls.Add(Me.cylTour6)
        Me.Lpl3.Controls.Add(Me.cylTube6)
        Me.Lpl3.Controls.Add(Me.cylTour5)
        Me.Lpl3.Controls.Add(Me.cylTube5)
        Me.Lpl3.Location = New System.Drawing.Point(8, 112)
        Me.Lpl3.Name = "Lpl3"
        Me.Lpl3.Size = New System.Drawing.Size(128, 40)
        Me.Lpl3.TabIndex = 21
        '
        'cylTour6
        '
        Me.cylTour6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour6.Controls.Add(Me.cylTitle6)
        Me.cylTour6.Location = New System.Drawing.Point(27, 4)
        Me.cylTour6.Name = "cylTour6"
        Me.cylTour6.Size = New System.Drawing.Size(32, 32)
        Me.cylTour6.TabIndex = 19
        Me.cylTour6.Visible = False
        '
        'cylTitle6
        '
        Me.cylTitle6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle6.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle6.Name = "cylTitle6"
        Me.cylTitle6.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle6.TabIndex = 1
        Me.cylTitle6.Text = "6"
        Me.cylTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube6
        '
        Me.cylTube6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube6.Location = New System.Drawing.Point(4, 12)
        Me.cylTube6.Name = "cylTube6"
        Me.cylTube6.Size = New System.Drawing.Size(24, 16)
        Me.cylTube6.TabIndex = 18
        Me.cylTube6.Visible = False
        '
        'cylTour5
        '
        Me.cylTour5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour5.Controls.Add(Me.cylTitle5)
        Me.cylTour5.Location = New System.Drawing.Point(68, 4)
        Me.cylTour5.Name = "cylTour5"
        Me.cylTour5.Size = New System.Drawing.Size(32, 32)
        Me.cylTour5.TabIndex = 17
        Me.cylTour5.Visible = False
        '
        'cylTitle5
        '
        Me.cylTitle5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle5.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle5.Name = "cylTitle5"
        Me.cylTitle5.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle5.TabIndex = 1
        Me.cylTitle5.Text = "5"
        Me.cylTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube5
        '
        Me.cylTube5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube5.Location = New System.Drawing.Point(99, 12)
        Me.cylTube5.Name = "cylTube5"
        Me.cylTube5.Size = New System.Drawing.Size(25, 16)
        Me.cylTube5.TabIndex = 16
        Me.cylTube5.Visible = False
        '
        'Lpl2
        '
        Me.Lpl2.Controls.Add(Me.cylTour4)
        Me.Lpl2.Controls.Add(Me.cylTube4)
        Me.Lpl2.Controls.Add(Me.cylTour3)
        Me.Lpl2.Controls.Add(Me.cylTube3)
        Me.Lpl2.Location = New System.Drawing.Point(8, 72)
        Me.Lpl2.Name = "Lpl2"
        Me.Lpl2.Size = New System.Drawing.Size(128, 40)
        Me.Lpl2.TabIndex = 20
        '
        'cylTour4
        '
        Me.cylTour4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour4.Controls.Add(Me.cylTitle4)
        Me.cylTour4.Location = New System.Drawing.Point(27, 4)
        Me.cylTour4.Name = "cylTour4"
        Me.cylTour4.Size = New System.Drawing.Size(32, 32)
        Me.cylTour4.TabIndex = 17
        Me.cylTour4.Visible = False
        '
        'cylTitle4
        '
        Me.cylTitle4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle4.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle4.Name = "cylTitle4"
        Me.cylTitle4.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle4.TabIndex = 1
        Me.cylTitle4.Text = "4"
        Me.cylTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube4
        '
        Me.cylTube4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube4.Location = New System.Drawing.Point(4, 12)
        Me.cylTube4.Name = "cylTube4"
        Me.cylTube4.Size = New System.Drawing.Size(24, 16)
        Me.cylTube4.TabIndex = 16
        Me.cylTube4.Visible = False
        '
        'cylTour3
        '
        Me.cylTour3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour3.Controls.Add(Me.cylTitle3)
        Me.cylTour3.Location = New System.Drawing.Point(68, 4)
        Me.cylTour3.Name = "cylTour3"
        Me.cylTour3.Size = New System.Drawing.Size(32, 32)
        Me.cylTour3.TabIndex = 15
        Me.cylTour3.Visible = False
        '
        'cylTitle3
        '
        Me.cylTitle3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle3.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle3.Name = "cylTitle3"
        Me.cylTitle3.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle3.TabIndex = 1
        Me.cylTitle3.Text = "3"
        Me.cylTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube3
        '
        Me.cylTube3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube3.Location = New System.Drawing.Point(99, 12)
        Me.cylTube3.Name = "cylTube3"
        Me.cylTube3.Size = New System.Drawing.Size(25, 16)
        Me.cylTube3.TabIndex = 14
        Me.cylTube3.Visible = False
        '
        'Lpl1
        '
        Me.Lpl1.Controls.Add(Me.cylTour2)
        Me.Lpl1.Controls.Add(Me.cylTube1)
        Me.Lpl1.Controls.Add(Me.cylTube2)
        Me.Lpl1.Controls.Add(Me.cylTour1)
        Me.Lpl1.Location = New System.Drawing.Point(8, 32)
        Me.Lpl1.Name = "Lpl1"
        Me.Lpl1.Size = New System.Drawing.Size(128, 40)
        Me.Lpl1.TabIndex = 19
        '
        'cylTour2
        '
        Me.cylTour2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour2.Controls.Add(Me.cylTitle2)
        Me.cylTour2.Location = New System.Drawing.Point(27, 4)
        Me.cylTour2.Name = "cylTour2"
        Me.cylTour2.Size = New System.Drawing.Size(32, 32)
        Me.cylTour2.TabIndex = 15
        Me.cylTour2.Visible = False
        '
        'cylTitle2
        '
        Me.cylTitle2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle2.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle2.Name = "cylTitle2"
        Me.cylTitle2.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle2.TabIndex = 1
        Me.cylTitle2.Text = "2"
        Me.cylTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cylTube1
        '
        Me.cylTube1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube1.Location = New System.Drawing.Point(99, 12)
        Me.cylTube1.Name = "cylTube1"
        Me.cylTube1.Size = New System.Drawing.Size(25, 16)
        Me.cylTube1.TabIndex = 12
        Me.cylTube1.Visible = False
        '
        'cylTube2
        '
        Me.cylTube2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTube2.Location = New System.Drawing.Point(4, 12)
        Me.cylTube2.Name = "cylTube2"
        Me.cylTube2.Size = New System.Drawing.Size(24, 16)
        Me.cylTube2.TabIndex = 14
        Me.cylTube2.Visible = False
        '
        'cylTour1
        '
        Me.cylTour1.BackColor = System.Drawing.Color.White
        Me.cylTour1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cylTour1.Controls.Add(Me.cylTitle1)
        Me.cylTour1.Location = New System.Drawing.Point(68, 4)
        Me.cylTour1.Name = "cylTour1"
        Me.cylTour1.Size = New System.Drawing.Size(32, 32)
        Me.cylTour1.TabIndex = 13
        Me.cylTour1.Visible = False
        '
        'cylTitle1
        '
        Me.cylTitle1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cylTitle1.Location = New System.Drawing.Point(8, 5)
        Me.cylTitle1.Name = "cylTitle1"
        Me.cylTitle1.Size = New System.Drawing.Size(16, 18)
        Me.cylTitle1.TabIndex = 0
        Me.cylTitle1.Text = "1"
        Me.cylTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelLeft
        '
        Me.LabelLeft.BackColor = System.Drawing.Color.White
        Me.LabelLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelLeft.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelLeft.Location = New System.Drawing.Point(15, 14)
        Me.LabelLeft.Name = "LabelLeft"
        Me.LabelLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelLeft.Size = New System.Drawing.Size(88, 40)
        Me.LabelLeft.TabIndex = 41
        Me.LabelLeft.Text = "LEFT ENGINE"
        '
        'LineMID
        '
        Me.LineMID.BackColor = System.Drawing.SystemColors.WindowText
        Me.LineMID.Location = New System.Drawing.Point(503, 0)
        Me.LineMID.Name = "LineMID"
        Me.LineMID.Size = New System.Drawing.Size(1, 128)
        Me.LineMID.TabIndex = 40
        '
        'deltaSheet
        '
        Me.deltaSheet.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.deltaSheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.deltaSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.deltaSheet.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Deltas, Me.EGT, Me.CHT})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.deltaSheet.DefaultCellStyle = DataGridViewCellStyle11
        Me.deltaSheet.EnableHeadersVisualStyles = False
        Me.deltaSheet.GridColor = System.Drawing.Color.White
        Me.deltaSheet.Location = New System.Drawing.Point(160, 91)
        Me.deltaSheet.Name = "deltaSheet"
        Me.deltaSheet.RowHeadersVisible = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.deltaSheet.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.deltaSheet.RowTemplate.ReadOnly = True
        Me.deltaSheet.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.deltaSheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.deltaSheet.Size = New System.Drawing.Size(283, 200)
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
        '
        'EGT
        '
        Me.EGT.HeaderText = "EGT"
        Me.EGT.Name = "EGT"
        Me.EGT.ReadOnly = True
        Me.EGT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EGT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EGT.Width = 80
        '
        'CHT
        '
        Me.CHT.HeaderText = "CHT"
        Me.CHT.Name = "CHT"
        Me.CHT.ReadOnly = True
        Me.CHT.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CHT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CHT.Width = 80
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(450, 131)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(126, 224)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 33
        Me.Image1.TabStop = False
        '
        'FormSummaryTwin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 669)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.SummarySheetR)
        Me.Controls.Add(Me.SummarySheet)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SumTitle)
        Me.Name = "FormSummaryTwin"
        Me.Text = "FormSummaryTwin"
        CType(Me.SummarySheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummarySheetR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        CType(Me.deltaSheetR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Rpl5.ResumeLayout(False)
        Me.cylTour9R.ResumeLayout(False)
        Me.Rpl4.ResumeLayout(False)
        Me.cylTour8R.ResumeLayout(False)
        Me.cylTour7R.ResumeLayout(False)
        CType(Me.RPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Rpl3.ResumeLayout(False)
        Me.cylTour6R.ResumeLayout(False)
        Me.cylTour5R.ResumeLayout(False)
        Me.Rpl2.ResumeLayout(False)
        Me.cylTour4R.ResumeLayout(False)
        Me.cylTour3R.ResumeLayout(False)
        Me.Rpl1.ResumeLayout(False)
        Me.cylTour2R.ResumeLayout(False)
        Me.cylTour1R.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Lpl5.ResumeLayout(False)
        Me.cylTour9.ResumeLayout(False)
        Me.Lpl4.ResumeLayout(False)
        Me.cylTour8.ResumeLayout(False)
        Me.cylTour7.ResumeLayout(False)
        CType(Me.LPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Lpl3.ResumeLayout(False)
        Me.cylTour6.ResumeLayout(False)
        Me.cylTour5.ResumeLayout(False)
        Me.Lpl2.ResumeLayout(False)
        Me.cylTour4.ResumeLayout(False)
        Me.cylTour3.ResumeLayout(False)
        Me.Lpl1.ResumeLayout(False)
        Me.cylTour2.ResumeLayout(False)
        Me.cylTour1.ResumeLayout(False)
        CType(Me.deltaSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SummarySheet As System.Windows.Forms.DataGridView
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents SumTitle As System.Windows.Forms.Label
    Friend WithEvents SummarySheetR As System.Windows.Forms.DataGridView
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Friend WithEvents deltaSheet As System.Windows.Forms.DataGridView
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents LineMID As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lpl5 As System.Windows.Forms.Panel
    Friend WithEvents cylTour9 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cylTube9 As System.Windows.Forms.Panel
    Friend WithEvents Lpl4 As System.Windows.Forms.Panel
    Friend WithEvents cylTour8 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cylTube8 As System.Windows.Forms.Panel
    Friend WithEvents cylTour7 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cylTube7 As System.Windows.Forms.Panel
    Friend WithEvents LPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Lpl3 As System.Windows.Forms.Panel
    Friend WithEvents cylTour6 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle6 As System.Windows.Forms.Label
    Friend WithEvents cylTube6 As System.Windows.Forms.Panel
    Friend WithEvents cylTour5 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle5 As System.Windows.Forms.Label
    Friend WithEvents cylTube5 As System.Windows.Forms.Panel
    Friend WithEvents Lpl2 As System.Windows.Forms.Panel
    Friend WithEvents cylTour4 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle4 As System.Windows.Forms.Label
    Friend WithEvents cylTube4 As System.Windows.Forms.Panel
    Friend WithEvents cylTour3 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle3 As System.Windows.Forms.Label
    Friend WithEvents cylTube3 As System.Windows.Forms.Panel
    Friend WithEvents Lpl1 As System.Windows.Forms.Panel
    Friend WithEvents cylTour2 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle2 As System.Windows.Forms.Label
    Friend WithEvents cylTube1 As System.Windows.Forms.Panel
    Friend WithEvents cylTube2 As System.Windows.Forms.Panel
    Friend WithEvents cylTour1 As System.Windows.Forms.Panel
    Friend WithEvents cylTitle1 As System.Windows.Forms.Label
    Public WithEvents LabelLeft As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Rpl5 As System.Windows.Forms.Panel
    Friend WithEvents cylTour9R As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cylTube9R As System.Windows.Forms.Panel
    Friend WithEvents Rpl4 As System.Windows.Forms.Panel
    Friend WithEvents cylTour8R As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cylTube8R As System.Windows.Forms.Panel
    Friend WithEvents cylTour7R As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cylTube7R As System.Windows.Forms.Panel
    Friend WithEvents RPictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RPictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Rpl3 As System.Windows.Forms.Panel
    Friend WithEvents cylTour6R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle6R As System.Windows.Forms.Label
    Friend WithEvents cylTube6R As System.Windows.Forms.Panel
    Friend WithEvents cylTour5R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle5R As System.Windows.Forms.Label
    Friend WithEvents cylTube5R As System.Windows.Forms.Panel
    Friend WithEvents Rpl2 As System.Windows.Forms.Panel
    Friend WithEvents cylTour4R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle4R As System.Windows.Forms.Label
    Friend WithEvents cylTube4R As System.Windows.Forms.Panel
    Friend WithEvents cylTour3R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle3R As System.Windows.Forms.Label
    Friend WithEvents cylTube3R As System.Windows.Forms.Panel
    Friend WithEvents Rpl1 As System.Windows.Forms.Panel
    Friend WithEvents cylTour2R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle2R As System.Windows.Forms.Label
    Friend WithEvents cylTube1R As System.Windows.Forms.Panel
    Friend WithEvents cylTube2R As System.Windows.Forms.Panel
    Friend WithEvents cylTour1R As System.Windows.Forms.Panel
    Friend WithEvents cylTitle1R As System.Windows.Forms.Label
    Public WithEvents LabelRight As System.Windows.Forms.Label
    Friend WithEvents Deltas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EGT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents deltaSheetR As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
