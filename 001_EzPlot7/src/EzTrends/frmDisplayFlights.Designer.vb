Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayFlights
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvwFlights As System.Windows.Forms.ListView
    Friend WithEvents cmdPlot As System.Windows.Forms.Button
    Friend WithEvents cmdback As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbnBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtCheck As System.Windows.Forms.TextBox
    Friend WithEvents tbnPropery As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnTrends As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCompact As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplayFlights))
        Me.lvwFlights = New System.Windows.Forms.ListView()
        Me.cmdPlot = New System.Windows.Forms.Button()
        Me.cmdback = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbnPropery = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.btnDelete = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.btnTrends = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.btnUpdate = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.btnCompact = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.tbnBack = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtCheck = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwFlights
        '
        Me.lvwFlights.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwFlights.Location = New System.Drawing.Point(11, 48)
        Me.lvwFlights.MultiSelect = False
        Me.lvwFlights.Name = "lvwFlights"
        Me.lvwFlights.Size = New System.Drawing.Size(539, 280)
        Me.lvwFlights.TabIndex = 0
        Me.lvwFlights.UseCompatibleStateImageBehavior = False
        '
        'cmdPlot
        '
        Me.cmdPlot.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdPlot.Location = New System.Drawing.Point(151, 390)
        Me.cmdPlot.Name = "cmdPlot"
        Me.cmdPlot.Size = New System.Drawing.Size(95, 24)
        Me.cmdPlot.TabIndex = 17
        Me.cmdPlot.Text = "Plot the Flight"
        '
        'cmdback
        '
        Me.cmdback.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdback.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.Location = New System.Drawing.Point(316, 390)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.Size = New System.Drawing.Size(95, 24)
        Me.cmdback.TabIndex = 20
        Me.cmdback.Text = "Back"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.Images.AddStrip(New System.Drawing.Bitmap(16 * 15, 16)) 'blank placeholder art: no image stream is shipped
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "")
        Me.ImageList1.Images.SetKeyName(13, "")
        Me.ImageList1.Images.SetKeyName(14, "")
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbnPropery, Me.ToolBarButton1, Me.btnDelete, Me.ToolBarButton2, Me.btnTrends, Me.ToolBarButton3, Me.btnUpdate, Me.ToolBarButton4, Me.btnCompact, Me.ToolBarButton5, Me.tbnBack, Me.ToolBarButton6})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(60, 50)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(560, 44)
        Me.ToolBar1.TabIndex = 22
        '
        'tbnPropery
        '
        Me.tbnPropery.ImageIndex = 8
        Me.tbnPropery.Name = "tbnPropery"
        Me.tbnPropery.Tag = "Property"
        Me.tbnPropery.Text = "Properties"
        Me.tbnPropery.ToolTipText = "Look at the properties of the selected flight"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnDelete
        '
        Me.btnDelete.ImageIndex = 10
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = "Delete"
        Me.btnDelete.Text = "Delete "
        Me.btnDelete.ToolTipText = "Delete the selected flight"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnTrends
        '
        Me.btnTrends.ImageIndex = 12
        Me.btnTrends.Name = "btnTrends"
        Me.btnTrends.Tag = "Data Trends"
        Me.btnTrends.Text = "Data Trends"
        Me.btnTrends.ToolTipText = "Do DataTrends Reprot and Chart for each Aircraft"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnUpdate
        '
        Me.btnUpdate.ImageIndex = 3
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Tag = "Update"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.ToolTipText = "Update the flights in the database"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCompact
        '
        Me.btnCompact.ImageIndex = 14
        Me.btnCompact.Name = "btnCompact"
        Me.btnCompact.Tag = "Compact DB"
        Me.btnCompact.Text = "Compact "
        Me.btnCompact.ToolTipText = "Compact the database"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbnBack
        '
        Me.tbnBack.ImageIndex = 6
        Me.tbnBack.Name = "tbnBack"
        Me.tbnBack.Tag = "Back"
        Me.tbnBack.Text = "Back"
        Me.tbnBack.ToolTipText = "Back to Main Menu"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.txtCheck)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 336)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(539, 48)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 30)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(519, 10)
        Me.ProgressBar1.TabIndex = 2
        '
        'txtCheck
        '
        Me.txtCheck.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCheck.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCheck.Location = New System.Drawing.Point(11, 14)
        Me.txtCheck.Name = "txtCheck"
        Me.txtCheck.ReadOnly = True
        Me.txtCheck.Size = New System.Drawing.Size(365, 13)
        Me.txtCheck.TabIndex = 3
        '
        'frmDisplayFlights
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 421)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.cmdPlot)
        Me.Controls.Add(Me.lvwFlights)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDisplayFlights"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Flights and Plot Selected Flight"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
