Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports AxOWC

Namespace EzPlot7._9
Partial Class DrawData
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents csvsheet As AxOWC.AxSpreadsheet

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DrawData))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.csvsheet = New AxOWC.AxSpreadsheet()
        Me.Panel1.SuspendLayout()
        CType(Me.csvsheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.csvsheet)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(648, 480)
        Me.Panel1.TabIndex = 0
        '
        'csvsheet
        '
        Me.csvsheet.ContainingControl = Me
        Me.csvsheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.csvsheet.Enabled = True
        Me.csvsheet.Location = New System.Drawing.Point(0, 0)
        Me.csvsheet.Name = "csvsheet"
        Me.csvsheet.OcxState = CType(resources.GetObject("csvsheet.OcxState"), System.Windows.Forms.AxHost.State)
        Me.csvsheet.Size = New System.Drawing.Size(644, 476)
        Me.csvsheet.TabIndex = 0
        '
        'DrawData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 501)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DrawData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Raw Data"
        Me.Panel1.ResumeLayout(False)
        CType(Me.csvsheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
