Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '
        'nCDTAxis
        '
        Me.nCDTAxis.Location = New System.Drawing.Point(40, 4)
        Me.nCDTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nCDTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nCDTAxis.Name = "nCDTAxis"
        Me.nCDTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nCDTAxis.TabIndex = 1
        Me.nCDTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Y-Axis:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.nOILPAxis)
        Me.Panel36.Controls.Add(Me.Label32)
        Me.Panel36.Location = New System.Drawing.Point(344, 30)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(80, 28)
        Me.Panel36.TabIndex = 61
        '
        'nOILPAxis
        '
        Me.nOILPAxis.Location = New System.Drawing.Point(40, 4)
        Me.nOILPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOILPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOILPAxis.Name = "nOILPAxis"
        Me.nOILPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nOILPAxis.TabIndex = 1
        Me.nOILPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(4, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 16)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Y-Axis:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.nOILTAxis)
        Me.Panel37.Controls.Add(Me.Label33)
        Me.Panel37.Location = New System.Drawing.Point(344, 0)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(80, 28)
        Me.Panel37.TabIndex = 60
        '
        'nOILTAxis
        '
        Me.nOILTAxis.Location = New System.Drawing.Point(40, 4)
        Me.nOILTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOILTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOILTAxis.Name = "nOILTAxis"
        Me.nOILTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nOILTAxis.TabIndex = 1
        Me.nOILTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(4, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Y-Axis:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel38
        '
        Me.Panel38.Controls.Add(Me.nCLDAxis)
        Me.Panel38.Controls.Add(Me.Label34)
        Me.Panel38.Location = New System.Drawing.Point(8, 170)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(80, 28)
        Me.Panel38.TabIndex = 59
        '
        'nCLDAxis
        '
        Me.nCLDAxis.Location = New System.Drawing.Point(40, 4)
        Me.nCLDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nCLDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nCLDAxis.Name = "nCLDAxis"
        Me.nCLDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nCLDAxis.TabIndex = 1
        Me.nCLDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(4, 4)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Y-Axis:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.nT2Axis)
        Me.Panel39.Controls.Add(Me.Label35)
        Me.Panel39.Location = New System.Drawing.Point(344, 142)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(80, 28)
        Me.Panel39.TabIndex = 57
        '
        'nT2Axis
        '
        Me.nT2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nT2Axis.Name = "nT2Axis"
        Me.nT2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nT2Axis.TabIndex = 1
        Me.nT2Axis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(4, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Y-Axis:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel40
        '
        Me.Panel40.Controls.Add(Me.nT1Axis)
        Me.Panel40.Controls.Add(Me.Label36)
        Me.Panel40.Location = New System.Drawing.Point(344, 112)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(80, 28)
        Me.Panel40.TabIndex = 56
        '
        'nT1Axis
        '
        Me.nT1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nT1Axis.Name = "nT1Axis"
        Me.nT1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nT1Axis.TabIndex = 1
        Me.nT1Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(4, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 16)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Y-Axis:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel41
        '
        Me.Panel41.Controls.Add(Me.nIATAxis)
        Me.Panel41.Controls.Add(Me.Label37)
        Me.Panel41.Location = New System.Drawing.Point(176, 58)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(80, 28)
        Me.Panel41.TabIndex = 58
        '
        'nIATAxis
        '
        Me.nIATAxis.Location = New System.Drawing.Point(40, 4)
        Me.nIATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nIATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nIATAxis.Name = "nIATAxis"
        Me.nIATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nIATAxis.TabIndex = 1
        Me.nIATAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(4, 4)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 16)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Y-Axis:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbTORQ
        '
        Me.cbTORQ.Location = New System.Drawing.Point(456, 172)
        Me.cbTORQ.Name = "cbTORQ"
        Me.cbTORQ.Size = New System.Drawing.Size(58, 24)
        Me.cbTORQ.TabIndex = 55
        Me.cbTORQ.Text = "TORQ"
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.Firebrick
        Me.Button44.Location = New System.Drawing.Point(432, 176)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(14, 14)
        Me.Button44.TabIndex = 54
        '
        'cbNP
        '
        Me.cbNP.Location = New System.Drawing.Point(288, 200)
        Me.cbNP.Name = "cbNP"
        Me.cbNP.Size = New System.Drawing.Size(48, 24)
        Me.cbNP.TabIndex = 53
        Me.cbNP.Text = "NP"
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.Pink
        Me.Button43.Location = New System.Drawing.Point(264, 206)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(14, 14)
        Me.Button43.TabIndex = 52
        '
        'cbNG
        '
        Me.cbNG.Location = New System.Drawing.Point(288, 172)
        Me.cbNG.Name = "cbNG"
        Me.cbNG.Size = New System.Drawing.Size(48, 24)
        Me.cbNG.TabIndex = 51
        Me.cbNG.Text = "NG"
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.Color.Plum
        Me.Button42.Location = New System.Drawing.Point(264, 176)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(14, 14)
        Me.Button42.TabIndex = 50
        '
        'cbITT
        '
        Me.cbITT.BackColor = System.Drawing.SystemColors.Control
        Me.cbITT.Location = New System.Drawing.Point(288, 88)
        Me.cbITT.Name = "cbITT"
        Me.cbITT.Size = New System.Drawing.Size(48, 24)
        Me.cbITT.TabIndex = 49
        Me.cbITT.Text = "ITT"
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.Color.LightCyan
        Me.Button41.Location = New System.Drawing.Point(264, 92)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(14, 14)
        Me.Button41.TabIndex = 48
        '
        'cbBAT2
        '
        Me.cbBAT2.Location = New System.Drawing.Point(120, 116)
        Me.cbBAT2.Name = "cbBAT2"
        Me.cbBAT2.Size = New System.Drawing.Size(56, 24)
        Me.cbBAT2.TabIndex = 47
        Me.cbBAT2.Text = "BAT2"
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.Gold
        Me.Button40.Location = New System.Drawing.Point(96, 120)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(14, 14)
        Me.Button40.TabIndex = 46
        '
        'cbBAT1
        '
        Me.cbBAT1.Location = New System.Drawing.Point(120, 90)
        Me.cbBAT1.Name = "cbBAT1"
        Me.cbBAT1.Size = New System.Drawing.Size(56, 24)
        Me.cbBAT1.TabIndex = 45
        Me.cbBAT1.Text = "BAT1"
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.Gold
        Me.Button39.Location = New System.Drawing.Point(96, 94)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(14, 14)
        Me.Button39.TabIndex = 44
        '
        'cbBAT
        '
        Me.cbBAT.Location = New System.Drawing.Point(120, 62)
        Me.cbBAT.Name = "cbBAT"
        Me.cbBAT.Size = New System.Drawing.Size(48, 24)
        Me.cbBAT.TabIndex = 43
        Me.cbBAT.Text = "BAT"
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.Gold
        Me.Button38.Location = New System.Drawing.Point(96, 66)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(14, 14)
        Me.Button38.TabIndex = 42
        '
        'cbRFL
        '
        Me.cbRFL.Location = New System.Drawing.Point(456, 60)
        Me.cbRFL.Name = "cbRFL"
        Me.cbRFL.Size = New System.Drawing.Size(48, 24)
        Me.cbRFL.TabIndex = 41
        Me.cbRFL.Text = "RFL"
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button37.Location = New System.Drawing.Point(432, 64)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(14, 14)
        Me.Button37.TabIndex = 40
        '
        'cbLFL
        '
        Me.cbLFL.Location = New System.Drawing.Point(288, 116)
        Me.cbLFL.Name = "cbLFL"
        Me.cbLFL.Size = New System.Drawing.Size(48, 24)
        Me.cbLFL.TabIndex = 39
        Me.cbLFL.Text = "LFL"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button18.Location = New System.Drawing.Point(264, 120)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(14, 14)
        Me.Button18.TabIndex = 38
        '
        'cbAMP2
        '
        Me.cbAMP2.Location = New System.Drawing.Point(120, 34)
        Me.cbAMP2.Name = "cbAMP2"
        Me.cbAMP2.Size = New System.Drawing.Size(64, 24)
        Me.cbAMP2.TabIndex = 37
        Me.cbAMP2.Text = "AMP2"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gray
        Me.Button17.Location = New System.Drawing.Point(96, 38)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(14, 14)
        Me.Button17.TabIndex = 36
        '
        'cbAMP1
        '
        Me.cbAMP1.Location = New System.Drawing.Point(120, 6)
        Me.cbAMP1.Name = "cbAMP1"
        Me.cbAMP1.Size = New System.Drawing.Size(56, 24)
        Me.cbAMP1.TabIndex = 35
        Me.cbAMP1.Text = "AMP"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Gray
        Me.Button16.Location = New System.Drawing.Point(96, 10)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(14, 14)
        Me.Button16.TabIndex = 34
        '
        'cbDIF
        '
        Me.cbDIF.Location = New System.Drawing.Point(120, 202)
        Me.cbDIF.Name = "cbDIF"
        Me.cbDIF.Size = New System.Drawing.Size(48, 24)
        Me.cbDIF.TabIndex = 33
        Me.cbDIF.Text = "DIF"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Sienna
        Me.Button14.Location = New System.Drawing.Point(96, 206)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(14, 14)
        Me.Button14.TabIndex = 32
        '
        'cbFP
        '
        Me.cbFP.Location = New System.Drawing.Point(288, 4)
        Me.cbFP.Name = "cbFP"
        Me.cbFP.Size = New System.Drawing.Size(48, 24)
        Me.cbFP.TabIndex = 31
        Me.cbFP.Text = "FP"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.LimeGreen
        Me.Button15.Location = New System.Drawing.Point(264, 8)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(14, 14)
        Me.Button15.TabIndex = 30
        '
        'cbMAP
        '
        Me.cbMAP.Location = New System.Drawing.Point(288, 146)
        Me.cbMAP.Name = "cbMAP"
        Me.cbMAP.Size = New System.Drawing.Size(48, 24)
        Me.cbMAP.TabIndex = 29
        Me.cbMAP.Text = "MAP"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Bisque
        Me.Button13.Location = New System.Drawing.Point(264, 148)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(14, 14)
        Me.Button13.TabIndex = 28
        '
        'cbRPM
        '
        Me.cbRPM.Location = New System.Drawing.Point(456, 88)
        Me.cbRPM.Name = "cbRPM"
        Me.cbRPM.Size = New System.Drawing.Size(48, 24)
        Me.cbRPM.TabIndex = 27
        Me.cbRPM.Text = "RPM"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.DeepPink
        Me.Button12.Location = New System.Drawing.Point(432, 92)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(14, 14)
        Me.Button12.TabIndex = 26
        '
        'cbHP
        '
        Me.cbHP.Location = New System.Drawing.Point(288, 32)
        Me.cbHP.Name = "cbHP"
        Me.cbHP.Size = New System.Drawing.Size(48, 24)
        Me.cbHP.TabIndex = 25
        Me.cbHP.Text = "HP"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Button11.Location = New System.Drawing.Point(264, 38)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(14, 14)
        Me.Button11.TabIndex = 24
        '
        'cbFF
        '
        Me.cbFF.Location = New System.Drawing.Point(120, 228)
        Me.cbFF.Name = "cbFF"
        Me.cbFF.Size = New System.Drawing.Size(48, 24)
        Me.cbFF.TabIndex = 23
        Me.cbFF.Text = "FF"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Blue
        Me.Button10.Location = New System.Drawing.Point(96, 232)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(14, 14)
        Me.Button10.TabIndex = 22
        '
        'cbUSD
        '
        Me.cbUSD.Location = New System.Drawing.Point(456, 200)
        Me.cbUSD.Name = "cbUSD"
        Me.cbUSD.Size = New System.Drawing.Size(48, 24)
        Me.cbUSD.TabIndex = 21
        Me.cbUSD.Text = "USD"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.DarkKhaki
        Me.Button9.Location = New System.Drawing.Point(432, 204)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(14, 14)
        Me.Button9.TabIndex = 20
        '
        'cbIAT
        '
        Me.cbIAT.Location = New System.Drawing.Point(288, 60)
        Me.cbIAT.Name = "cbIAT"
        Me.cbIAT.Size = New System.Drawing.Size(48, 24)
        Me.cbIAT.TabIndex = 19
        Me.cbIAT.Text = "IAT"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.RosyBrown
        Me.Button8.Location = New System.Drawing.Point(264, 64)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(14, 14)
        Me.Button8.TabIndex = 18
        '
        'cbOAT
        '
        Me.cbOAT.Location = New System.Drawing.Point(288, 228)
        Me.cbOAT.Name = "cbOAT"
        Me.cbOAT.Size = New System.Drawing.Size(48, 24)
        Me.cbOAT.TabIndex = 17
        Me.cbOAT.Text = "OAT"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.SlateBlue
        Me.Button7.Location = New System.Drawing.Point(264, 232)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(14, 14)
        Me.Button7.TabIndex = 16
        '
        'cbCDT
        '
        Me.cbCDT.Location = New System.Drawing.Point(120, 144)
        Me.cbCDT.Name = "cbCDT"
        Me.cbCDT.Size = New System.Drawing.Size(48, 24)
        Me.cbCDT.TabIndex = 15
        Me.cbCDT.Text = "CDT"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Tomato
        Me.Button6.Location = New System.Drawing.Point(96, 148)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(14, 14)
        Me.Button6.TabIndex = 14
        '
        'cbOILP
        '
        Me.cbOILP.Location = New System.Drawing.Point(456, 32)
        Me.cbOILP.Name = "cbOILP"
        Me.cbOILP.Size = New System.Drawing.Size(56, 24)
        Me.cbOILP.TabIndex = 13
        Me.cbOILP.Text = "OILP"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Silver
        Me.Button5.Location = New System.Drawing.Point(432, 36)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(14, 14)
        Me.Button5.TabIndex = 12
        '
        'cbOILT
        '
        Me.cbOILT.Location = New System.Drawing.Point(456, 2)
        Me.cbOILT.Name = "cbOILT"
        Me.cbOILT.Size = New System.Drawing.Size(48, 24)
        Me.cbOILT.TabIndex = 11
        Me.cbOILT.Text = "OILT"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button4.Location = New System.Drawing.Point(432, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(14, 14)
        Me.Button4.TabIndex = 10
        '
        'cbCLD
        '
        Me.cbCLD.Location = New System.Drawing.Point(120, 174)
        Me.cbCLD.Name = "cbCLD"
        Me.cbCLD.Size = New System.Drawing.Size(56, 24)
        Me.cbCLD.TabIndex = 9
        Me.cbCLD.Text = "CLD"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.GreenYellow
        Me.Button3.Location = New System.Drawing.Point(96, 178)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(14, 14)
        Me.Button3.TabIndex = 8
        '
        'cbT2
        '
        Me.cbT2.Location = New System.Drawing.Point(456, 144)
        Me.cbT2.Name = "cbT2"
        Me.cbT2.Size = New System.Drawing.Size(40, 24)
        Me.cbT2.TabIndex = 7
        Me.cbT2.Text = "T2"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SandyBrown
        Me.Button2.Location = New System.Drawing.Point(432, 148)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(14, 14)
        Me.Button2.TabIndex = 6
        '
        'cbT1
        '
        Me.cbT1.Location = New System.Drawing.Point(456, 114)
        Me.cbT1.Name = "cbT1"
        Me.cbT1.Size = New System.Drawing.Size(40, 24)
        Me.cbT1.TabIndex = 5
        Me.cbT1.Text = "T1"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Purple
        Me.Button1.Location = New System.Drawing.Point(432, 118)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(14, 14)
        Me.Button1.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.sLineWidth)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 450)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(448, 40)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'sLineWidth
        '
        Me.sLineWidth.Location = New System.Drawing.Point(128, 12)
        Me.sLineWidth.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.sLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sLineWidth.Name = "sLineWidth"
        Me.sLineWidth.Size = New System.Drawing.Size(50, 20)
        Me.sLineWidth.TabIndex = 1
        Me.sLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Trace Line Width:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnTSelAll)
        Me.TabPage2.Controls.Add(Me.btnClearAllT)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(888, 494)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Twin Engines"
        '
        'btnTSelAll
        '
        Me.btnTSelAll.Location = New System.Drawing.Point(456, 464)
        Me.btnTSelAll.Name = "btnTSelAll"
        Me.btnTSelAll.Size = New System.Drawing.Size(64, 23)
        Me.btnTSelAll.TabIndex = 12
        Me.btnTSelAll.Text = "Select All"
        '
        'btnClearAllT
        '
        Me.btnClearAllT.Location = New System.Drawing.Point(528, 464)
        Me.btnClearAllT.Name = "btnClearAllT"
        Me.btnClearAllT.Size = New System.Drawing.Size(64, 23)
        Me.btnClearAllT.TabIndex = 11
        Me.btnClearAllT.Text = "Clear All"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tLineWidth)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 456)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 35)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'tLineWidth
        '
        Me.tLineWidth.Location = New System.Drawing.Point(128, 10)
        Me.tLineWidth.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.tLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tLineWidth.Name = "tLineWidth"
        Me.tLineWidth.Size = New System.Drawing.Size(50, 20)
        Me.tLineWidth.TabIndex = 1
        Me.tLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(32, 12)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 15)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Trace Line Width:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.Label72)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.Panel11)
        Me.GroupBox8.Controls.Add(Me.Label74)
        Me.GroupBox8.Controls.Add(Me.Label75)
        Me.GroupBox8.Controls.Add(Me.Label73)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(832, 296)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "View Additional Options "
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(624, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 67
        Me.Label70.Text = "Display:"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(592, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(40, 16)
        Me.Label71.TabIndex = 66
        Me.Label71.Text = "Color:"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(544, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(48, 16)
        Me.Label72.TabIndex = 65
        Me.Label72.Text = "Y-Axis#:"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(488, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 16)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Display:"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(456, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 16)
        Me.Label23.TabIndex = 63
        Me.Label23.Text = "Color:"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(408, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(48, 16)
        Me.Label69.TabIndex = 62
        Me.Label69.Text = "Y-Axis#:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(360, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 16)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Display:"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(328, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Color:"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(280, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Y-Axis#:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(224, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Display:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(192, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "Color:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(144, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Y-Axis#:"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(88, 16)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(48, 16)
        Me.Label68.TabIndex = 55
        Me.Label68.Text = "Display:"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(56, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(40, 16)
        Me.Label67.TabIndex = 54
        Me.Label67.Text = "Color:"
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 16)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(48, 16)
        Me.Label66.TabIndex = 53
        Me.Label66.Text = "Y-Axis#:"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel94)
        Me.Panel11.Controls.Add(Me.cbTAMP2)
        Me.Panel11.Controls.Add(Me.btnTAMP2)
        Me.Panel11.Controls.Add(Me.Panel93)
        Me.Panel11.Controls.Add(Me.cbAMP)
        Me.Panel11.Controls.Add(Me.btnAMP)
        Me.Panel11.Controls.Add(Me.Panel92)
        Me.Panel11.Controls.Add(Me.cbTBAT2)
        Me.Panel11.Controls.Add(Me.btnTBAT2)
        Me.Panel11.Controls.Add(Me.Panel82)
        Me.Panel11.Controls.Add(Me.cbRHYD2)
    End Sub

End Class
End Namespace
