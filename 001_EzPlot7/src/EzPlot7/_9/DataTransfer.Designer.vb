Namespace EzPlot7._9
Partial Class DataTransfer
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblBytes As System.Windows.Forms.Label
    Friend WithEvents lblDownload As System.Windows.Forms.Label
    Friend WithEvents lblbyt As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DataTransfer))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblDownload = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblBytes = New System.Windows.Forms.Label
        Me.lblbyt = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdCancel.Location = New System.Drawing.Point(128, 88)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 24)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(32, 48)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(296, 24)
        Me.ProgressBar1.TabIndex = 4
        '
        'lblDownload
        '
        Me.lblDownload.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDownload.ForeColor = System.Drawing.Color.Black
        Me.lblDownload.Location = New System.Drawing.Point(32, 24)
        Me.lblDownload.Name = "lblDownload"
        Me.lblDownload.Size = New System.Drawing.Size(208, 16)
        Me.lblDownload.TabIndex = 3
        Me.lblDownload.Text = "Download "
        Me.lblDownload.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'lblBytes
        '
        Me.lblBytes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBytes.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblBytes.Location = New System.Drawing.Point(248, 24)
        Me.lblBytes.Name = "lblBytes"
        Me.lblBytes.Size = New System.Drawing.Size(40, 16)
        Me.lblBytes.TabIndex = 6
        Me.lblBytes.Text = "0"
        Me.lblBytes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBytes.Visible = False
        '
        'lblbyt
        '
        Me.lblbyt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbyt.Location = New System.Drawing.Point(296, 24)
        Me.lblbyt.Name = "lblbyt"
        Me.lblbyt.Size = New System.Drawing.Size(40, 16)
        Me.lblbyt.TabIndex = 7
        Me.lblbyt.Text = "bytes"
        Me.lblbyt.Visible = False
        '
        'DataTransfer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(360, 125)
        Me.Controls.Add(Me.lblbyt)
        Me.Controls.Add(Me.lblBytes)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblDownload)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DataTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Data"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
