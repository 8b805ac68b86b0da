Namespace EzTrends
Partial Class frmMAverageSelect
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents optAll As System.Windows.Forms.RadioButton
	Friend WithEvents opt3Points As System.Windows.Forms.RadioButton
	Friend WithEvents opt5Points As System.Windows.Forms.RadioButton
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMAverageSelect))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.opt5Points = New System.Windows.Forms.RadioButton
        Me.opt3Points = New System.Windows.Forms.RadioButton
        Me.optAll = New System.Windows.Forms.RadioButton
        Me.cmdOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opt5Points)
        Me.GroupBox1.Controls.Add(Me.opt3Points)
        Me.GroupBox1.Controls.Add(Me.optAll)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'opt5Points
        '
        Me.opt5Points.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt5Points.Location = New System.Drawing.Point(16, 64)
        Me.opt5Points.Name = "opt5Points"
        Me.opt5Points.Size = New System.Drawing.Size(144, 24)
        Me.opt5Points.TabIndex = 2
        Me.opt5Points.Text = "5 Point Moving Average"
        '
        'opt3Points
        '
        Me.opt3Points.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3Points.Location = New System.Drawing.Point(16, 40)
        Me.opt3Points.Name = "opt3Points"
        Me.opt3Points.Size = New System.Drawing.Size(144, 24)
        Me.opt3Points.TabIndex = 1
        Me.opt3Points.Text = "3 Point Moving Average"
        '
        'optAll
        '
        Me.optAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.Location = New System.Drawing.Point(16, 16)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(224, 24)
        Me.optAll.TabIndex = 0
        Me.optAll.Text = "All Points Plotted ( No Moving Average )"
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(104, 112)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(72, 24)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        '
        'frmMAverageSelect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(282, 143)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMAverageSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Moving Points"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
