Namespace EzPlot7._9
Partial Class frmNOption
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btMove As System.Windows.Forms.Button
    Friend WithEvents btZoomBack As System.Windows.Forms.Button
    Friend WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents btn_C As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNOption))
        Me.AxiPlotX1 = New AxiPlotLibrary.AxiPlotX
        Me.btMove = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_C = New System.Windows.Forms.Button
        Me.btZoomBack = New System.Windows.Forms.Button
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxiPlotX1
        '
        Me.AxiPlotX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxiPlotX1.Enabled = True
        Me.AxiPlotX1.Location = New System.Drawing.Point(0, 0)
        Me.AxiPlotX1.Name = "AxiPlotX1"
        Me.AxiPlotX1.OcxState = CType(resources.GetObject("AxiPlotX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX1.Size = New System.Drawing.Size(600, 314)
        Me.AxiPlotX1.TabIndex = 1
        '
        'btMove
        '
        Me.btMove.Font = New System.Drawing.Font("Century Schoolbook", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMove.Location = New System.Drawing.Point(372, 5)
        Me.btMove.Name = "btMove"
        Me.btMove.Size = New System.Drawing.Size(22, 20)
        Me.btMove.TabIndex = 3
        Me.btMove.Text = "M"
        Me.btMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.SetToolTip(Me.btMove, "Do Moving Average")
        Me.ToolTip1.ShowAlways = True
        '
        'btn_C
        '
        Me.btn_C.Font = New System.Drawing.Font("Century Schoolbook", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_C.Location = New System.Drawing.Point(349, 5)
        Me.btn_C.Name = "btn_C"
        Me.btn_C.Size = New System.Drawing.Size(22, 20)
        Me.btn_C.TabIndex = 4
        Me.btn_C.Text = "C"
        Me.btn_C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btn_C, "Configure Option ...")
        '
        'btZoomBack
        '
        Me.btZoomBack.Image = CType(resources.GetObject("btZoomBack.Image"), System.Drawing.Image)
        Me.btZoomBack.Location = New System.Drawing.Point(395, 5)
        Me.btZoomBack.Name = "btZoomBack"
        Me.btZoomBack.Size = New System.Drawing.Size(22, 20)
        Me.btZoomBack.TabIndex = 5
        Me.btZoomBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btZoomBack, "Zoom Back")
        '
        'frmNOption
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 314)
        Me.Controls.Add(Me.btZoomBack)
        Me.Controls.Add(Me.btn_C)
        Me.Controls.Add(Me.btMove)
        Me.Controls.Add(Me.AxiPlotX1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Option Graph"
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
