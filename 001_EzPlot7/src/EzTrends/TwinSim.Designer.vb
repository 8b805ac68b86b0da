Namespace EzTrends
Partial Class TwinSim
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents lblL As System.Windows.Forms.Label
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents plLeft As System.Windows.Forms.Panel
    Friend WithEvents plRight As System.Windows.Forms.Panel
    Friend WithEvents LCyl7 As System.Windows.Forms.Label
    Friend WithEvents LCyl6 As System.Windows.Forms.Label
    Friend WithEvents LCyl5 As System.Windows.Forms.Label
    Friend WithEvents LCyl4 As System.Windows.Forms.Label
    Friend WithEvents LCyl3 As System.Windows.Forms.Label
    Friend WithEvents LCyl2 As System.Windows.Forms.Label
    Friend WithEvents LCyl1 As System.Windows.Forms.Label
    Friend WithEvents Ldot6 As System.Windows.Forms.Label
    Friend WithEvents Ldot5 As System.Windows.Forms.Label
    Friend WithEvents Ldot4 As System.Windows.Forms.Label
    Friend WithEvents Ldot3 As System.Windows.Forms.Label
    Friend WithEvents LDot2 As System.Windows.Forms.Label
    Friend WithEvents Ldot1 As System.Windows.Forms.Label
    Friend WithEvents Ldot7 As System.Windows.Forms.Label
    Friend WithEvents RCyl7 As System.Windows.Forms.Label
    Friend WithEvents RCyl6 As System.Windows.Forms.Label
    Friend WithEvents RCyl5 As System.Windows.Forms.Label
    Friend WithEvents RCyl4 As System.Windows.Forms.Label
    Friend WithEvents RCyl3 As System.Windows.Forms.Label
    Friend WithEvents RCyl2 As System.Windows.Forms.Label
    Friend WithEvents RCyl1 As System.Windows.Forms.Label
    Friend WithEvents Rdot6 As System.Windows.Forms.Label
    Friend WithEvents Rdot5 As System.Windows.Forms.Label
    Friend WithEvents Rdot4 As System.Windows.Forms.Label
    Friend WithEvents Rdot3 As System.Windows.Forms.Label
    Friend WithEvents Rdot2 As System.Windows.Forms.Label
    Friend WithEvents Rdot1 As System.Windows.Forms.Label
    Friend WithEvents Rdot7 As System.Windows.Forms.Label
    Friend WithEvents lblEGT As System.Windows.Forms.Label
    Friend WithEvents lblCHT As System.Windows.Forms.Label
    Friend WithEvents LEGT As System.Windows.Forms.TextBox
    Friend WithEvents LCHT As System.Windows.Forms.TextBox
    Friend WithEvents RCHT As System.Windows.Forms.TextBox
    Friend WithEvents REGT As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents plLRMode As System.Windows.Forms.Panel
    Friend WithEvents plRdot As System.Windows.Forms.Panel
    Friend WithEvents plRCyl As System.Windows.Forms.Panel
    Friend WithEvents plLDot As System.Windows.Forms.Panel
    Friend WithEvents plLCyl As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gpSpeed As System.Windows.Forms.GroupBox
    Friend WithEvents gpAction As System.Windows.Forms.GroupBox
    Friend WithEvents gpMode As System.Windows.Forms.GroupBox
    Friend WithEvents ImageCollection1 As GALDALOR.Instruments.Common.ImageCollection
    Friend WithEvents btnBackward As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents btnNRM As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents LLed1 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed4 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed3 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed2 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed1 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed7 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed6 As GALDALOR.Instruments.LED.LED
    Friend WithEvents LLed5 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed4 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed3 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed2 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed7 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed6 As GALDALOR.Instruments.LED.LED
    Friend WithEvents RLed5 As GALDALOR.Instruments.LED.LED
    Friend WithEvents btnRun As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TwinSim))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.plLRMode = New System.Windows.Forms.Panel
        Me.lblR = New System.Windows.Forms.Label
        Me.lblL = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RCHT = New System.Windows.Forms.TextBox
        Me.REGT = New System.Windows.Forms.TextBox
        Me.LCHT = New System.Windows.Forms.TextBox
        Me.LEGT = New System.Windows.Forms.TextBox
        Me.lblCHT = New System.Windows.Forms.Label
        Me.lblEGT = New System.Windows.Forms.Label
        Me.plRight = New System.Windows.Forms.Panel
        Me.RLed7 = New GALDALOR.Instruments.LED.LED
        Me.ImageCollection1 = New GALDALOR.Instruments.Common.ImageCollection
        Me.RLed6 = New GALDALOR.Instruments.LED.LED
        Me.RLed5 = New GALDALOR.Instruments.LED.LED
        Me.RLed4 = New GALDALOR.Instruments.LED.LED
        Me.RLed3 = New GALDALOR.Instruments.LED.LED
        Me.RLed2 = New GALDALOR.Instruments.LED.LED
        Me.RLed1 = New GALDALOR.Instruments.LED.LED
        Me.plRdot = New System.Windows.Forms.Panel
        Me.Rdot6 = New System.Windows.Forms.Label
        Me.Rdot5 = New System.Windows.Forms.Label
        Me.Rdot4 = New System.Windows.Forms.Label
        Me.Rdot3 = New System.Windows.Forms.Label
        Me.Rdot2 = New System.Windows.Forms.Label
        Me.Rdot1 = New System.Windows.Forms.Label
        Me.Rdot7 = New System.Windows.Forms.Label
        Me.plRCyl = New System.Windows.Forms.Panel
        Me.RCyl7 = New System.Windows.Forms.Label
        Me.RCyl6 = New System.Windows.Forms.Label
        Me.RCyl5 = New System.Windows.Forms.Label
        Me.RCyl4 = New System.Windows.Forms.Label
        Me.RCyl3 = New System.Windows.Forms.Label
        Me.RCyl2 = New System.Windows.Forms.Label
        Me.RCyl1 = New System.Windows.Forms.Label
        Me.plLeft = New System.Windows.Forms.Panel
        Me.LLed7 = New GALDALOR.Instruments.LED.LED
        Me.LLed6 = New GALDALOR.Instruments.LED.LED
        Me.LLed5 = New GALDALOR.Instruments.LED.LED
        Me.LLed4 = New GALDALOR.Instruments.LED.LED
        Me.LLed3 = New GALDALOR.Instruments.LED.LED
        Me.LLed2 = New GALDALOR.Instruments.LED.LED
        Me.LLed1 = New GALDALOR.Instruments.LED.LED
        Me.plLDot = New System.Windows.Forms.Panel
        Me.Ldot6 = New System.Windows.Forms.Label
        Me.Ldot5 = New System.Windows.Forms.Label
        Me.Ldot4 = New System.Windows.Forms.Label
        Me.Ldot3 = New System.Windows.Forms.Label
        Me.LDot2 = New System.Windows.Forms.Label
        Me.Ldot1 = New System.Windows.Forms.Label
        Me.Ldot7 = New System.Windows.Forms.Label
        Me.plLCyl = New System.Windows.Forms.Panel
        Me.LCyl7 = New System.Windows.Forms.Label
        Me.LCyl6 = New System.Windows.Forms.Label
        Me.LCyl5 = New System.Windows.Forms.Label
        Me.LCyl4 = New System.Windows.Forms.Label
        Me.LCyl3 = New System.Windows.Forms.Label
        Me.LCyl2 = New System.Windows.Forms.Label
        Me.LCyl1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gpSpeed = New System.Windows.Forms.GroupBox
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.lblSpeed = New System.Windows.Forms.Label
        Me.gpAction = New System.Windows.Forms.GroupBox
        Me.btnRun = New System.Windows.Forms.CheckBox
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.btnBackward = New System.Windows.Forms.Button
        Me.gpMode = New System.Windows.Forms.GroupBox
        Me.btnNRM = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.plLRMode.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.plRight.SuspendLayout()
        CType(Me.RLed7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RLed1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plRdot.SuspendLayout()
        Me.plRCyl.SuspendLayout()
        Me.plLeft.SuspendLayout()
        CType(Me.LLed7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLed1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plLDot.SuspendLayout()
        Me.plLCyl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpSpeed.SuspendLayout()
        Me.gpAction.SuspendLayout()
        Me.gpMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.plLRMode)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(225, 214)
        Me.Panel1.TabIndex = 0
        '
        'plLRMode
        '
        Me.plLRMode.BackColor = System.Drawing.SystemColors.ControlText
        Me.plLRMode.Controls.Add(Me.lblR)
        Me.plLRMode.Controls.Add(Me.lblL)
        Me.plLRMode.Controls.Add(Me.lblMode)
        Me.plLRMode.Location = New System.Drawing.Point(48, 28)
        Me.plLRMode.Name = "plLRMode"
        Me.plLRMode.Size = New System.Drawing.Size(120, 16)
        Me.plLRMode.TabIndex = 2
        '
        'lblR
        '
        Me.lblR.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.ForeColor = System.Drawing.Color.Gold
        Me.lblR.Location = New System.Drawing.Point(72, 0)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(15, 23)
        Me.lblR.TabIndex = 2
        Me.lblR.Text = "R"
        Me.lblR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblL
        '
        Me.lblL.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL.ForeColor = System.Drawing.Color.Gold
        Me.lblL.Location = New System.Drawing.Point(47, 0)
        Me.lblL.Name = "lblL"
        Me.lblL.Size = New System.Drawing.Size(15, 23)
        Me.lblL.TabIndex = 1
        Me.lblL.Text = "L"
        Me.lblL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.SystemColors.ControlText
        Me.lblMode.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Gold
        Me.lblMode.Location = New System.Drawing.Point(94, 0)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(30, 23)
        Me.lblMode.TabIndex = 0
        Me.lblMode.Text = "NRM"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.RCHT)
        Me.Panel2.Controls.Add(Me.REGT)
        Me.Panel2.Controls.Add(Me.LCHT)
        Me.Panel2.Controls.Add(Me.LEGT)
        Me.Panel2.Controls.Add(Me.lblCHT)
        Me.Panel2.Controls.Add(Me.lblEGT)
        Me.Panel2.Controls.Add(Me.plRight)
        Me.Panel2.Controls.Add(Me.plLeft)
        Me.Panel2.Location = New System.Drawing.Point(32, 46)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(159, 130)
        Me.Panel2.TabIndex = 1
        '
        'RCHT
        '
        Me.RCHT.BackColor = System.Drawing.Color.Black
        Me.RCHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RCHT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCHT.ForeColor = System.Drawing.Color.Gold
        Me.RCHT.Location = New System.Drawing.Point(96, 104)
        Me.RCHT.Name = "RCHT"
        Me.RCHT.Size = New System.Drawing.Size(50, 22)
        Me.RCHT.TabIndex = 7
        Me.RCHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'REGT
        '
        Me.REGT.BackColor = System.Drawing.Color.Black
        Me.REGT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.REGT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.REGT.ForeColor = System.Drawing.Color.Gold
        Me.REGT.Location = New System.Drawing.Point(96, 80)
        Me.REGT.Name = "REGT"
        Me.REGT.Size = New System.Drawing.Size(50, 22)
        Me.REGT.TabIndex = 6
        Me.REGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LCHT
        '
        Me.LCHT.BackColor = System.Drawing.Color.Black
        Me.LCHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LCHT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHT.ForeColor = System.Drawing.Color.Gold
        Me.LCHT.Location = New System.Drawing.Point(8, 104)
        Me.LCHT.Name = "LCHT"
        Me.LCHT.Size = New System.Drawing.Size(50, 22)
        Me.LCHT.TabIndex = 5
        Me.LCHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LEGT
        '
        Me.LEGT.BackColor = System.Drawing.Color.Black
        Me.LEGT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LEGT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEGT.ForeColor = System.Drawing.Color.Gold
        Me.LEGT.Location = New System.Drawing.Point(8, 80)
        Me.LEGT.Name = "LEGT"
        Me.LEGT.Size = New System.Drawing.Size(50, 22)
        Me.LEGT.TabIndex = 4
        Me.LEGT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCHT
        '
        Me.lblCHT.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCHT.ForeColor = System.Drawing.Color.Gold
        Me.lblCHT.Location = New System.Drawing.Point(64, 108)
        Me.lblCHT.Name = "lblCHT"
        Me.lblCHT.Size = New System.Drawing.Size(32, 16)
        Me.lblCHT.TabIndex = 3
        Me.lblCHT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEGT
        '
        Me.lblEGT.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEGT.ForeColor = System.Drawing.Color.Gold
        Me.lblEGT.Location = New System.Drawing.Point(64, 84)
        Me.lblEGT.Name = "lblEGT"
        Me.lblEGT.Size = New System.Drawing.Size(32, 16)
        Me.lblEGT.TabIndex = 2
        Me.lblEGT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'plRight
        '
        Me.plRight.BackColor = System.Drawing.Color.Black
        Me.plRight.Controls.Add(Me.RLed7)
        Me.plRight.Controls.Add(Me.RLed6)
        Me.plRight.Controls.Add(Me.RLed5)
        Me.plRight.Controls.Add(Me.RLed4)
        Me.plRight.Controls.Add(Me.RLed3)
        Me.plRight.Controls.Add(Me.RLed2)
        Me.plRight.Controls.Add(Me.RLed1)
        Me.plRight.Controls.Add(Me.plRdot)
        Me.plRight.Controls.Add(Me.plRCyl)
        Me.plRight.Location = New System.Drawing.Point(78, 0)
        Me.plRight.Name = "plRight"
        Me.plRight.Size = New System.Drawing.Size(100, 80)
        Me.plRight.TabIndex = 1
        '
        'RLed7
        '
        Me.RLed7.BackColor = System.Drawing.Color.Black
        Me.RLed7.BorderWidth = 1
        Me.RLed7.Images = Me.ImageCollection1
        Me.RLed7.Location = New System.Drawing.Point(62, 22)
        Me.RLed7.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed7.Name = "RLed7"
        Me.RLed7.NumLeds = 19
        Me.RLed7.Size = New System.Drawing.Size(9, 67)
        Me.RLed7.Spacing = 1
        Me.RLed7.TabIndex = 43
        Me.RLed7.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed7.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed7.LEDs.UpdateItem(0, "Style1")
        Me.RLed7.LEDs.UpdateItem(1, "Style1")
        Me.RLed7.LEDs.UpdateItem(2, "Style1")
        Me.RLed7.LEDs.UpdateItem(3, "Style1")
        Me.RLed7.LEDs.UpdateItem(4, "Style1")
        Me.RLed7.LEDs.UpdateItem(5, "Style1")
        Me.RLed7.LEDs.UpdateItem(6, "Style1")
        Me.RLed7.LEDs.UpdateItem(7, "Style1")
        Me.RLed7.LEDs.UpdateItem(8, "Style1")
        Me.RLed7.LEDs.UpdateItem(9, "Style1")
        Me.RLed7.LEDs.UpdateItem(10, "Style1")
        Me.RLed7.LEDs.UpdateItem(11, "Style1")
        Me.RLed7.LEDs.UpdateItem(12, "Style1")
        Me.RLed7.LEDs.UpdateItem(13, "Style1")
        Me.RLed7.LEDs.UpdateItem(14, "Style1")
        Me.RLed7.LEDs.UpdateItem(15, "Style1")
        Me.RLed7.LEDs.UpdateItem(16, "Style1")
        Me.RLed7.LEDs.UpdateItem(17, "Style1")
        Me.RLed7.LEDs.UpdateItem(18, "Style1")
        '
        'ImageCollection1
        '
        Me.ImageCollection1.DataStream = CType(resources.GetObject("ImageCollection1.DataStream"), GALDALOR.Instruments.Common.XMLDataType)
        '
        'RLed6
        '
        Me.RLed6.BackColor = System.Drawing.Color.Black
        Me.RLed6.BorderWidth = 1
        Me.RLed6.Images = Me.ImageCollection1
        Me.RLed6.Location = New System.Drawing.Point(52, 22)
        Me.RLed6.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed6.Name = "RLed6"
        Me.RLed6.NumLeds = 19
        Me.RLed6.Size = New System.Drawing.Size(9, 67)
        Me.RLed6.Spacing = 1
        Me.RLed6.TabIndex = 42
        Me.RLed6.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed6.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed6.LEDs.UpdateItem(0, "Style1")
        Me.RLed6.LEDs.UpdateItem(1, "Style1")
        Me.RLed6.LEDs.UpdateItem(2, "Style1")
        Me.RLed6.LEDs.UpdateItem(3, "Style1")
        Me.RLed6.LEDs.UpdateItem(4, "Style1")
        Me.RLed6.LEDs.UpdateItem(5, "Style1")
        Me.RLed6.LEDs.UpdateItem(6, "Style1")
        Me.RLed6.LEDs.UpdateItem(7, "Style1")
        Me.RLed6.LEDs.UpdateItem(8, "Style1")
        Me.RLed6.LEDs.UpdateItem(9, "Style1")
        Me.RLed6.LEDs.UpdateItem(10, "Style1")
        Me.RLed6.LEDs.UpdateItem(11, "Style1")
        Me.RLed6.LEDs.UpdateItem(12, "Style1")
        Me.RLed6.LEDs.UpdateItem(13, "Style1")
        Me.RLed6.LEDs.UpdateItem(14, "Style1")
        Me.RLed6.LEDs.UpdateItem(15, "Style1")
        Me.RLed6.LEDs.UpdateItem(16, "Style1")
        Me.RLed6.LEDs.UpdateItem(17, "Style1")
        Me.RLed6.LEDs.UpdateItem(18, "Style1")
        '
        'RLed5
        '
        Me.RLed5.BackColor = System.Drawing.Color.Black
        Me.RLed5.BorderWidth = 1
        Me.RLed5.Images = Me.ImageCollection1
        Me.RLed5.Location = New System.Drawing.Point(42, 22)
        Me.RLed5.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed5.Name = "RLed5"
        Me.RLed5.NumLeds = 19
        Me.RLed5.Size = New System.Drawing.Size(9, 67)
        Me.RLed5.Spacing = 1
        Me.RLed5.TabIndex = 41
        Me.RLed5.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed5.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed5.LEDs.UpdateItem(0, "Style1")
        Me.RLed5.LEDs.UpdateItem(1, "Style1")
        Me.RLed5.LEDs.UpdateItem(2, "Style1")
        Me.RLed5.LEDs.UpdateItem(3, "Style1")
        Me.RLed5.LEDs.UpdateItem(4, "Style1")
        Me.RLed5.LEDs.UpdateItem(5, "Style1")
        Me.RLed5.LEDs.UpdateItem(6, "Style1")
        Me.RLed5.LEDs.UpdateItem(7, "Style1")
        Me.RLed5.LEDs.UpdateItem(8, "Style1")
        Me.RLed5.LEDs.UpdateItem(9, "Style1")
        Me.RLed5.LEDs.UpdateItem(10, "Style1")
        Me.RLed5.LEDs.UpdateItem(11, "Style1")
        Me.RLed5.LEDs.UpdateItem(12, "Style1")
        Me.RLed5.LEDs.UpdateItem(13, "Style1")
        Me.RLed5.LEDs.UpdateItem(14, "Style1")
        Me.RLed5.LEDs.UpdateItem(15, "Style1")
        Me.RLed5.LEDs.UpdateItem(16, "Style1")
        Me.RLed5.LEDs.UpdateItem(17, "Style1")
        Me.RLed5.LEDs.UpdateItem(18, "Style1")
        '
        'RLed4
        '
        Me.RLed4.BackColor = System.Drawing.Color.Black
        Me.RLed4.BorderWidth = 1
        Me.RLed4.Images = Me.ImageCollection1
        Me.RLed4.Location = New System.Drawing.Point(32, 22)
        Me.RLed4.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed4.Name = "RLed4"
        Me.RLed4.NumLeds = 19
        Me.RLed4.Size = New System.Drawing.Size(9, 67)
        Me.RLed4.Spacing = 1
        Me.RLed4.TabIndex = 40
        Me.RLed4.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed4.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed4.LEDs.UpdateItem(0, "Style1")
        Me.RLed4.LEDs.UpdateItem(1, "Style1")
        Me.RLed4.LEDs.UpdateItem(2, "Style1")
        Me.RLed4.LEDs.UpdateItem(3, "Style1")
        Me.RLed4.LEDs.UpdateItem(4, "Style1")
        Me.RLed4.LEDs.UpdateItem(5, "Style1")
        Me.RLed4.LEDs.UpdateItem(6, "Style1")
        Me.RLed4.LEDs.UpdateItem(7, "Style1")
        Me.RLed4.LEDs.UpdateItem(8, "Style1")
        Me.RLed4.LEDs.UpdateItem(9, "Style1")
        Me.RLed4.LEDs.UpdateItem(10, "Style1")
        Me.RLed4.LEDs.UpdateItem(11, "Style1")
        Me.RLed4.LEDs.UpdateItem(12, "Style1")
        Me.RLed4.LEDs.UpdateItem(13, "Style1")
        Me.RLed4.LEDs.UpdateItem(14, "Style1")
        Me.RLed4.LEDs.UpdateItem(15, "Style1")
        Me.RLed4.LEDs.UpdateItem(16, "Style1")
        Me.RLed4.LEDs.UpdateItem(17, "Style1")
        Me.RLed4.LEDs.UpdateItem(18, "Style1")
        '
        'RLed3
        '
        Me.RLed3.BackColor = System.Drawing.Color.Black
        Me.RLed3.BorderWidth = 1
        Me.RLed3.Images = Me.ImageCollection1
        Me.RLed3.Location = New System.Drawing.Point(22, 22)
        Me.RLed3.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed3.Name = "RLed3"
        Me.RLed3.NumLeds = 19
        Me.RLed3.Size = New System.Drawing.Size(9, 67)
        Me.RLed3.Spacing = 1
        Me.RLed3.TabIndex = 39
        Me.RLed3.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed3.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed3.LEDs.UpdateItem(0, "Style1")
        Me.RLed3.LEDs.UpdateItem(1, "Style1")
        Me.RLed3.LEDs.UpdateItem(2, "Style1")
        Me.RLed3.LEDs.UpdateItem(3, "Style1")
        Me.RLed3.LEDs.UpdateItem(4, "Style1")
        Me.RLed3.LEDs.UpdateItem(5, "Style1")
        Me.RLed3.LEDs.UpdateItem(6, "Style1")
        Me.RLed3.LEDs.UpdateItem(7, "Style1")
        Me.RLed3.LEDs.UpdateItem(8, "Style1")
        Me.RLed3.LEDs.UpdateItem(9, "Style1")
        Me.RLed3.LEDs.UpdateItem(10, "Style1")
        Me.RLed3.LEDs.UpdateItem(11, "Style1")
        Me.RLed3.LEDs.UpdateItem(12, "Style1")
        Me.RLed3.LEDs.UpdateItem(13, "Style1")
        Me.RLed3.LEDs.UpdateItem(14, "Style1")
        Me.RLed3.LEDs.UpdateItem(15, "Style1")
        Me.RLed3.LEDs.UpdateItem(16, "Style1")
        Me.RLed3.LEDs.UpdateItem(17, "Style1")
        Me.RLed3.LEDs.UpdateItem(18, "Style1")
        '
        'RLed2
        '
        Me.RLed2.BackColor = System.Drawing.Color.Black
        Me.RLed2.BorderWidth = 1
        Me.RLed2.Images = Me.ImageCollection1
        Me.RLed2.Location = New System.Drawing.Point(12, 22)
        Me.RLed2.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed2.Name = "RLed2"
        Me.RLed2.NumLeds = 19
        Me.RLed2.Size = New System.Drawing.Size(9, 67)
        Me.RLed2.Spacing = 1
        Me.RLed2.TabIndex = 38
        Me.RLed2.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed2.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed2.LEDs.UpdateItem(0, "Style1")
        Me.RLed2.LEDs.UpdateItem(1, "Style1")
        Me.RLed2.LEDs.UpdateItem(2, "Style1")
        Me.RLed2.LEDs.UpdateItem(3, "Style1")
        Me.RLed2.LEDs.UpdateItem(4, "Style1")
        Me.RLed2.LEDs.UpdateItem(5, "Style1")
        Me.RLed2.LEDs.UpdateItem(6, "Style1")
        Me.RLed2.LEDs.UpdateItem(7, "Style1")
        Me.RLed2.LEDs.UpdateItem(8, "Style1")
        Me.RLed2.LEDs.UpdateItem(9, "Style1")
        Me.RLed2.LEDs.UpdateItem(10, "Style1")
        Me.RLed2.LEDs.UpdateItem(11, "Style1")
        Me.RLed2.LEDs.UpdateItem(12, "Style1")
        Me.RLed2.LEDs.UpdateItem(13, "Style1")
        Me.RLed2.LEDs.UpdateItem(14, "Style1")
        Me.RLed2.LEDs.UpdateItem(15, "Style1")
        Me.RLed2.LEDs.UpdateItem(16, "Style1")
        Me.RLed2.LEDs.UpdateItem(17, "Style1")
        Me.RLed2.LEDs.UpdateItem(18, "Style1")
        '
        'RLed1
        '
        Me.RLed1.BackColor = System.Drawing.Color.Black
        Me.RLed1.BorderWidth = 1
        Me.RLed1.Images = Me.ImageCollection1
        Me.RLed1.Location = New System.Drawing.Point(2, 22)
        Me.RLed1.Mode = CType(1, GALDALOR.Instruments.Common.LEDMode)
        Me.RLed1.Name = "RLed1"
        Me.RLed1.NumLeds = 19
        Me.RLed1.Size = New System.Drawing.Size(9, 67)
        Me.RLed1.Spacing = 1
        Me.RLed1.TabIndex = 37
        Me.RLed1.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed1.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.RLed1.LEDs.UpdateItem(0, "Style1")
        Me.RLed1.LEDs.UpdateItem(1, "Style1")
        Me.RLed1.LEDs.UpdateItem(2, "Style1")
        Me.RLed1.LEDs.UpdateItem(3, "Style1")
        Me.RLed1.LEDs.UpdateItem(4, "Style1")
        Me.RLed1.LEDs.UpdateItem(5, "Style1")
        Me.RLed1.LEDs.UpdateItem(6, "Style1")
        Me.RLed1.LEDs.UpdateItem(7, "Style1")
        Me.RLed1.LEDs.UpdateItem(8, "Style1")
        Me.RLed1.LEDs.UpdateItem(9, "Style1")
        Me.RLed1.LEDs.UpdateItem(10, "Style1")
        Me.RLed1.LEDs.UpdateItem(11, "Style1")
        Me.RLed1.LEDs.UpdateItem(12, "Style1")
        Me.RLed1.LEDs.UpdateItem(13, "Style1")
        Me.RLed1.LEDs.UpdateItem(14, "Style1")
        Me.RLed1.LEDs.UpdateItem(15, "Style1")
        Me.RLed1.LEDs.UpdateItem(16, "Style1")
        Me.RLed1.LEDs.UpdateItem(17, "Style1")
        Me.RLed1.LEDs.UpdateItem(18, "Style1")
        '
        'plRdot
        '
        Me.plRdot.BackColor = System.Drawing.Color.Black
        Me.plRdot.Controls.Add(Me.Rdot6)
        Me.plRdot.Controls.Add(Me.Rdot5)
        Me.plRdot.Controls.Add(Me.Rdot4)
        Me.plRdot.Controls.Add(Me.Rdot3)
        Me.plRdot.Controls.Add(Me.Rdot2)
        Me.plRdot.Controls.Add(Me.Rdot1)
        Me.plRdot.Controls.Add(Me.Rdot7)
        Me.plRdot.Location = New System.Drawing.Point(1, 10)
        Me.plRdot.Name = "plRdot"
        Me.plRdot.Size = New System.Drawing.Size(70, 12)
        Me.plRdot.TabIndex = 36
        '
        'Rdot6
        '
        Me.Rdot6.BackColor = System.Drawing.Color.Gold
        Me.Rdot6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot6.ForeColor = System.Drawing.Color.Gold
        Me.Rdot6.Location = New System.Drawing.Point(55, 5)
        Me.Rdot6.Name = "Rdot6"
        Me.Rdot6.Size = New System.Drawing.Size(6, 6)
        Me.Rdot6.TabIndex = 46
        Me.Rdot6.Visible = False
        '
        'Rdot5
        '
        Me.Rdot5.BackColor = System.Drawing.Color.Gold
        Me.Rdot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot5.ForeColor = System.Drawing.Color.Gold
        Me.Rdot5.Location = New System.Drawing.Point(45, 5)
        Me.Rdot5.Name = "Rdot5"
        Me.Rdot5.Size = New System.Drawing.Size(6, 6)
        Me.Rdot5.TabIndex = 45
        Me.Rdot5.Visible = False
        '
        'Rdot4
        '
        Me.Rdot4.BackColor = System.Drawing.Color.Gold
        Me.Rdot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot4.ForeColor = System.Drawing.Color.Gold
        Me.Rdot4.Location = New System.Drawing.Point(35, 5)
        Me.Rdot4.Name = "Rdot4"
        Me.Rdot4.Size = New System.Drawing.Size(6, 6)
        Me.Rdot4.TabIndex = 44
        Me.Rdot4.Visible = False
        '
        'Rdot3
        '
        Me.Rdot3.BackColor = System.Drawing.Color.Gold
        Me.Rdot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot3.ForeColor = System.Drawing.Color.Gold
        Me.Rdot3.Location = New System.Drawing.Point(25, 5)
        Me.Rdot3.Name = "Rdot3"
        Me.Rdot3.Size = New System.Drawing.Size(6, 6)
        Me.Rdot3.TabIndex = 43
        Me.Rdot3.Visible = False
        '
        'Rdot2
        '
        Me.Rdot2.BackColor = System.Drawing.Color.Gold
        Me.Rdot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot2.ForeColor = System.Drawing.Color.Gold
        Me.Rdot2.Location = New System.Drawing.Point(15, 5)
        Me.Rdot2.Name = "Rdot2"
        Me.Rdot2.Size = New System.Drawing.Size(6, 6)
        Me.Rdot2.TabIndex = 42
        Me.Rdot2.Visible = False
        '
        'Rdot1
        '
        Me.Rdot1.BackColor = System.Drawing.Color.Gold
        Me.Rdot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot1.ForeColor = System.Drawing.Color.Gold
        Me.Rdot1.Location = New System.Drawing.Point(5, 5)
        Me.Rdot1.Name = "Rdot1"
        Me.Rdot1.Size = New System.Drawing.Size(6, 6)
        Me.Rdot1.TabIndex = 41
        Me.Rdot1.Visible = False
        '
        'Rdot7
        '
        Me.Rdot7.BackColor = System.Drawing.Color.Gold
        Me.Rdot7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rdot7.ForeColor = System.Drawing.Color.Gold
        Me.Rdot7.Location = New System.Drawing.Point(65, 5)
        Me.Rdot7.Name = "Rdot7"
        Me.Rdot7.Size = New System.Drawing.Size(6, 6)
        Me.Rdot7.TabIndex = 40
        Me.Rdot7.Visible = False
        '
        'plRCyl
        '
        Me.plRCyl.BackColor = System.Drawing.Color.Black
        Me.plRCyl.Controls.Add(Me.RCyl7)
        Me.plRCyl.Controls.Add(Me.RCyl6)
        Me.plRCyl.Controls.Add(Me.RCyl5)
        Me.plRCyl.Controls.Add(Me.RCyl4)
        Me.plRCyl.Controls.Add(Me.RCyl3)
        Me.plRCyl.Controls.Add(Me.RCyl2)
        Me.plRCyl.Controls.Add(Me.RCyl1)
        Me.plRCyl.Location = New System.Drawing.Point(0, 0)
        Me.plRCyl.Name = "plRCyl"
        Me.plRCyl.Size = New System.Drawing.Size(80, 12)
        Me.plRCyl.TabIndex = 35
        '
        'RCyl7
        '
        Me.RCyl7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl7.ForeColor = System.Drawing.Color.Gold
        Me.RCyl7.Location = New System.Drawing.Point(65, 1)
        Me.RCyl7.Name = "RCyl7"
        Me.RCyl7.Size = New System.Drawing.Size(9, 10)
        Me.RCyl7.TabIndex = 30
        Me.RCyl7.Text = "T"
        Me.RCyl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl6
        '
        Me.RCyl6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl6.ForeColor = System.Drawing.Color.Gold
        Me.RCyl6.Location = New System.Drawing.Point(55, 1)
        Me.RCyl6.Name = "RCyl6"
        Me.RCyl6.Size = New System.Drawing.Size(9, 10)
        Me.RCyl6.TabIndex = 29
        Me.RCyl6.Text = "6"
        Me.RCyl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl5
        '
        Me.RCyl5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl5.ForeColor = System.Drawing.Color.Gold
        Me.RCyl5.Location = New System.Drawing.Point(45, 1)
        Me.RCyl5.Name = "RCyl5"
        Me.RCyl5.Size = New System.Drawing.Size(9, 10)
        Me.RCyl5.TabIndex = 28
        Me.RCyl5.Text = "5"
        Me.RCyl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl4
        '
        Me.RCyl4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl4.ForeColor = System.Drawing.Color.Gold
        Me.RCyl4.Location = New System.Drawing.Point(35, 1)
        Me.RCyl4.Name = "RCyl4"
        Me.RCyl4.Size = New System.Drawing.Size(9, 10)
        Me.RCyl4.TabIndex = 27
        Me.RCyl4.Text = "4"
        Me.RCyl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl3
        '
        Me.RCyl3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl3.ForeColor = System.Drawing.Color.Gold
        Me.RCyl3.Location = New System.Drawing.Point(25, 1)
        Me.RCyl3.Name = "RCyl3"
        Me.RCyl3.Size = New System.Drawing.Size(9, 10)
        Me.RCyl3.TabIndex = 26
        Me.RCyl3.Text = "3"
        Me.RCyl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl2
        '
        Me.RCyl2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl2.ForeColor = System.Drawing.Color.Gold
        Me.RCyl2.Location = New System.Drawing.Point(15, 1)
        Me.RCyl2.Name = "RCyl2"
        Me.RCyl2.Size = New System.Drawing.Size(9, 10)
        Me.RCyl2.TabIndex = 25
        Me.RCyl2.Text = "2"
        Me.RCyl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RCyl1
        '
        Me.RCyl1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCyl1.ForeColor = System.Drawing.Color.Gold
        Me.RCyl1.Location = New System.Drawing.Point(5, 1)
        Me.RCyl1.Name = "RCyl1"
        Me.RCyl1.Size = New System.Drawing.Size(9, 10)
        Me.RCyl1.TabIndex = 24
        Me.RCyl1.Text = "1"
        Me.RCyl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'plLeft
        '
        Me.plLeft.BackColor = System.Drawing.Color.Black
        Me.plLeft.Controls.Add(Me.LLed7)
        Me.plLeft.Controls.Add(Me.LLed6)
        Me.plLeft.Controls.Add(Me.LLed5)
        Me.plLeft.Controls.Add(Me.LLed4)
        Me.plLeft.Controls.Add(Me.LLed3)
        Me.plLeft.Controls.Add(Me.LLed2)
        Me.plLeft.Controls.Add(Me.LLed1)
        Me.plLeft.Controls.Add(Me.plLDot)
        Me.plLeft.Controls.Add(Me.plLCyl)
        Me.plLeft.Location = New System.Drawing.Point(1, 0)
        Me.plLeft.Name = "plLeft"
        Me.plLeft.Size = New System.Drawing.Size(78, 80)
        Me.plLeft.TabIndex = 0
        '
        'LLed7
        '
        Me.LLed7.BackColor = System.Drawing.Color.Black
        Me.LLed7.BorderWidth = 1
        Me.LLed7.Images = Me.ImageCollection1
        Me.LLed7.Location = New System.Drawing.Point(62, 22)
        Me.LLed7.Name = "LLed7"
        Me.LLed7.NumLeds = 19
        Me.LLed7.Size = New System.Drawing.Size(9, 67)
        Me.LLed7.Spacing = 1
        Me.LLed7.TabIndex = 41
        Me.LLed7.Value = 19
        Me.LLed7.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed7.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed7.LEDs.UpdateItem(0, "Style1")
        Me.LLed7.LEDs.UpdateItem(1, "Style1")
        Me.LLed7.LEDs.UpdateItem(2, "Style1")
        Me.LLed7.LEDs.UpdateItem(3, "Style1")
        Me.LLed7.LEDs.UpdateItem(4, "Style1")
        Me.LLed7.LEDs.UpdateItem(5, "Style1")
        Me.LLed7.LEDs.UpdateItem(6, "Style1")
        Me.LLed7.LEDs.UpdateItem(7, "Style1")
        Me.LLed7.LEDs.UpdateItem(8, "Style1")
        Me.LLed7.LEDs.UpdateItem(9, "Style1")
        Me.LLed7.LEDs.UpdateItem(10, "Style1")
        Me.LLed7.LEDs.UpdateItem(11, "Style1")
        Me.LLed7.LEDs.UpdateItem(12, "Style1")
        Me.LLed7.LEDs.UpdateItem(13, "Style1")
        Me.LLed7.LEDs.UpdateItem(14, "Style1")
        Me.LLed7.LEDs.UpdateItem(15, "Style1")
        Me.LLed7.LEDs.UpdateItem(16, "Style1")
        Me.LLed7.LEDs.UpdateItem(17, "Style1")
        Me.LLed7.LEDs.UpdateItem(18, "Style1")
        '
        'LLed6
        '
        Me.LLed6.BackColor = System.Drawing.Color.Black
        Me.LLed6.BorderWidth = 1
        Me.LLed6.Images = Me.ImageCollection1
        Me.LLed6.Location = New System.Drawing.Point(52, 22)
        Me.LLed6.Name = "LLed6"
        Me.LLed6.NumLeds = 19
        Me.LLed6.Size = New System.Drawing.Size(9, 67)
        Me.LLed6.Spacing = 1
        Me.LLed6.TabIndex = 40
        Me.LLed6.Value = 19
        Me.LLed6.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed6.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed6.LEDs.UpdateItem(0, "Style1")
        Me.LLed6.LEDs.UpdateItem(1, "Style1")
        Me.LLed6.LEDs.UpdateItem(2, "Style1")
        Me.LLed6.LEDs.UpdateItem(3, "Style1")
        Me.LLed6.LEDs.UpdateItem(4, "Style1")
        Me.LLed6.LEDs.UpdateItem(5, "Style1")
        Me.LLed6.LEDs.UpdateItem(6, "Style1")
        Me.LLed6.LEDs.UpdateItem(7, "Style1")
        Me.LLed6.LEDs.UpdateItem(8, "Style1")
        Me.LLed6.LEDs.UpdateItem(9, "Style1")
        Me.LLed6.LEDs.UpdateItem(10, "Style1")
        Me.LLed6.LEDs.UpdateItem(11, "Style1")
        Me.LLed6.LEDs.UpdateItem(12, "Style1")
        Me.LLed6.LEDs.UpdateItem(13, "Style1")
        Me.LLed6.LEDs.UpdateItem(14, "Style1")
        Me.LLed6.LEDs.UpdateItem(15, "Style1")
        Me.LLed6.LEDs.UpdateItem(16, "Style1")
        Me.LLed6.LEDs.UpdateItem(17, "Style1")
        Me.LLed6.LEDs.UpdateItem(18, "Style1")
        '
        'LLed5
        '
        Me.LLed5.BackColor = System.Drawing.Color.Black
        Me.LLed5.BorderWidth = 1
        Me.LLed5.Images = Me.ImageCollection1
        Me.LLed5.Location = New System.Drawing.Point(42, 22)
        Me.LLed5.Name = "LLed5"
        Me.LLed5.NumLeds = 19
        Me.LLed5.Size = New System.Drawing.Size(9, 67)
        Me.LLed5.Spacing = 1
        Me.LLed5.TabIndex = 39
        Me.LLed5.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed5.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed5.LEDs.UpdateItem(0, "Style1")
        Me.LLed5.LEDs.UpdateItem(1, "Style1")
        Me.LLed5.LEDs.UpdateItem(2, "Style1")
        Me.LLed5.LEDs.UpdateItem(3, "Style1")
        Me.LLed5.LEDs.UpdateItem(4, "Style1")
        Me.LLed5.LEDs.UpdateItem(5, "Style1")
        Me.LLed5.LEDs.UpdateItem(6, "Style1")
        Me.LLed5.LEDs.UpdateItem(7, "Style1")
        Me.LLed5.LEDs.UpdateItem(8, "Style1")
        Me.LLed5.LEDs.UpdateItem(9, "Style1")
        Me.LLed5.LEDs.UpdateItem(10, "Style1")
        Me.LLed5.LEDs.UpdateItem(11, "Style1")
        Me.LLed5.LEDs.UpdateItem(12, "Style1")
        Me.LLed5.LEDs.UpdateItem(13, "Style1")
        Me.LLed5.LEDs.UpdateItem(14, "Style1")
        Me.LLed5.LEDs.UpdateItem(15, "Style1")
        Me.LLed5.LEDs.UpdateItem(16, "Style1")
        Me.LLed5.LEDs.UpdateItem(17, "Style1")
        Me.LLed5.LEDs.UpdateItem(18, "Style1")
        '
        'LLed4
        '
        Me.LLed4.BackColor = System.Drawing.Color.Black
        Me.LLed4.BorderWidth = 1
        Me.LLed4.Images = Me.ImageCollection1
        Me.LLed4.Location = New System.Drawing.Point(32, 22)
        Me.LLed4.Name = "LLed4"
        Me.LLed4.NumLeds = 19
        Me.LLed4.Size = New System.Drawing.Size(9, 67)
        Me.LLed4.Spacing = 1
        Me.LLed4.TabIndex = 38
        Me.LLed4.Value = 19
        Me.LLed4.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed4.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed4.LEDs.UpdateItem(0, "Style1")
        Me.LLed4.LEDs.UpdateItem(1, "Style1")
        Me.LLed4.LEDs.UpdateItem(2, "Style1")
        Me.LLed4.LEDs.UpdateItem(3, "Style1")
        Me.LLed4.LEDs.UpdateItem(4, "Style1")
        Me.LLed4.LEDs.UpdateItem(5, "Style1")
        Me.LLed4.LEDs.UpdateItem(6, "Style1")
        Me.LLed4.LEDs.UpdateItem(7, "Style1")
        Me.LLed4.LEDs.UpdateItem(8, "Style1")
        Me.LLed4.LEDs.UpdateItem(9, "Style1")
        Me.LLed4.LEDs.UpdateItem(10, "Style1")
        Me.LLed4.LEDs.UpdateItem(11, "Style1")
        Me.LLed4.LEDs.UpdateItem(12, "Style1")
        Me.LLed4.LEDs.UpdateItem(13, "Style1")
        Me.LLed4.LEDs.UpdateItem(14, "Style1")
        Me.LLed4.LEDs.UpdateItem(15, "Style1")
        Me.LLed4.LEDs.UpdateItem(16, "Style1")
        Me.LLed4.LEDs.UpdateItem(17, "Style1")
        Me.LLed4.LEDs.UpdateItem(18, "Style1")
        '
        'LLed3
        '
        Me.LLed3.BackColor = System.Drawing.Color.Black
        Me.LLed3.BorderWidth = 1
        Me.LLed3.Images = Me.ImageCollection1
        Me.LLed3.Location = New System.Drawing.Point(22, 22)
        Me.LLed3.Name = "LLed3"
        Me.LLed3.NumLeds = 19
        Me.LLed3.Size = New System.Drawing.Size(9, 67)
        Me.LLed3.Spacing = 1
        Me.LLed3.TabIndex = 37
        Me.LLed3.Value = 19
        Me.LLed3.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed3.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed3.LEDs.UpdateItem(0, "Style1")
        Me.LLed3.LEDs.UpdateItem(1, "Style1")
        Me.LLed3.LEDs.UpdateItem(2, "Style1")
        Me.LLed3.LEDs.UpdateItem(3, "Style1")
        Me.LLed3.LEDs.UpdateItem(4, "Style1")
        Me.LLed3.LEDs.UpdateItem(5, "Style1")
        Me.LLed3.LEDs.UpdateItem(6, "Style1")
        Me.LLed3.LEDs.UpdateItem(7, "Style1")
        Me.LLed3.LEDs.UpdateItem(8, "Style1")
        Me.LLed3.LEDs.UpdateItem(9, "Style1")
        Me.LLed3.LEDs.UpdateItem(10, "Style1")
        Me.LLed3.LEDs.UpdateItem(11, "Style1")
        Me.LLed3.LEDs.UpdateItem(12, "Style1")
        Me.LLed3.LEDs.UpdateItem(13, "Style1")
        Me.LLed3.LEDs.UpdateItem(14, "Style1")
        Me.LLed3.LEDs.UpdateItem(15, "Style1")
        Me.LLed3.LEDs.UpdateItem(16, "Style1")
        Me.LLed3.LEDs.UpdateItem(17, "Style1")
        Me.LLed3.LEDs.UpdateItem(18, "Style1")
        '
        'LLed2
        '
        Me.LLed2.BackColor = System.Drawing.Color.Black
        Me.LLed2.BorderWidth = 1
        Me.LLed2.Images = Me.ImageCollection1
        Me.LLed2.Location = New System.Drawing.Point(12, 22)
        Me.LLed2.Name = "LLed2"
        Me.LLed2.NumLeds = 19
        Me.LLed2.Size = New System.Drawing.Size(9, 67)
        Me.LLed2.Spacing = 1
        Me.LLed2.TabIndex = 36
        Me.LLed2.Value = 19
        Me.LLed2.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed2.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed2.LEDs.UpdateItem(0, "Style1")
        Me.LLed2.LEDs.UpdateItem(1, "Style1")
        Me.LLed2.LEDs.UpdateItem(2, "Style1")
        Me.LLed2.LEDs.UpdateItem(3, "Style1")
        Me.LLed2.LEDs.UpdateItem(4, "Style1")
        Me.LLed2.LEDs.UpdateItem(5, "Style1")
        Me.LLed2.LEDs.UpdateItem(6, "Style1")
        Me.LLed2.LEDs.UpdateItem(7, "Style1")
        Me.LLed2.LEDs.UpdateItem(8, "Style1")
        Me.LLed2.LEDs.UpdateItem(9, "Style1")
        Me.LLed2.LEDs.UpdateItem(10, "Style1")
        Me.LLed2.LEDs.UpdateItem(11, "Style1")
        Me.LLed2.LEDs.UpdateItem(12, "Style1")
        Me.LLed2.LEDs.UpdateItem(13, "Style1")
        Me.LLed2.LEDs.UpdateItem(14, "Style1")
        Me.LLed2.LEDs.UpdateItem(15, "Style1")
        Me.LLed2.LEDs.UpdateItem(16, "Style1")
        Me.LLed2.LEDs.UpdateItem(17, "Style1")
        Me.LLed2.LEDs.UpdateItem(18, "Style1")
        '
        'LLed1
        '
        Me.LLed1.BackColor = System.Drawing.Color.Black
        Me.LLed1.BorderWidth = 1
        Me.LLed1.Images = Me.ImageCollection1
        Me.LLed1.Location = New System.Drawing.Point(2, 22)
        Me.LLed1.Name = "LLed1"
        Me.LLed1.NumLeds = 19
        Me.LLed1.Size = New System.Drawing.Size(9, 67)
        Me.LLed1.Spacing = 1
        Me.LLed1.TabIndex = 35
        Me.LLed1.Value = 19
        Me.LLed1.Styles.Create("Style1", "[none]", "[none]", System.Drawing.Color.Black, System.Drawing.Color.Black, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed1.Styles.Create("Style2", "[none]", "[none]", System.Drawing.Color.Gold, System.Drawing.Color.Gold, CType(0, GALDALOR.Instruments.Common.LEDShapeStyle))
        Me.LLed1.LEDs.UpdateItem(0, "Style1")
        Me.LLed1.LEDs.UpdateItem(1, "Style1")
        Me.LLed1.LEDs.UpdateItem(2, "Style1")
        Me.LLed1.LEDs.UpdateItem(3, "Style1")
        Me.LLed1.LEDs.UpdateItem(4, "Style1")
        Me.LLed1.LEDs.UpdateItem(5, "Style1")
        Me.LLed1.LEDs.UpdateItem(6, "Style1")
        Me.LLed1.LEDs.UpdateItem(7, "Style1")
        Me.LLed1.LEDs.UpdateItem(8, "Style1")
        Me.LLed1.LEDs.UpdateItem(9, "Style1")
        Me.LLed1.LEDs.UpdateItem(10, "Style1")
        Me.LLed1.LEDs.UpdateItem(11, "Style1")
        Me.LLed1.LEDs.UpdateItem(12, "Style1")
        Me.LLed1.LEDs.UpdateItem(13, "Style1")
        Me.LLed1.LEDs.UpdateItem(14, "Style1")
        Me.LLed1.LEDs.UpdateItem(15, "Style1")
        Me.LLed1.LEDs.UpdateItem(16, "Style1")
        Me.LLed1.LEDs.UpdateItem(17, "Style1")
        Me.LLed1.LEDs.UpdateItem(18, "Style1")
        '
        'plLDot
        '
        Me.plLDot.BackColor = System.Drawing.Color.Black
        Me.plLDot.Controls.Add(Me.Ldot6)
        Me.plLDot.Controls.Add(Me.Ldot5)
        Me.plLDot.Controls.Add(Me.Ldot4)
        Me.plLDot.Controls.Add(Me.Ldot3)
        Me.plLDot.Controls.Add(Me.LDot2)
        Me.plLDot.Controls.Add(Me.Ldot1)
        Me.plLDot.Controls.Add(Me.Ldot7)
        Me.plLDot.Location = New System.Drawing.Point(5, 10)
        Me.plLDot.Name = "plLDot"
        Me.plLDot.Size = New System.Drawing.Size(75, 12)
        Me.plLDot.TabIndex = 34
        '
        'Ldot6
        '
        Me.Ldot6.BackColor = System.Drawing.Color.Gold
        Me.Ldot6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot6.ForeColor = System.Drawing.Color.Gold
        Me.Ldot6.Location = New System.Drawing.Point(50, 5)
        Me.Ldot6.Name = "Ldot6"
        Me.Ldot6.Size = New System.Drawing.Size(6, 6)
        Me.Ldot6.TabIndex = 46
        Me.Ldot6.Visible = False
        '
        'Ldot5
        '
        Me.Ldot5.BackColor = System.Drawing.Color.Gold
        Me.Ldot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot5.ForeColor = System.Drawing.Color.Gold
        Me.Ldot5.Location = New System.Drawing.Point(40, 5)
        Me.Ldot5.Name = "Ldot5"
        Me.Ldot5.Size = New System.Drawing.Size(6, 6)
        Me.Ldot5.TabIndex = 45
        Me.Ldot5.Visible = False
        '
        'Ldot4
        '
        Me.Ldot4.BackColor = System.Drawing.Color.Gold
        Me.Ldot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot4.ForeColor = System.Drawing.Color.Gold
        Me.Ldot4.Location = New System.Drawing.Point(30, 5)
        Me.Ldot4.Name = "Ldot4"
        Me.Ldot4.Size = New System.Drawing.Size(6, 6)
        Me.Ldot4.TabIndex = 44
        Me.Ldot4.Visible = False
        '
        'Ldot3
        '
        Me.Ldot3.BackColor = System.Drawing.Color.Gold
        Me.Ldot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot3.ForeColor = System.Drawing.Color.Gold
        Me.Ldot3.Location = New System.Drawing.Point(20, 5)
        Me.Ldot3.Name = "Ldot3"
        Me.Ldot3.Size = New System.Drawing.Size(6, 6)
        Me.Ldot3.TabIndex = 43
        Me.Ldot3.Visible = False
        '
        'LDot2
        '
        Me.LDot2.BackColor = System.Drawing.Color.Gold
        Me.LDot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LDot2.ForeColor = System.Drawing.Color.Gold
        Me.LDot2.Location = New System.Drawing.Point(10, 5)
        Me.LDot2.Name = "LDot2"
        Me.LDot2.Size = New System.Drawing.Size(6, 6)
        Me.LDot2.TabIndex = 42
        Me.LDot2.Visible = False
        '
        'Ldot1
        '
        Me.Ldot1.BackColor = System.Drawing.Color.Gold
        Me.Ldot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot1.ForeColor = System.Drawing.Color.Gold
        Me.Ldot1.Location = New System.Drawing.Point(0, 5)
        Me.Ldot1.Name = "Ldot1"
        Me.Ldot1.Size = New System.Drawing.Size(6, 6)
        Me.Ldot1.TabIndex = 41
        Me.Ldot1.Visible = False
        '
        'Ldot7
        '
        Me.Ldot7.BackColor = System.Drawing.Color.Gold
        Me.Ldot7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ldot7.ForeColor = System.Drawing.Color.Gold
        Me.Ldot7.Location = New System.Drawing.Point(60, 5)
        Me.Ldot7.Name = "Ldot7"
        Me.Ldot7.Size = New System.Drawing.Size(6, 6)
        Me.Ldot7.TabIndex = 40
        Me.Ldot7.Visible = False
        '
        'plLCyl
        '
        Me.plLCyl.BackColor = System.Drawing.Color.Black
        Me.plLCyl.Controls.Add(Me.LCyl7)
        Me.plLCyl.Controls.Add(Me.LCyl6)
        Me.plLCyl.Controls.Add(Me.LCyl5)
        Me.plLCyl.Controls.Add(Me.LCyl4)
        Me.plLCyl.Controls.Add(Me.LCyl3)
        Me.plLCyl.Controls.Add(Me.LCyl2)
        Me.plLCyl.Controls.Add(Me.LCyl1)
        Me.plLCyl.Location = New System.Drawing.Point(0, 0)
        Me.plLCyl.Name = "plLCyl"
        Me.plLCyl.Size = New System.Drawing.Size(75, 12)
        Me.plLCyl.TabIndex = 33
        '
        'LCyl7
        '
        Me.LCyl7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl7.ForeColor = System.Drawing.Color.Gold
        Me.LCyl7.Location = New System.Drawing.Point(64, 1)
        Me.LCyl7.Name = "LCyl7"
        Me.LCyl7.Size = New System.Drawing.Size(9, 10)
        Me.LCyl7.TabIndex = 30
        Me.LCyl7.Text = "T"
        Me.LCyl7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl6
        '
        Me.LCyl6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl6.ForeColor = System.Drawing.Color.Gold
        Me.LCyl6.Location = New System.Drawing.Point(54, 1)
        Me.LCyl6.Name = "LCyl6"
        Me.LCyl6.Size = New System.Drawing.Size(9, 10)
        Me.LCyl6.TabIndex = 29
        Me.LCyl6.Text = "6"
        Me.LCyl6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl5
        '
        Me.LCyl5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl5.ForeColor = System.Drawing.Color.Gold
        Me.LCyl5.Location = New System.Drawing.Point(44, 1)
        Me.LCyl5.Name = "LCyl5"
        Me.LCyl5.Size = New System.Drawing.Size(9, 10)
        Me.LCyl5.TabIndex = 28
        Me.LCyl5.Text = "5"
        Me.LCyl5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl4
        '
        Me.LCyl4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl4.ForeColor = System.Drawing.Color.Gold
        Me.LCyl4.Location = New System.Drawing.Point(34, 1)
        Me.LCyl4.Name = "LCyl4"
        Me.LCyl4.Size = New System.Drawing.Size(9, 10)
        Me.LCyl4.TabIndex = 27
        Me.LCyl4.Text = "4"
        Me.LCyl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl3
        '
        Me.LCyl3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl3.ForeColor = System.Drawing.Color.Gold
        Me.LCyl3.Location = New System.Drawing.Point(24, 1)
        Me.LCyl3.Name = "LCyl3"
        Me.LCyl3.Size = New System.Drawing.Size(9, 10)
        Me.LCyl3.TabIndex = 26
        Me.LCyl3.Text = "3"
        Me.LCyl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl2
        '
        Me.LCyl2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl2.ForeColor = System.Drawing.Color.Gold
        Me.LCyl2.Location = New System.Drawing.Point(14, 1)
        Me.LCyl2.Name = "LCyl2"
        Me.LCyl2.Size = New System.Drawing.Size(9, 10)
        Me.LCyl2.TabIndex = 25
        Me.LCyl2.Text = "2"
        Me.LCyl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCyl1
        '
        Me.LCyl1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCyl1.ForeColor = System.Drawing.Color.Gold
        Me.LCyl1.Location = New System.Drawing.Point(4, 1)
        Me.LCyl1.Name = "LCyl1"
        Me.LCyl1.Size = New System.Drawing.Size(9, 10)
        Me.LCyl1.TabIndex = 24
        Me.LCyl1.Text = "1"
        Me.LCyl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(225, 224)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'gpSpeed
        '
        Me.gpSpeed.Controls.Add(Me.HScrollBar1)
        Me.gpSpeed.Controls.Add(Me.lblSpeed)
        Me.gpSpeed.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpSpeed.ForeColor = System.Drawing.Color.Black
        Me.gpSpeed.Location = New System.Drawing.Point(5, 212)
        Me.gpSpeed.Name = "gpSpeed"
        Me.gpSpeed.Size = New System.Drawing.Size(232, 32)
        Me.gpSpeed.TabIndex = 24
        Me.gpSpeed.TabStop = False
        Me.gpSpeed.Text = "Speed"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(8, 12)
        Me.HScrollBar1.Maximum = 200
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(176, 12)
        Me.HScrollBar1.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.HScrollBar1, "Speed From Slower to Faster")
        Me.HScrollBar1.Value = 150
        '
        'lblSpeed
        '
        Me.lblSpeed.BackColor = System.Drawing.Color.White
        Me.lblSpeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSpeed.ForeColor = System.Drawing.Color.Black
        Me.lblSpeed.Location = New System.Drawing.Point(192, 12)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(30, 12)
        Me.lblSpeed.TabIndex = 24
        Me.lblSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSpeed, "Update/Per Second")
        '
        'gpAction
        '
        Me.gpAction.Controls.Add(Me.btnRun)
        Me.gpAction.Controls.Add(Me.btnStop)
        Me.gpAction.Controls.Add(Me.btnForward)
        Me.gpAction.Controls.Add(Me.btnBackward)
        Me.gpAction.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpAction.Location = New System.Drawing.Point(5, 244)
        Me.gpAction.Name = "gpAction"
        Me.gpAction.Size = New System.Drawing.Size(151, 38)
        Me.gpAction.TabIndex = 27
        Me.gpAction.TabStop = False
        Me.gpAction.Text = "Action "
        '
        'btnRun
        '
        Me.btnRun.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnRun.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.Location = New System.Drawing.Point(4, 12)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(35, 20)
        Me.btnRun.TabIndex = 13
        Me.btnRun.Text = "Run"
        Me.btnRun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.btnRun, "Run/Pause")
        '
        'btnStop
        '
        Me.btnStop.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(39, 12)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(32, 20)
        Me.btnStop.TabIndex = 12
        Me.btnStop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.btnStop, "Stop/Reset")
        '
        'btnForward
        '
        Me.btnForward.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForward.Location = New System.Drawing.Point(110, 12)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(36, 20)
        Me.btnForward.TabIndex = 7
        Me.btnForward.Text = "Step >"
        Me.ToolTip1.SetToolTip(Me.btnForward, "Step Forward")
        '
        'btnBackward
        '
        Me.btnBackward.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackward.Location = New System.Drawing.Point(74, 12)
        Me.btnBackward.Name = "btnBackward"
        Me.btnBackward.Size = New System.Drawing.Size(36, 20)
        Me.btnBackward.TabIndex = 6
        Me.btnBackward.Text = "Step <"
        Me.ToolTip1.SetToolTip(Me.btnBackward, "Step Backward")
        '
        'gpMode
        '
        Me.gpMode.Controls.Add(Me.btnNRM)
        Me.gpMode.Controls.Add(Me.btnP)
        Me.gpMode.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpMode.Location = New System.Drawing.Point(155, 244)
        Me.gpMode.Name = "gpMode"
        Me.gpMode.Size = New System.Drawing.Size(82, 38)
        Me.gpMode.TabIndex = 28
        Me.gpMode.TabStop = False
        Me.gpMode.Text = "Mode"
        '
        'btnNRM
        '
        Me.btnNRM.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNRM.Location = New System.Drawing.Point(40, 12)
        Me.btnNRM.Name = "btnNRM"
        Me.btnNRM.Size = New System.Drawing.Size(32, 20)
        Me.btnNRM.TabIndex = 12
        Me.btnNRM.Text = "NRM"
        Me.ToolTip1.SetToolTip(Me.btnNRM, "NRM View")
        '
        'btnP
        '
        Me.btnP.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnP.Location = New System.Drawing.Point(7, 12)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(32, 20)
        Me.btnP.TabIndex = 11
        Me.btnP.Text = "P"
        Me.ToolTip1.SetToolTip(Me.btnP, "Percentage View")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 518)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 15)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Copyright © 1999 to 2005 by Northwind Gauge Works. All Rights Reserved."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TwinSim
        '
        Me.ClientSize = New System.Drawing.Size(241, 285)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gpAction)
        Me.Controls.Add(Me.gpMode)
        Me.Controls.Add(Me.gpSpeed)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TwinSim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDM 760 Simulator"
        Me.Panel1.ResumeLayout(False)
        Me.plLRMode.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.plRight.ResumeLayout(False)
        CType(Me.RLed7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RLed1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plRdot.ResumeLayout(False)
        Me.plRCyl.ResumeLayout(False)
        Me.plLeft.ResumeLayout(False)
        CType(Me.LLed7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLed1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plLDot.ResumeLayout(False)
        Me.plLCyl.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpSpeed.ResumeLayout(False)
        Me.gpAction.ResumeLayout(False)
        Me.gpMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
