Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.Panel4.Controls.Add(Me.sEGTAxis)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Location = New System.Drawing.Point(232, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(64, 48)
        Me.Panel4.TabIndex = 47
        '
        'sEGTAxis
        '
        Me.sEGTAxis.Location = New System.Drawing.Point(8, 24)
        Me.sEGTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.sEGTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sEGTAxis.Name = "sEGTAxis"
        Me.sEGTAxis.Size = New System.Drawing.Size(48, 20)
        Me.sEGTAxis.TabIndex = 1
        Me.sEGTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 4)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 16)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "EGT-Axis:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.Green
        Me.Button36.Location = New System.Drawing.Point(320, 46)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(14, 14)
        Me.Button36.TabIndex = 46
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.Teal
        Me.Button35.Location = New System.Drawing.Point(320, 24)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(14, 14)
        Me.Button35.TabIndex = 45
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.Magenta
        Me.Button34.Location = New System.Drawing.Point(320, 4)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(14, 14)
        Me.Button34.TabIndex = 44
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.LightBlue
        Me.Button33.Location = New System.Drawing.Point(96, 106)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(14, 14)
        Me.Button33.TabIndex = 43
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.Orange
        Me.Button32.Location = New System.Drawing.Point(96, 86)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(14, 14)
        Me.Button32.TabIndex = 42
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Yellow
        Me.Button31.Location = New System.Drawing.Point(96, 66)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(14, 14)
        Me.Button31.TabIndex = 41
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Aqua
        Me.Button30.Location = New System.Drawing.Point(96, 46)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(14, 14)
        Me.Button30.TabIndex = 40
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Lime
        Me.Button29.Location = New System.Drawing.Point(96, 24)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(14, 14)
        Me.Button29.TabIndex = 39
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Red
        Me.Button28.Location = New System.Drawing.Point(96, 4)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(14, 14)
        Me.Button28.TabIndex = 38
        '
        'cbC9
        '
        Me.cbC9.Location = New System.Drawing.Point(344, 42)
        Me.cbC9.Name = "cbC9"
        Me.cbC9.Size = New System.Drawing.Size(40, 24)
        Me.cbC9.TabIndex = 37
        Me.cbC9.Text = "C9"
        '
        'cbC8
        '
        Me.cbC8.Location = New System.Drawing.Point(344, 20)
        Me.cbC8.Name = "cbC8"
        Me.cbC8.Size = New System.Drawing.Size(40, 24)
        Me.cbC8.TabIndex = 35
        Me.cbC8.Text = "C8"
        '
        'cbC7
        '
        Me.cbC7.Location = New System.Drawing.Point(344, 0)
        Me.cbC7.Name = "cbC7"
        Me.cbC7.Size = New System.Drawing.Size(40, 24)
        Me.cbC7.TabIndex = 33
        Me.cbC7.Text = "C7"
        '
        'cbC6
        '
        Me.cbC6.Location = New System.Drawing.Point(120, 102)
        Me.cbC6.Name = "cbC6"
        Me.cbC6.Size = New System.Drawing.Size(40, 24)
        Me.cbC6.TabIndex = 31
        Me.cbC6.Text = "C6"
        '
        'cbC5
        '
        Me.cbC5.Location = New System.Drawing.Point(120, 84)
        Me.cbC5.Name = "cbC5"
        Me.cbC5.Size = New System.Drawing.Size(40, 24)
        Me.cbC5.TabIndex = 29
        Me.cbC5.Text = "C5"
        '
        'cbC4
        '
        Me.cbC4.Location = New System.Drawing.Point(120, 62)
        Me.cbC4.Name = "cbC4"
        Me.cbC4.Size = New System.Drawing.Size(40, 24)
        Me.cbC4.TabIndex = 27
        Me.cbC4.Text = "C4"
        '
        'cbC3
        '
        Me.cbC3.Location = New System.Drawing.Point(120, 42)
        Me.cbC3.Name = "cbC3"
        Me.cbC3.Size = New System.Drawing.Size(40, 24)
        Me.cbC3.TabIndex = 25
        Me.cbC3.Text = "C3"
        '
        'cbC2
        '
        Me.cbC2.Location = New System.Drawing.Point(120, 20)
        Me.cbC2.Name = "cbC2"
        Me.cbC2.Size = New System.Drawing.Size(40, 24)
        Me.cbC2.TabIndex = 23
        Me.cbC2.Text = "C2"
        '
        'cbC1
        '
        Me.cbC1.Location = New System.Drawing.Point(120, 0)
        Me.cbC1.Name = "cbC1"
        Me.cbC1.Size = New System.Drawing.Size(40, 24)
        Me.cbC1.TabIndex = 21
        Me.cbC1.Text = "C1"
        '
        'cbE9
        '
        Me.cbE9.Location = New System.Drawing.Point(256, 42)
        Me.cbE9.Name = "cbE9"
        Me.cbE9.Size = New System.Drawing.Size(40, 24)
        Me.cbE9.TabIndex = 19
        Me.cbE9.Text = "E9"
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Green
        Me.Button27.Location = New System.Drawing.Point(232, 46)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(14, 14)
        Me.Button27.TabIndex = 18
        '
        'cbE8
        '
        Me.cbE8.Location = New System.Drawing.Point(256, 20)
        Me.cbE8.Name = "cbE8"
        Me.cbE8.Size = New System.Drawing.Size(40, 24)
        Me.cbE8.TabIndex = 17
        Me.cbE8.Text = "E8"
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Teal
        Me.Button26.Location = New System.Drawing.Point(232, 24)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(14, 14)
        Me.Button26.TabIndex = 16
        '
        'cbE7
        '
        Me.cbE7.Location = New System.Drawing.Point(256, 0)
        Me.cbE7.Name = "cbE7"
        Me.cbE7.Size = New System.Drawing.Size(40, 24)
        Me.cbE7.TabIndex = 15
        Me.cbE7.Text = "E7"
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Magenta
        Me.Button25.Location = New System.Drawing.Point(232, 4)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(14, 14)
        Me.Button25.TabIndex = 14
        '
        'cbE6
        '
        Me.cbE6.Location = New System.Drawing.Point(32, 102)
        Me.cbE6.Name = "cbE6"
        Me.cbE6.Size = New System.Drawing.Size(40, 24)
        Me.cbE6.TabIndex = 13
        Me.cbE6.Text = "E6"
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.LightBlue
        Me.Button24.Location = New System.Drawing.Point(8, 106)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(14, 14)
        Me.Button24.TabIndex = 12
        '
        'cbE5
        '
        Me.cbE5.Location = New System.Drawing.Point(32, 84)
        Me.cbE5.Name = "cbE5"
        Me.cbE5.Size = New System.Drawing.Size(40, 24)
        Me.cbE5.TabIndex = 11
        Me.cbE5.Text = "E5"
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Orange
        Me.Button23.Location = New System.Drawing.Point(8, 86)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(14, 14)
        Me.Button23.TabIndex = 10
        '
        'cbE4
        '
        Me.cbE4.Location = New System.Drawing.Point(32, 62)
        Me.cbE4.Name = "cbE4"
        Me.cbE4.Size = New System.Drawing.Size(40, 24)
        Me.cbE4.TabIndex = 9
        Me.cbE4.Text = "E4"
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Yellow
        Me.Button22.Location = New System.Drawing.Point(8, 66)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(14, 14)
        Me.Button22.TabIndex = 8
        '
        'cbE3
        '
        Me.cbE3.Location = New System.Drawing.Point(32, 42)
        Me.cbE3.Name = "cbE3"
        Me.cbE3.Size = New System.Drawing.Size(40, 24)
        Me.cbE3.TabIndex = 7
        Me.cbE3.Text = "E3"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Aqua
        Me.Button21.Location = New System.Drawing.Point(8, 46)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(14, 14)
        Me.Button21.TabIndex = 6
        '
        'cbE2
        '
        Me.cbE2.Location = New System.Drawing.Point(32, 20)
        Me.cbE2.Name = "cbE2"
        Me.cbE2.Size = New System.Drawing.Size(40, 24)
        Me.cbE2.TabIndex = 5
        Me.cbE2.Text = "E2"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Lime
        Me.Button20.Location = New System.Drawing.Point(8, 24)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(14, 14)
        Me.Button20.TabIndex = 4
        '
        'cbE1
        '
        Me.cbE1.Location = New System.Drawing.Point(32, 0)
        Me.cbE1.Name = "cbE1"
        Me.cbE1.Size = New System.Drawing.Size(40, 24)
        Me.cbE1.TabIndex = 3
        Me.cbE1.Text = "E1"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Red
        Me.Button19.Location = New System.Drawing.Point(8, 4)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(14, 14)
        Me.Button19.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(872, 305)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "View Additional Options "
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel106)
        Me.Panel2.Controls.Add(Me.cbHYD2)
        Me.Panel2.Controls.Add(Me.btnHYD2)
        Me.Panel2.Controls.Add(Me.nHDY1Axis)
        Me.Panel2.Controls.Add(Me.cbHYD1)
        Me.Panel2.Controls.Add(Me.btnHYD1)
        Me.Panel2.Controls.Add(Me.Panel104)
        Me.Panel2.Controls.Add(Me.cbUSD2)
        Me.Panel2.Controls.Add(Me.btnUSD2)
        Me.Panel2.Controls.Add(Me.Panel103)
        Me.Panel2.Controls.Add(Me.cbFF2)
        Me.Panel2.Controls.Add(Me.btnFF2)
        Me.Panel2.Controls.Add(Me.Panel102)
        Me.Panel2.Controls.Add(Me.cbRAUX)
        Me.Panel2.Controls.Add(Me.btnRAUX)
        Me.Panel2.Controls.Add(Me.Panel101)
        Me.Panel2.Controls.Add(Me.cbLAUX)
        Me.Panel2.Controls.Add(Me.btnLAUX)
        Me.Panel2.Controls.Add(Me.Panel100)
        Me.Panel2.Controls.Add(Me.cbHFQ2)
        Me.Panel2.Controls.Add(Me.btnHFQ2)
        Me.Panel2.Controls.Add(Me.Panel99)
        Me.Panel2.Controls.Add(Me.cbHFQ1)
        Me.Panel2.Controls.Add(Me.btnHFQ1)
        Me.Panel2.Controls.Add(Me.Panel98)
        Me.Panel2.Controls.Add(Me.cbOFQ2)
        Me.Panel2.Controls.Add(Me.btnOFQ2)
        Me.Panel2.Controls.Add(Me.Panel97)
        Me.Panel2.Controls.Add(Me.cbOFQ1)
        Me.Panel2.Controls.Add(Me.btnOFQ1)
        Me.Panel2.Controls.Add(Me.Panel96)
        Me.Panel2.Controls.Add(Me.cbVFQ2)
        Me.Panel2.Controls.Add(Me.btnVFQ2)
        Me.Panel2.Controls.Add(Me.Panel95)
        Me.Panel2.Controls.Add(Me.cbVFQ1)
        Me.Panel2.Controls.Add(Me.btnVFQ1)
        Me.Panel2.Controls.Add(Me.cbMARK)
        Me.Panel2.Controls.Add(Me.btnMark)
        Me.Panel2.Controls.Add(Me.btnSOClear)
        Me.Panel2.Controls.Add(Me.btnSOSel)
        Me.Panel2.Controls.Add(Me.Panel53)
        Me.Panel2.Controls.Add(Me.Panel54)
        Me.Panel2.Controls.Add(Me.Panel55)
        Me.Panel2.Controls.Add(Me.Panel56)
        Me.Panel2.Controls.Add(Me.Panel57)
        Me.Panel2.Controls.Add(Me.Panel58)
        Me.Panel2.Controls.Add(Me.Panel59)
        Me.Panel2.Controls.Add(Me.Panel60)
        Me.Panel2.Controls.Add(Me.Panel43)
        Me.Panel2.Controls.Add(Me.Panel44)
        Me.Panel2.Controls.Add(Me.Panel45)
        Me.Panel2.Controls.Add(Me.Panel46)
        Me.Panel2.Controls.Add(Me.Panel47)
        Me.Panel2.Controls.Add(Me.Panel48)
        Me.Panel2.Controls.Add(Me.Panel49)
        Me.Panel2.Controls.Add(Me.Panel50)
        Me.Panel2.Controls.Add(Me.Panel51)
        Me.Panel2.Controls.Add(Me.Panel42)
        Me.Panel2.Controls.Add(Me.Panel34)
        Me.Panel2.Controls.Add(Me.Panel35)
        Me.Panel2.Controls.Add(Me.Panel36)
        Me.Panel2.Controls.Add(Me.Panel37)
        Me.Panel2.Controls.Add(Me.Panel38)
        Me.Panel2.Controls.Add(Me.Panel39)
        Me.Panel2.Controls.Add(Me.Panel40)
        Me.Panel2.Controls.Add(Me.Panel41)
        Me.Panel2.Controls.Add(Me.cbTORQ)
        Me.Panel2.Controls.Add(Me.Button44)
        Me.Panel2.Controls.Add(Me.cbNP)
        Me.Panel2.Controls.Add(Me.Button43)
        Me.Panel2.Controls.Add(Me.cbNG)
        Me.Panel2.Controls.Add(Me.Button42)
        Me.Panel2.Controls.Add(Me.cbITT)
        Me.Panel2.Controls.Add(Me.Button41)
        Me.Panel2.Controls.Add(Me.cbBAT2)
        Me.Panel2.Controls.Add(Me.Button40)
        Me.Panel2.Controls.Add(Me.cbBAT1)
        Me.Panel2.Controls.Add(Me.Button39)
        Me.Panel2.Controls.Add(Me.cbBAT)
        Me.Panel2.Controls.Add(Me.Button38)
        Me.Panel2.Controls.Add(Me.cbRFL)
        Me.Panel2.Controls.Add(Me.Button37)
        Me.Panel2.Controls.Add(Me.cbLFL)
        Me.Panel2.Controls.Add(Me.Button18)
        Me.Panel2.Controls.Add(Me.cbAMP2)
        Me.Panel2.Controls.Add(Me.Button17)
        Me.Panel2.Controls.Add(Me.cbAMP1)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.cbDIF)
        Me.Panel2.Controls.Add(Me.Button14)
        Me.Panel2.Controls.Add(Me.cbFP)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.cbMAP)
        Me.Panel2.Controls.Add(Me.Button13)
        Me.Panel2.Controls.Add(Me.cbRPM)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.cbHP)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.cbFF)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.cbUSD)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.cbIAT)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.cbOAT)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.cbCDT)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.cbOILP)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.cbOILT)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.cbCLD)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.cbT2)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.cbT1)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(8, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(856, 285)
        Me.Panel2.TabIndex = 52
        '
        'Panel106
        '
        Me.Panel106.Controls.Add(Me.nHYD2Axis)
        Me.Panel106.Controls.Add(Me.Label77)
        Me.Panel106.Location = New System.Drawing.Point(680, 32)
        Me.Panel106.Name = "Panel106"
        Me.Panel106.Size = New System.Drawing.Size(80, 28)
        Me.Panel106.TabIndex = 122
        '
        'nHYD2Axis
        '
        Me.nHYD2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nHYD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHYD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHYD2Axis.Name = "nHYD2Axis"
        Me.nHYD2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nHYD2Axis.TabIndex = 1
        Me.nHYD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(4, 4)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(40, 16)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "Y-Axis:"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbHYD2
        '
        Me.cbHYD2.Location = New System.Drawing.Point(792, 32)
        Me.cbHYD2.Name = "cbHYD2"
        Me.cbHYD2.Size = New System.Drawing.Size(56, 24)
        Me.cbHYD2.TabIndex = 121
        Me.cbHYD2.Text = "HYD2"
        '
        'btnHYD2
        '
        Me.btnHYD2.BackColor = System.Drawing.Color.Aqua
        Me.btnHYD2.Location = New System.Drawing.Point(768, 38)
        Me.btnHYD2.Name = "btnHYD2"
        Me.btnHYD2.Size = New System.Drawing.Size(14, 14)
        Me.btnHYD2.TabIndex = 120
        '
        'nHDY1Axis
        '
        Me.nHDY1Axis.Controls.Add(Me.nHYD1Axis)
        Me.nHDY1Axis.Controls.Add(Me.Label76)
        Me.nHDY1Axis.Location = New System.Drawing.Point(680, 0)
        Me.nHDY1Axis.Name = "nHDY1Axis"
        Me.nHDY1Axis.Size = New System.Drawing.Size(80, 28)
        Me.nHDY1Axis.TabIndex = 119
        '
        'nHYD1Axis
        '
        Me.nHYD1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nHYD1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHYD1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHYD1Axis.Name = "nHYD1Axis"
        Me.nHYD1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nHYD1Axis.TabIndex = 1
        Me.nHYD1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(4, 4)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(40, 16)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "Y-Axis:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbHYD1
        '
        Me.cbHYD1.Location = New System.Drawing.Point(792, 4)
        Me.cbHYD1.Name = "cbHYD1"
        Me.cbHYD1.Size = New System.Drawing.Size(56, 24)
        Me.cbHYD1.TabIndex = 118
        Me.cbHYD1.Text = "HYD"
        '
        'btnHYD1
        '
        Me.btnHYD1.BackColor = System.Drawing.Color.Aqua
        Me.btnHYD1.Location = New System.Drawing.Point(768, 8)
        Me.btnHYD1.Name = "btnHYD1"
        Me.btnHYD1.Size = New System.Drawing.Size(14, 14)
        Me.btnHYD1.TabIndex = 117
        '
        'Panel104
        '
        Me.Panel104.Controls.Add(Me.nUSD2Axis)
        Me.Panel104.Controls.Add(Me.Label27)
        Me.Panel104.Location = New System.Drawing.Point(344, 226)
        Me.Panel104.Name = "Panel104"
        Me.Panel104.Size = New System.Drawing.Size(80, 28)
        Me.Panel104.TabIndex = 116
        '
        'nUSD2Axis
        '
        Me.nUSD2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nUSD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nUSD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nUSD2Axis.Name = "nUSD2Axis"
        Me.nUSD2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nUSD2Axis.TabIndex = 1
        Me.nUSD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(4, 4)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 16)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Y-Axis:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbUSD2
        '
        Me.cbUSD2.Location = New System.Drawing.Point(456, 228)
        Me.cbUSD2.Name = "cbUSD2"
        Me.cbUSD2.Size = New System.Drawing.Size(56, 24)
        Me.cbUSD2.TabIndex = 115
        Me.cbUSD2.Text = "USD2"
        '
        'btnUSD2
        '
        Me.btnUSD2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnUSD2.Location = New System.Drawing.Point(432, 232)
        Me.btnUSD2.Name = "btnUSD2"
        Me.btnUSD2.Size = New System.Drawing.Size(14, 14)
        Me.btnUSD2.TabIndex = 114
        '
        'Panel103
        '
        Me.Panel103.Controls.Add(Me.nFF2Axis)
        Me.Panel103.Controls.Add(Me.Label26)
        Me.Panel103.Location = New System.Drawing.Point(512, 222)
        Me.Panel103.Name = "Panel103"
        Me.Panel103.Size = New System.Drawing.Size(80, 28)
        Me.Panel103.TabIndex = 113
        '
        'nFF2Axis
        '
        Me.nFF2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nFF2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nFF2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFF2Axis.Name = "nFF2Axis"
        Me.nFF2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nFF2Axis.TabIndex = 1
        Me.nFF2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(4, 4)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(40, 16)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Y-Axis:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbFF2
        '
        Me.cbFF2.Location = New System.Drawing.Point(624, 224)
        Me.cbFF2.Name = "cbFF2"
        Me.cbFF2.Size = New System.Drawing.Size(56, 24)
        Me.cbFF2.TabIndex = 112
        Me.cbFF2.Text = "FF2"
        '
        'btnFF2
        '
        Me.btnFF2.BackColor = System.Drawing.Color.Blue
        Me.btnFF2.Location = New System.Drawing.Point(600, 228)
        Me.btnFF2.Name = "btnFF2"
        Me.btnFF2.Size = New System.Drawing.Size(14, 14)
        Me.btnFF2.TabIndex = 111
        '
        'Panel102
        '
        Me.Panel102.Controls.Add(Me.nRAUXAxis)
        Me.Panel102.Controls.Add(Me.Label25)
        Me.Panel102.Location = New System.Drawing.Point(512, 198)
        Me.Panel102.Name = "Panel102"
        Me.Panel102.Size = New System.Drawing.Size(80, 28)
        Me.Panel102.TabIndex = 110
        '
        'nRAUXAxis
        '
        Me.nRAUXAxis.Location = New System.Drawing.Point(40, 4)
        Me.nRAUXAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRAUXAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRAUXAxis.Name = "nRAUXAxis"
        Me.nRAUXAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRAUXAxis.TabIndex = 1
        Me.nRAUXAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(4, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Y-Axis:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbRAUX
        '
        Me.cbRAUX.Location = New System.Drawing.Point(624, 198)
        Me.cbRAUX.Name = "cbRAUX"
        Me.cbRAUX.Size = New System.Drawing.Size(56, 24)
        Me.cbRAUX.TabIndex = 109
        Me.cbRAUX.Text = "RAUX"
        '
        'btnRAUX
        '
        Me.btnRAUX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnRAUX.Location = New System.Drawing.Point(600, 204)
        Me.btnRAUX.Name = "btnRAUX"
        Me.btnRAUX.Size = New System.Drawing.Size(14, 14)
        Me.btnRAUX.TabIndex = 108
        '
        'Panel101
        '
        Me.Panel101.Controls.Add(Me.nLAUXAxis)
        Me.Panel101.Controls.Add(Me.Label24)
        Me.Panel101.Location = New System.Drawing.Point(512, 168)
        Me.Panel101.Name = "Panel101"
        Me.Panel101.Size = New System.Drawing.Size(80, 28)
        Me.Panel101.TabIndex = 107
        '
        'nLAUXAxis
        '
        Me.nLAUXAxis.Location = New System.Drawing.Point(40, 4)
        Me.nLAUXAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLAUXAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLAUXAxis.Name = "nLAUXAxis"
        Me.nLAUXAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLAUXAxis.TabIndex = 1
        Me.nLAUXAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(4, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Y-Axis:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbLAUX
        '
        Me.cbLAUX.Location = New System.Drawing.Point(624, 170)
        Me.cbLAUX.Name = "cbLAUX"
        Me.cbLAUX.Size = New System.Drawing.Size(56, 24)
        Me.cbLAUX.TabIndex = 106
        Me.cbLAUX.Text = "LAUX"
        '
        'btnLAUX
        '
        Me.btnLAUX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnLAUX.Location = New System.Drawing.Point(600, 174)
        Me.btnLAUX.Name = "btnLAUX"
        Me.btnLAUX.Size = New System.Drawing.Size(14, 14)
        Me.btnLAUX.TabIndex = 105
        '
        'Panel100
        '
        Me.Panel100.Controls.Add(Me.nHFQ2Axis)
        Me.Panel100.Controls.Add(Me.Label22)
        Me.Panel100.Location = New System.Drawing.Point(512, 142)
        Me.Panel100.Name = "Panel100"
        Me.Panel100.Size = New System.Drawing.Size(80, 28)
        Me.Panel100.TabIndex = 104
        '
        'nHFQ2Axis
        '
        Me.nHFQ2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nHFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHFQ2Axis.Name = "nHFQ2Axis"
        Me.nHFQ2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nHFQ2Axis.TabIndex = 1
        Me.nHFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(4, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Y-Axis:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbHFQ2
        '
        Me.cbHFQ2.Location = New System.Drawing.Point(624, 144)
        Me.cbHFQ2.Name = "cbHFQ2"
        Me.cbHFQ2.Size = New System.Drawing.Size(56, 24)
        Me.cbHFQ2.TabIndex = 103
        Me.cbHFQ2.Text = "HFQ2"
        '
        'btnHFQ2
        '
        Me.btnHFQ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHFQ2.Location = New System.Drawing.Point(600, 148)
        Me.btnHFQ2.Name = "btnHFQ2"
        Me.btnHFQ2.Size = New System.Drawing.Size(14, 14)
        Me.btnHFQ2.TabIndex = 102
        '
        'Panel99
        '
        Me.Panel99.Controls.Add(Me.nHFQ1Axis)
        Me.Panel99.Controls.Add(Me.Label21)
        Me.Panel99.Location = New System.Drawing.Point(512, 112)
        Me.Panel99.Name = "Panel99"
        Me.Panel99.Size = New System.Drawing.Size(80, 28)
        Me.Panel99.TabIndex = 101
        '
        'nHFQ1Axis
        '
        Me.nHFQ1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nHFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHFQ1Axis.Name = "nHFQ1Axis"
        Me.nHFQ1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nHFQ1Axis.TabIndex = 1
        Me.nHFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(4, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Y-Axis:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbHFQ1
        '
        Me.cbHFQ1.Location = New System.Drawing.Point(624, 116)
        Me.cbHFQ1.Name = "cbHFQ1"
        Me.cbHFQ1.Size = New System.Drawing.Size(56, 24)
        Me.cbHFQ1.TabIndex = 100
        Me.cbHFQ1.Text = "HFQ1"
        '
        'btnHFQ1
        '
        Me.btnHFQ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnHFQ1.Location = New System.Drawing.Point(600, 120)
        Me.btnHFQ1.Name = "btnHFQ1"
        Me.btnHFQ1.Size = New System.Drawing.Size(14, 14)
        Me.btnHFQ1.TabIndex = 99
    End Sub

End Class

End Namespace
