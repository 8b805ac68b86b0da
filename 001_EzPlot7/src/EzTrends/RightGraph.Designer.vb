Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RightGraph
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RightGraph))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btMove = New System.Windows.Forms.Button
        Me.btZoomBack = New System.Windows.Forms.Button
        Me.AxiPlotX1 = New AxiPlotLibrary.AxiPlotX
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'btMove
        '
        Me.btMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMove.Location = New System.Drawing.Point(407, 2)
        Me.btMove.Name = "btMove"
        Me.btMove.Size = New System.Drawing.Size(25, 25)
        Me.btMove.TabIndex = 2
        Me.btMove.Text = "M"
        Me.ToolTip1.SetToolTip(Me.btMove, "Do Moving Average")
        '
        'btZoomBack
        '
        Me.btZoomBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                    Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btZoomBack.Image = CType(resources.GetObject("btZoomBack.Image"), System.Drawing.Image)
        Me.btZoomBack.Location = New System.Drawing.Point(432, 2)
        Me.btZoomBack.Name = "btZoomBack"
        Me.btZoomBack.Size = New System.Drawing.Size(25, 25)
        Me.btZoomBack.TabIndex = 3
        Me.btZoomBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btZoomBack, "Zoom Back")
        '
        'AxiPlotX1
        '
        Me.AxiPlotX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxiPlotX1.Enabled = True
        Me.AxiPlotX1.Location = New System.Drawing.Point(0, 0)
        Me.AxiPlotX1.Name = "AxiPlotX1"
        Me.AxiPlotX1.OcxState = CType(resources.GetObject("AxiPlotX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX1.Size = New System.Drawing.Size(608, 341)
        Me.AxiPlotX1.TabIndex = 1
        '
        'RightGraph
        '
        Me.ClientSize = New System.Drawing.Size(608, 341)
        Me.Controls.Add(Me.btZoomBack)
        Me.Controls.Add(Me.btMove)
        Me.Controls.Add(Me.AxiPlotX1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RightGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Right Graph"
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btMove As System.Windows.Forms.Button
    Friend WithEvents btZoomBack As System.Windows.Forms.Button
End Class
End Namespace
