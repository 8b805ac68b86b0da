Namespace EzTrends
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class SingleSim
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SingleSim))
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtRPM = New System.Windows.Forms.Label
        Me.lblRPM = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblCyl7 = New System.Windows.Forms.Label
        Me.lblCyl6 = New System.Windows.Forms.Label
        Me.lblCyl5 = New System.Windows.Forms.Label
        Me.lblCyl4 = New System.Windows.Forms.Label
        Me.lblCyl3 = New System.Windows.Forms.Label
        Me.lblCyl2 = New System.Windows.Forms.Label
        Me.lblCyl1 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Led5 = New GALDALOR.Instruments.LED.LED
        Me.ImageCollection1 = New GALDALOR.Instruments.Common.ImageCollection
        Me.Led7 = New GALDALOR.Instruments.LED.LED
        Me.Led6 = New GALDALOR.Instruments.LED.LED
        Me.Led4 = New GALDALOR.Instruments.LED.LED
        Me.Led3 = New GALDALOR.Instruments.LED.LED
        Me.Led2 = New GALDALOR.Instruments.LED.LED
        Me.Led1 = New GALDALOR.Instruments.LED.LED
        Me.txtCHT = New System.Windows.Forms.Label
        Me.txtEGT = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.btnBackward = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.btnRun = New System.Windows.Forms.CheckBox
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.btnNRM = New System.Windows.Forms.Button
        Me.gpSpeed = New System.Windows.Forms.GroupBox
        Me.gpMode = New System.Windows.Forms.GroupBox
        Me.gpAction = New System.Windows.Forms.GroupBox
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.Led5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpSpeed.SuspendLayout()
        Me.gpMode.SuspendLayout()
        Me.gpAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Controls.Add(Me.txtRPM)
        Me.Panel4.Controls.Add(Me.lblRPM)
        Me.Panel4.Controls.Add(Me.lblMode)
        Me.Panel4.Location = New System.Drawing.Point(70, 24)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(100, 20)
        Me.Panel4.TabIndex = 7
        '
        'txtRPM
        '
        ' AutoSize: Mono draws no text in a label whose font is taller than the label.
        Me.txtRPM.AutoSize = True
        Me.txtRPM.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPM.ForeColor = System.Drawing.Color.Gold
        Me.txtRPM.Location = New System.Drawing.Point(24, 0)
        Me.txtRPM.Name = "txtRPM"
        Me.txtRPM.Size = New System.Drawing.Size(52, 20)
        Me.txtRPM.TabIndex = 3
        Me.txtRPM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRPM
        '
        Me.lblRPM.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPM.ForeColor = System.Drawing.Color.Gold
        Me.lblRPM.Location = New System.Drawing.Point(78, 6)
        Me.lblRPM.Name = "lblRPM"
        Me.lblRPM.Size = New System.Drawing.Size(25, 12)
        Me.lblRPM.TabIndex = 2
        Me.lblRPM.Text = "RPM"
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Gold
        Me.lblMode.Location = New System.Drawing.Point(0, 6)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(30, 14)
        Me.lblMode.TabIndex = 1
        Me.lblMode.Text = "P"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.lblCyl7)
        Me.Panel5.Controls.Add(Me.lblCyl6)
        Me.Panel5.Controls.Add(Me.lblCyl5)
        Me.Panel5.Controls.Add(Me.lblCyl4)
        Me.Panel5.Controls.Add(Me.lblCyl3)
        Me.Panel5.Controls.Add(Me.lblCyl2)
        Me.Panel5.Controls.Add(Me.lblCyl1)
        Me.Panel5.Location = New System.Drawing.Point(56, 40)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(132, 19)
        Me.Panel5.TabIndex = 6
        '
        'lblCyl7
        '
        Me.lblCyl7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl7.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl7.Location = New System.Drawing.Point(110, 7)
        Me.lblCyl7.Name = "lblCyl7"
        Me.lblCyl7.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl7.TabIndex = 30
        Me.lblCyl7.Text = "T"
        Me.lblCyl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl6
        '
        Me.lblCyl6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl6.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl6.Location = New System.Drawing.Point(93, 7)
        Me.lblCyl6.Name = "lblCyl6"
        Me.lblCyl6.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl6.TabIndex = 29
        Me.lblCyl6.Text = "6"
        Me.lblCyl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl5
        '
        Me.lblCyl5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl5.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl5.Location = New System.Drawing.Point(76, 7)
        Me.lblCyl5.Name = "lblCyl5"
        Me.lblCyl5.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl5.TabIndex = 28
        Me.lblCyl5.Text = "5"
        Me.lblCyl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl4
        '
        Me.lblCyl4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl4.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl4.Location = New System.Drawing.Point(59, 7)
        Me.lblCyl4.Name = "lblCyl4"
        Me.lblCyl4.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl4.TabIndex = 27
        Me.lblCyl4.Text = "4"
        Me.lblCyl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl3
        '
        Me.lblCyl3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl3.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl3.Location = New System.Drawing.Point(42, 7)
        Me.lblCyl3.Name = "lblCyl3"
        Me.lblCyl3.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl3.TabIndex = 26
        Me.lblCyl3.Text = "3"
        Me.lblCyl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl2
        '
        Me.lblCyl2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl2.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl2.Location = New System.Drawing.Point(25, 7)
        Me.lblCyl2.Name = "lblCyl2"
        Me.lblCyl2.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl2.TabIndex = 25
        Me.lblCyl2.Text = "2"
        Me.lblCyl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCyl1
        '
        Me.lblCyl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCyl1.ForeColor = System.Drawing.Color.Gold
        Me.lblCyl1.Location = New System.Drawing.Point(8, 7)
        Me.lblCyl1.Name = "lblCyl1"
        Me.lblCyl1.Size = New System.Drawing.Size(9, 11)
        Me.lblCyl1.TabIndex = 24
        Me.lblCyl1.Text = "1"
        Me.lblCyl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlText
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Led5)
        Me.Panel6.Controls.Add(Me.Led7)
        Me.Panel6.Controls.Add(Me.Led6)
        Me.Panel6.Controls.Add(Me.Led4)
        Me.Panel6.Controls.Add(Me.Led3)
        Me.Panel6.Controls.Add(Me.Led2)
        Me.Panel6.Controls.Add(Me.Led1)
        Me.Panel6.Controls.Add(Me.txtCHT)
        Me.Panel6.Controls.Add(Me.txtEGT)
        Me.Panel6.Controls.Add(Me.Panel1)
        Me.Panel6.Location = New System.Drawing.Point(47, 60)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(147, 116)
        Me.Panel6.TabIndex = 5
        '
        'Led5
        '
        Me.Led5.BackColor = System.Drawing.Color.Black
        Me.Led5.Images = Me.ImageCollection1
        Me.Led5.Location = New System.Drawing.Point(82, 9)
        Me.Led5.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led5.Name = "Led5"
        Me.Led5.NumLeds = 19
        Me.Led5.Size = New System.Drawing.Size(15, 62)
        Me.Led5.Spacing = 1
        Me.Led5.TabIndex = 46
        Me.Led5.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led5.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led5.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led5.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'ImageCollection1
        '
        Me.ImageCollection1.DataStream = CType(resources.GetObject("ImageCollection1.DataStream"), GALDALOR.Instruments.Common.XMLDataType)
        '
        'Led7
        '
        Me.Led7.BackColor = System.Drawing.Color.Black
        Me.Led7.Images = Me.ImageCollection1
        Me.Led7.Location = New System.Drawing.Point(116, 9)
        Me.Led7.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led7.Name = "Led7"
        Me.Led7.NumLeds = 19
        Me.Led7.Size = New System.Drawing.Size(15, 62)
        Me.Led7.Spacing = 1
        Me.Led7.TabIndex = 45
        Me.Led7.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led7.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led7.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led7.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'Led6
        '
        Me.Led6.BackColor = System.Drawing.Color.Black
        Me.Led6.Images = Me.ImageCollection1
        Me.Led6.Location = New System.Drawing.Point(99, 9)
        Me.Led6.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led6.Name = "Led6"
        Me.Led6.NumLeds = 19
        Me.Led6.Size = New System.Drawing.Size(15, 62)
        Me.Led6.Spacing = 1
        Me.Led6.TabIndex = 44
        Me.Led6.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led6.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led6.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led6.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'Led4
        '
        Me.Led4.BackColor = System.Drawing.Color.Black
        Me.Led4.Images = Me.ImageCollection1
        Me.Led4.Location = New System.Drawing.Point(64, 9)
        Me.Led4.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led4.Name = "Led4"
        Me.Led4.NumLeds = 19
        Me.Led4.Size = New System.Drawing.Size(15, 62)
        Me.Led4.Spacing = 1
        Me.Led4.TabIndex = 42
        Me.Led4.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led4.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led4.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led4.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'Led3
        '
        Me.Led3.BackColor = System.Drawing.Color.Black
        Me.Led3.Images = Me.ImageCollection1
        Me.Led3.Location = New System.Drawing.Point(47, 9)
        Me.Led3.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led3.Name = "Led3"
        Me.Led3.NumLeds = 19
        Me.Led3.Size = New System.Drawing.Size(15, 62)
        Me.Led3.Spacing = 1
        Me.Led3.TabIndex = 41
        Me.Led3.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led3.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led3.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led3.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'Led2
        '
        Me.Led2.BackColor = System.Drawing.Color.Black
        Me.Led2.Images = Me.ImageCollection1
        Me.Led2.Location = New System.Drawing.Point(29, 9)
        Me.Led2.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led2.Name = "Led2"
        Me.Led2.NumLeds = 19
        Me.Led2.Size = New System.Drawing.Size(15, 62)
        Me.Led2.Spacing = 1
        Me.Led2.TabIndex = 40
        Me.Led2.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led2.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led2.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led2.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'Led1
        '
        Me.Led1.BackColor = System.Drawing.Color.Black
        Me.Led1.Images = Me.ImageCollection1
        Me.Led1.Location = New System.Drawing.Point(10, 9)
        Me.Led1.Mode = GALDALOR.Instruments.Common.LEDMode.Vertical_Up
        Me.Led1.Name = "Led1"
        Me.Led1.NumLeds = 19
        Me.Led1.Size = New System.Drawing.Size(15, 62)
        Me.Led1.Spacing = 1
        Me.Led1.TabIndex = 39
        Me.Led1.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led1.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, GALDALOR.Instruments.Common.LEDShapeStyle.Ellipse)
        Me.Led1.LEDs.UpdateItem(0, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(1, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(2, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(3, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(4, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(5, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(6, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(7, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(8, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(9, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(10, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(11, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(12, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(13, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(14, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(15, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(16, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(17, CType("Style1", Object))
        Me.Led1.LEDs.UpdateItem(18, CType("Style1", Object))
        '
        'txtCHT
        '
        Me.txtCHT.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCHT.ForeColor = System.Drawing.Color.Gold
        Me.txtCHT.Location = New System.Drawing.Point(72, 80)
        Me.txtCHT.Name = "txtCHT"
        Me.txtCHT.Size = New System.Drawing.Size(64, 32)
        Me.txtCHT.TabIndex = 37
        '
        'txtEGT
        '
        Me.txtEGT.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEGT.ForeColor = System.Drawing.Color.Gold
        Me.txtEGT.Location = New System.Drawing.Point(0, 80)
        Me.txtEGT.Name = "txtEGT"
        Me.txtEGT.Size = New System.Drawing.Size(72, 32)
        Me.txtEGT.TabIndex = 38
        Me.txtEGT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(10, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(140, 12)
        Me.Panel1.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gold
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.Gold
        Me.Label7.Location = New System.Drawing.Point(108, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(7, 7)
        Me.Label7.TabIndex = 39
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gold
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.Gold
        Me.Label6.Location = New System.Drawing.Point(91, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(7, 7)
        Me.Label6.TabIndex = 38
        Me.Label6.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gold
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.Gold
        Me.Label5.Location = New System.Drawing.Point(74, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(7, 7)
        Me.Label5.TabIndex = 37
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gold
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(57, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 7)
        Me.Label4.TabIndex = 36
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.Gold
        Me.Label3.Location = New System.Drawing.Point(40, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(7, 7)
        Me.Label3.TabIndex = 35
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gold
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Gold
        Me.Label2.Location = New System.Drawing.Point(23, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(7, 7)
        Me.Label2.TabIndex = 34
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gold
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Gold
        Me.Label1.Location = New System.Drawing.Point(6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(7, 7)
        Me.Label1.TabIndex = 33
        Me.Label1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(9, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(223, 230)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'Timer1
        '
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSpeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSpeed.Location = New System.Drawing.Point(190, 11)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(30, 12)
        Me.lblSpeed.TabIndex = 22
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSpeed, "Update/Per Second")
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(8, 11)
        Me.HScrollBar1.Maximum = 210
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(176, 12)
        Me.HScrollBar1.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.HScrollBar1, "Speed From Slower to Faster")
        Me.HScrollBar1.Value = 150
        '
        'btnBackward
        '
        Me.btnBackward.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackward.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackward.Location = New System.Drawing.Point(77, 12)
        Me.btnBackward.Name = "btnBackward"
        Me.btnBackward.Size = New System.Drawing.Size(36, 20)
        Me.btnBackward.TabIndex = 6
        Me.btnBackward.Text = "Step <"
        Me.ToolTip1.SetToolTip(Me.btnBackward, "Step Backward")
        Me.btnBackward.UseVisualStyleBackColor = False
        '
        'btnForward
        '
        Me.btnForward.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForward.Location = New System.Drawing.Point(113, 12)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(36, 20)
        Me.btnForward.TabIndex = 7
        Me.btnForward.Text = "Step >"
        Me.ToolTip1.SetToolTip(Me.btnForward, "Step Forward")
        '
        'btnRun
        '
        Me.btnRun.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnRun.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.Location = New System.Drawing.Point(3, 12)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(35, 20)
        Me.btnRun.TabIndex = 8
        Me.btnRun.Text = "Run"
        Me.btnRun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRun, "Run/Pause")
        '
        'btnStop
        '
        Me.btnStop.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(39, 12)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(35, 20)
        Me.btnStop.TabIndex = 9
        Me.btnStop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.btnStop, "Stop/Reset")
        '
        'btnP
        '
        Me.btnP.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnP.Location = New System.Drawing.Point(6, 12)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(32, 20)
        Me.btnP.TabIndex = 11
        Me.btnP.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btnP, "Percentage View")
        '
        'btnNRM
        '
        Me.btnNRM.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNRM.Location = New System.Drawing.Point(38, 12)
        Me.btnNRM.Name = "btnNRM"
        Me.btnNRM.Size = New System.Drawing.Size(32, 20)
        Me.btnNRM.TabIndex = 12
        Me.btnNRM.Text = "NRM"
        Me.ToolTip1.SetToolTip(Me.btnNRM, "NRM View")
        '
        'gpSpeed
        '
        Me.gpSpeed.Controls.Add(Me.lblSpeed)
        Me.gpSpeed.Controls.Add(Me.HScrollBar1)
        Me.gpSpeed.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpSpeed.ForeColor = System.Drawing.Color.Black
        Me.gpSpeed.Location = New System.Drawing.Point(6, 232)
        Me.gpSpeed.Name = "gpSpeed"
        Me.gpSpeed.Size = New System.Drawing.Size(232, 31)
        Me.gpSpeed.TabIndex = 27
        Me.gpSpeed.TabStop = False
        Me.gpSpeed.Text = "Speed"
        '
        'gpMode
        '
        Me.gpMode.Controls.Add(Me.btnNRM)
        Me.gpMode.Controls.Add(Me.btnP)
        Me.gpMode.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpMode.Location = New System.Drawing.Point(160, 262)
        Me.gpMode.Name = "gpMode"
        Me.gpMode.Size = New System.Drawing.Size(78, 38)
        Me.gpMode.TabIndex = 29
        Me.gpMode.TabStop = False
        Me.gpMode.Text = "Mode"
        '
        'gpAction
        '
        Me.gpAction.Controls.Add(Me.btnStop)
        Me.gpAction.Controls.Add(Me.btnRun)
        Me.gpAction.Controls.Add(Me.btnForward)
        Me.gpAction.Controls.Add(Me.btnBackward)
        Me.gpAction.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpAction.Location = New System.Drawing.Point(6, 262)
        Me.gpAction.Name = "gpAction"
        Me.gpAction.Size = New System.Drawing.Size(154, 38)
        Me.gpAction.TabIndex = 28
        Me.gpAction.TabStop = False
        Me.gpAction.Text = "Action "
        '
        'SingleSim
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(244, 301)
        Me.Controls.Add(Me.gpSpeed)
        Me.Controls.Add(Me.gpMode)
        Me.Controls.Add(Me.gpAction)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SingleSim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDM 700 Simulator"
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.Led5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpSpeed.ResumeLayout(False)
        Me.gpMode.ResumeLayout(False)
        Me.gpAction.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblCyl7 As System.Windows.Forms.Label
    Friend WithEvents lblCyl6 As System.Windows.Forms.Label
    Friend WithEvents lblCyl5 As System.Windows.Forms.Label
    Friend WithEvents lblCyl4 As System.Windows.Forms.Label
    Friend WithEvents lblCyl3 As System.Windows.Forms.Label
    Friend WithEvents lblCyl2 As System.Windows.Forms.Label
    Friend WithEvents lblCyl1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblRPM As System.Windows.Forms.Label
    Friend WithEvents gpSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents gpAction As System.Windows.Forms.GroupBox
    Friend WithEvents gpMode As System.Windows.Forms.GroupBox
    Friend WithEvents txtCHT As System.Windows.Forms.Label
    Friend WithEvents txtEGT As System.Windows.Forms.Label
    Friend WithEvents txtRPM As System.Windows.Forms.Label
    Friend ImageCollection1 As GALDALOR.Instruments.Common.ImageCollection
    Friend WithEvents btnBackward As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnRun As System.Windows.Forms.CheckBox
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents Led1 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led3 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led2 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led7 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led6 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led4 As GALDALOR.Instruments.LED.LED
    Friend WithEvents Led5 As GALDALOR.Instruments.LED.LED
    Friend WithEvents btnNRM As System.Windows.Forms.Button
End Class
End Namespace
