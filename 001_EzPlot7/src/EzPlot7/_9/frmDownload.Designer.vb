Option Strict Off
Option Explicit On
Namespace EzPlot7._9
Partial Public Class frmDownload
	Inherits System.Windows.Forms.Form
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents lbl_str5 As System.Windows.Forms.Label
    Public WithEvents lbl_str4 As System.Windows.Forms.Label
    Public WithEvents lbl_str3 As System.Windows.Forms.Label
    Public WithEvents lbl_str2 As System.Windows.Forms.Label
    Public WithEvents lbl_str1 As System.Windows.Forms.Label
    Public WithEvents lbl_str6 As System.Windows.Forms.Label
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdAll As System.Windows.Forms.Button
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Friend WithEvents label2 As System.Windows.Forms.Label
    Public WithEvents cmdback As System.Windows.Forms.Button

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
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDownload))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Frame1 = New System.Windows.Forms.Panel
        Me.cmdAll = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdStart = New System.Windows.Forms.Button
        Me.lbl_str5 = New System.Windows.Forms.Label
        Me.lbl_str4 = New System.Windows.Forms.Label
        Me.lbl_str3 = New System.Windows.Forms.Label
        Me.lbl_str2 = New System.Windows.Forms.Label
        Me.lbl_str1 = New System.Windows.Forms.Label
        Me.lbl_str6 = New System.Windows.Forms.Label
        Me._Label2_0 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.lblFolder = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdback = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(664, 392)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.cmdNew)
        Me.Frame1.Controls.Add(Me.cmdAll)
        Me.Frame1.Controls.Add(Me.cmdStart)
        Me.Frame1.Controls.Add(Me.lbl_str5)
        Me.Frame1.Controls.Add(Me.lbl_str4)
        Me.Frame1.Controls.Add(Me.lbl_str3)
        Me.Frame1.Controls.Add(Me.lbl_str2)
        Me.Frame1.Controls.Add(Me.lbl_str1)
        Me.Frame1.Controls.Add(Me.lbl_str6)
        Me.Frame1.Controls.Add(Me._Label2_0)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame1.Location = New System.Drawing.Point(288, 38)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(368, 186)
        Me.Frame1.TabIndex = 6
        Me.Frame1.Text = "Panel1"
        '
        'cmdAll
        '
        Me.cmdAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAll.Location = New System.Drawing.Point(128, 120)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAll.Size = New System.Drawing.Size(112, 25)
        Me.cmdAll.TabIndex = 12
        Me.cmdAll.Text = "Dump ALL"
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(128, 80)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(112, 25)
        Me.cmdNew.TabIndex = 11
        Me.cmdNew.Text = "Dump NEW"
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(152, 128)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(112, 31)
        Me.cmdStart.TabIndex = 9
        Me.cmdStart.Text = "Start"
        '
        'lbl_str5
        '
        Me.lbl_str5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str5.Location = New System.Drawing.Point(8, 160)
        Me.lbl_str5.Name = "lbl_str5"
        Me.lbl_str5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str5.Size = New System.Drawing.Size(369, 17)
        Me.lbl_str5.TabIndex = 8
        Me.lbl_str5.Text = "5. Wait 2 seconds, tap STEP on the EDM."
        '
        'lbl_str4
        '
        Me.lbl_str4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str4.Location = New System.Drawing.Point(8, 120)
        Me.lbl_str4.Name = "lbl_str4"
        Me.lbl_str4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str4.Size = New System.Drawing.Size(129, 17)
        Me.lbl_str4.TabIndex = 7
        Me.lbl_str4.Text = "4. Press this button:"
        '
        'lbl_str3
        '
        Me.lbl_str3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str3.Location = New System.Drawing.Point(8, 96)
        Me.lbl_str3.Name = "lbl_str3"
        Me.lbl_str3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str3.Size = New System.Drawing.Size(377, 17)
        Me.lbl_str3.TabIndex = 6
        Me.lbl_str3.Text = "3. Tap LF to select NEW data or ALL data."
        '
        'lbl_str2
        '
        Me.lbl_str2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str2.Location = New System.Drawing.Point(8, 72)
        Me.lbl_str2.Name = "lbl_str2"
        Me.lbl_str2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str2.Size = New System.Drawing.Size(369, 17)
        Me.lbl_str2.TabIndex = 5
        Me.lbl_str2.Text = "2. Tap STEP a number of times until you see Dump? N"
        '
        'lbl_str1
        '
        Me.lbl_str1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str1.Location = New System.Drawing.Point(8, 32)
        Me.lbl_str1.Name = "lbl_str1"
        Me.lbl_str1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str1.Size = New System.Drawing.Size(336, 40)
        Me.lbl_str1.TabIndex = 4
        Me.lbl_str1.Text = "1. On the EDM, hold both STEP and LF buttons for five seconds."
        '
        'lbl_str6
        '
        Me.lbl_str6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_str6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_str6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_str6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_str6.Location = New System.Drawing.Point(16, 40)
        Me.lbl_str6.Name = "lbl_str6"
        Me.lbl_str6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_str6.Size = New System.Drawing.Size(369, 17)
        Me.lbl_str6.TabIndex = 3
        Me.lbl_str6.Text = "Please click ""Dump NEW"" or ""Dump ALL"" button:"
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.Color.Transparent
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label2_0.Location = New System.Drawing.Point(8, 8)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(369, 17)
        Me._Label2_0.TabIndex = 2
        Me._Label2_0.Text = "Instructions:"
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.SaddleBrown
        Me.label2.Location = New System.Drawing.Point(208, 296)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(456, 32)
        Me.label2.TabIndex = 10
        Me.label2.Text = "If need to save data in another folder, please go back and use Browse button to s" & _
            "et a new folder. "
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFolder
        '
        Me.lblFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolder.ForeColor = System.Drawing.Color.Black
        Me.lblFolder.Location = New System.Drawing.Point(216, 264)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(424, 24)
        Me.lblFolder.TabIndex = 9
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label1.Location = New System.Drawing.Point(208, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Data will be saved in one of the subdirectories of the  folder:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdback
        '
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Location = New System.Drawing.Point(528, 336)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.Size = New System.Drawing.Size(121, 25)
        Me.cmdback.TabIndex = 7
        Me.cmdback.Text = "&Back"
        '
        'frmDownload
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(658, 391)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdback)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.lblFolder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 27)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDownload"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EzTrends"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
