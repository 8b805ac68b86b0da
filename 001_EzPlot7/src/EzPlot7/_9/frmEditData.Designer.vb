Namespace EzPlot7._9
Partial Class frmEditData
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Idx2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Idx1 As System.Windows.Forms.NumericUpDown
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEditData))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Idx2 = New System.Windows.Forms.NumericUpDown()
        Me.Idx1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btOK = New System.Windows.Forms.Button()
        Me.btCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Idx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Idx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Idx2)
        Me.GroupBox1.Controls.Add(Me.Idx1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(270, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Delete Data Index range "
        '
        'Idx2
        '
        Me.Idx2.Location = New System.Drawing.Point(144, 56)
        Me.Idx2.Name = "Idx2"
        Me.Idx2.Size = New System.Drawing.Size(72, 20)
        Me.Idx2.TabIndex = 4
        '
        'Idx1
        '
        Me.Idx1.Location = New System.Drawing.Point(144, 24)
        Me.Idx1.Name = "Idx1"
        Me.Idx1.Size = New System.Drawing.Size(72, 20)
        Me.Idx1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To Index:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(56, 24)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(80, 16)
        Me.label1.TabIndex = 0
        Me.label1.Text = "From Index:"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(56, 128)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(80, 23)
        Me.btOK.TabIndex = 1
        Me.btOK.Text = "OK"
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(168, 128)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(80, 23)
        Me.btCancel.TabIndex = 2
        Me.btCancel.Text = "Cancel"
        '
        'frmEditData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(302, 167)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Data Row(s)"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Idx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Idx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
