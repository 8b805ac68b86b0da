Namespace EzTrends
Partial Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Panel48.Location = New System.Drawing.Point(321, 86)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(66, 28)
        Me.Panel48.TabIndex = 68
        Me.nRPMAxis.Location = New System.Drawing.Point(34, 4)
        Me.nRPMAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRPMAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRPMAxis.Name = "nRPMAxis"
        Me.nRPMAxis.Size = New System.Drawing.Size(29, 20)
        Me.nRPMAxis.TabIndex = 1
        Me.nRPMAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label44.Location = New System.Drawing.Point(0, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(41, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Y-Axis:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel49.Controls.Add(Me.nHPAxis)
        Me.Panel49.Controls.Add(Me.Label45)
        Me.Panel49.Location = New System.Drawing.Point(161, 30)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(66, 28)
        Me.Panel49.TabIndex = 66
        Me.nHPAxis.Location = New System.Drawing.Point(34, 4)
        Me.nHPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHPAxis.Name = "nHPAxis"
        Me.nHPAxis.Size = New System.Drawing.Size(29, 20)
        Me.nHPAxis.TabIndex = 1
        Me.nHPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label45.Location = New System.Drawing.Point(0, 6)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 16)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Y-Axis:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel50.Controls.Add(Me.nFFAxis)
        Me.Panel50.Controls.Add(Me.Label46)
        Me.Panel50.Location = New System.Drawing.Point(7, 226)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(66, 28)
        Me.Panel50.TabIndex = 65
        Me.nFFAxis.Location = New System.Drawing.Point(34, 4)
        Me.nFFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nFFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFFAxis.Name = "nFFAxis"
        Me.nFFAxis.Size = New System.Drawing.Size(29, 20)
        Me.nFFAxis.TabIndex = 1
        Me.nFFAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.Label46.Location = New System.Drawing.Point(0, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(41, 16)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Y-Axis:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel51.Controls.Add(Me.nAMP2Axis)
        Me.Panel51.Controls.Add(Me.Label47)
        Me.Panel51.Location = New System.Drawing.Point(7, 30)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(66, 28)
        Me.Panel51.TabIndex = 67
        Me.nAMP2Axis.Location = New System.Drawing.Point(34, 4)
        Me.nAMP2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nAMP2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nAMP2Axis.Name = "nAMP2Axis"
        Me.nAMP2Axis.Size = New System.Drawing.Size(29, 20)
        Me.nAMP2Axis.TabIndex = 1
        Me.nAMP2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label47.Location = New System.Drawing.Point(0, 6)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(41, 16)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Y-Axis:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel42.Controls.Add(Me.nUSDAxis)
        Me.Panel42.Controls.Add(Me.Label38)
        Me.Panel42.Location = New System.Drawing.Point(321, 198)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(66, 28)
        Me.Panel42.TabIndex = 64
        Me.nUSDAxis.Location = New System.Drawing.Point(34, 4)
        Me.nUSDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nUSDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nUSDAxis.Name = "nUSDAxis"
        Me.nUSDAxis.Size = New System.Drawing.Size(29, 20)
        Me.nUSDAxis.TabIndex = 1
        Me.nUSDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label38.Location = New System.Drawing.Point(0, 6)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 16)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Y-Axis:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel34.Controls.Add(Me.nOATAxis)
        Me.Panel34.Controls.Add(Me.Label30)
        Me.Panel34.Location = New System.Drawing.Point(161, 226)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(66, 28)
        Me.Panel34.TabIndex = 63
        Me.nOATAxis.Location = New System.Drawing.Point(34, 4)
        Me.nOATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOATAxis.Name = "nOATAxis"
        Me.nOATAxis.Size = New System.Drawing.Size(29, 20)
        Me.nOATAxis.TabIndex = 1
        Me.nOATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label30.Location = New System.Drawing.Point(0, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Y-Axis:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel35.Controls.Add(Me.nCDTAxis)
        Me.Panel35.Controls.Add(Me.Label31)
        Me.Panel35.Location = New System.Drawing.Point(7, 142)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(66, 28)
        Me.Panel35.TabIndex = 62
        Me.nCDTAxis.Location = New System.Drawing.Point(34, 4)
        Me.nCDTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nCDTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nCDTAxis.Name = "nCDTAxis"
        Me.nCDTAxis.Size = New System.Drawing.Size(29, 20)
        Me.nCDTAxis.TabIndex = 1
        Me.nCDTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Label31.Location = New System.Drawing.Point(0, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 16)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Y-Axis:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel36.Controls.Add(Me.nOILPAxis)
        Me.Panel36.Controls.Add(Me.Label32)
        Me.Panel36.Location = New System.Drawing.Point(321, 30)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(66, 28)
        Me.Panel36.TabIndex = 61
        Me.nOILPAxis.Location = New System.Drawing.Point(34, 4)
        Me.nOILPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOILPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOILPAxis.Name = "nOILPAxis"
        Me.nOILPAxis.Size = New System.Drawing.Size(29, 20)
        Me.nOILPAxis.TabIndex = 1
        Me.nOILPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label32.Location = New System.Drawing.Point(0, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 16)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Y-Axis:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel37.Controls.Add(Me.nOILTAxis)
        Me.Panel37.Controls.Add(Me.Label33)
        Me.Panel37.Location = New System.Drawing.Point(321, 2)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(66, 28)
        Me.Panel37.TabIndex = 60
        Me.nOILTAxis.Location = New System.Drawing.Point(34, 4)
        Me.nOILTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOILTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOILTAxis.Name = "nOILTAxis"
        Me.nOILTAxis.Size = New System.Drawing.Size(29, 20)
        Me.nOILTAxis.TabIndex = 1
        Me.nOILTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Label33.Location = New System.Drawing.Point(0, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 16)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Y-Axis:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel38.Controls.Add(Me.nCLDAxis)
        Me.Panel38.Controls.Add(Me.Label34)
        Me.Panel38.Location = New System.Drawing.Point(7, 170)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(66, 28)
        Me.Panel38.TabIndex = 59
        Me.nCLDAxis.Location = New System.Drawing.Point(34, 4)
        Me.nCLDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nCLDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nCLDAxis.Name = "nCLDAxis"
        Me.nCLDAxis.Size = New System.Drawing.Size(29, 20)
        Me.nCLDAxis.TabIndex = 1
        Me.nCLDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Label34.Location = New System.Drawing.Point(0, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Y-Axis:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel39.Controls.Add(Me.nT2Axis)
        Me.Panel39.Controls.Add(Me.Label35)
        Me.Panel39.Location = New System.Drawing.Point(321, 142)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(66, 28)
        Me.Panel39.TabIndex = 57
        Me.nT2Axis.Location = New System.Drawing.Point(34, 4)
        Me.nT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nT2Axis.Name = "nT2Axis"
        Me.nT2Axis.Size = New System.Drawing.Size(29, 20)
        Me.nT2Axis.TabIndex = 1
        Me.nT2Axis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Label35.Location = New System.Drawing.Point(0, 6)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 16)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Y-Axis:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel40.Controls.Add(Me.nT1Axis)
        Me.Panel40.Controls.Add(Me.Label36)
        Me.Panel40.Location = New System.Drawing.Point(321, 114)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(66, 28)
        Me.Panel40.TabIndex = 56
        Me.nT1Axis.Location = New System.Drawing.Point(34, 4)
        Me.nT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nT1Axis.Name = "nT1Axis"
        Me.nT1Axis.Size = New System.Drawing.Size(29, 20)
        Me.nT1Axis.TabIndex = 1
        Me.nT1Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label36.Location = New System.Drawing.Point(0, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 16)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Y-Axis:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel41.Controls.Add(Me.nIATAxis)
        Me.Panel41.Controls.Add(Me.Label37)
        Me.Panel41.Location = New System.Drawing.Point(161, 58)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(66, 28)
        Me.Panel41.TabIndex = 58
        Me.nIATAxis.Location = New System.Drawing.Point(34, 4)
        Me.nIATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nIATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nIATAxis.Name = "nIATAxis"
        Me.nIATAxis.Size = New System.Drawing.Size(29, 20)
        Me.nIATAxis.TabIndex = 1
        Me.nIATAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Label37.Location = New System.Drawing.Point(0, 6)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 16)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Y-Axis:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbTORQ.Location = New System.Drawing.Point(414, 174)
        Me.cbTORQ.Name = "cbTORQ"
        Me.cbTORQ.Size = New System.Drawing.Size(58, 24)
        Me.cbTORQ.TabIndex = 55
        Me.cbTORQ.Text = "TORQ"
        Me.Button44.BackColor = System.Drawing.Color.Firebrick
        Me.Button44.Location = New System.Drawing.Point(393, 177)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(14, 14)
        Me.Button44.TabIndex = 54
        Me.Button44.UseVisualStyleBackColor = False
        Me.cbNP.Location = New System.Drawing.Point(253, 202)
        Me.cbNP.Name = "cbNP"
        Me.cbNP.Size = New System.Drawing.Size(55, 24)
        Me.cbNP.TabIndex = 53
        Me.cbNP.Text = "NP"
        Me.Button43.BackColor = System.Drawing.Color.Pink
        Me.Button43.Location = New System.Drawing.Point(234, 206)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(14, 14)
        Me.Button43.TabIndex = 52
        Me.Button43.UseVisualStyleBackColor = False
        Me.cbNG.Location = New System.Drawing.Point(253, 174)
        Me.cbNG.Name = "cbNG"
        Me.cbNG.Size = New System.Drawing.Size(55, 24)
        Me.cbNG.TabIndex = 51
        Me.cbNG.Text = "NG"
        Me.Button42.BackColor = System.Drawing.Color.Plum
        Me.Button42.Location = New System.Drawing.Point(234, 178)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(14, 14)
        Me.Button42.TabIndex = 50
        Me.Button42.UseVisualStyleBackColor = False
        Me.cbITT.BackColor = System.Drawing.SystemColors.Control
        Me.cbITT.Location = New System.Drawing.Point(253, 90)
        Me.cbITT.Name = "cbITT"
        Me.cbITT.Size = New System.Drawing.Size(55, 24)
        Me.cbITT.TabIndex = 49
        Me.cbITT.Text = "ITT"
        Me.cbITT.UseVisualStyleBackColor = False
        Me.Button41.BackColor = System.Drawing.Color.LightCyan
        Me.Button41.Location = New System.Drawing.Point(234, 94)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(14, 14)
        Me.Button41.TabIndex = 48
        Me.Button41.UseVisualStyleBackColor = False
        Me.cbBAT2.Location = New System.Drawing.Point(102, 116)
        Me.cbBAT2.Name = "cbBAT2"
        Me.cbBAT2.Size = New System.Drawing.Size(55, 24)
        Me.cbBAT2.TabIndex = 47
        Me.cbBAT2.Text = "BAT2"
        Me.Button40.BackColor = System.Drawing.Color.Gold
        Me.Button40.Location = New System.Drawing.Point(82, 120)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(14, 14)
        Me.Button40.TabIndex = 46
        Me.Button40.UseVisualStyleBackColor = False
        Me.cbBAT1.Location = New System.Drawing.Point(102, 90)
        Me.cbBAT1.Name = "cbBAT1"
        Me.cbBAT1.Size = New System.Drawing.Size(55, 24)
        Me.cbBAT1.TabIndex = 45
        Me.cbBAT1.Text = "BAT1"
        Me.Button39.BackColor = System.Drawing.Color.Gold
        Me.Button39.Location = New System.Drawing.Point(82, 94)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(14, 14)
        Me.Button39.TabIndex = 44
        Me.Button39.UseVisualStyleBackColor = False
        Me.cbBAT.Location = New System.Drawing.Point(102, 62)
        Me.cbBAT.Name = "cbBAT"
        Me.cbBAT.Size = New System.Drawing.Size(55, 24)
        Me.cbBAT.TabIndex = 43
        Me.cbBAT.Text = "BAT"
        Me.Button38.BackColor = System.Drawing.Color.Gold
        Me.Button38.Location = New System.Drawing.Point(82, 66)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(14, 14)
        Me.Button38.TabIndex = 42
        Me.Button38.UseVisualStyleBackColor = False
        Me.cbRFL.Location = New System.Drawing.Point(414, 62)
        Me.cbRFL.Name = "cbRFL"
        Me.cbRFL.Size = New System.Drawing.Size(55, 24)
        Me.cbRFL.TabIndex = 41
        Me.cbRFL.Text = "RFL"
        Me.Button37.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button37.Location = New System.Drawing.Point(393, 66)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(14, 14)
        Me.Button37.TabIndex = 40
        Me.Button37.UseVisualStyleBackColor = False
        Me.cbLFL.Location = New System.Drawing.Point(253, 116)
        Me.cbLFL.Name = "cbLFL"
        Me.cbLFL.Size = New System.Drawing.Size(55, 24)
        Me.cbLFL.TabIndex = 39
        Me.cbLFL.Text = "LFL"
        Me.Button18.BackColor = System.Drawing.Color.RoyalBlue
        Me.Button18.Location = New System.Drawing.Point(234, 120)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(14, 14)
        Me.Button18.TabIndex = 38
        Me.Button18.UseVisualStyleBackColor = False
        Me.cbAMP2.Location = New System.Drawing.Point(102, 34)
        Me.cbAMP2.Name = "cbAMP2"
        Me.cbAMP2.Size = New System.Drawing.Size(55, 24)
        Me.cbAMP2.TabIndex = 37
        Me.cbAMP2.Text = "AMP2"
        Me.Button17.BackColor = System.Drawing.Color.Gray
        Me.Button17.Location = New System.Drawing.Point(82, 38)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(14, 14)
        Me.Button17.TabIndex = 36
        Me.Button17.UseVisualStyleBackColor = False
        Me.cbAMP1.Location = New System.Drawing.Point(102, 6)
        Me.cbAMP1.Name = "cbAMP1"
        Me.cbAMP1.Size = New System.Drawing.Size(55, 24)
        Me.cbAMP1.TabIndex = 35
        Me.cbAMP1.Text = "AMP"
        Me.Button16.BackColor = System.Drawing.Color.Gray
        Me.Button16.Location = New System.Drawing.Point(82, 10)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(14, 14)
        Me.Button16.TabIndex = 34
        Me.Button16.UseVisualStyleBackColor = False
        Me.cbDIF.Location = New System.Drawing.Point(102, 202)
        Me.cbDIF.Name = "cbDIF"
        Me.cbDIF.Size = New System.Drawing.Size(55, 24)
        Me.cbDIF.TabIndex = 33
        Me.cbDIF.Text = "DIF"
        Me.Button14.BackColor = System.Drawing.Color.Sienna
        Me.Button14.Location = New System.Drawing.Point(82, 206)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(14, 14)
        Me.Button14.TabIndex = 32
        Me.Button14.UseVisualStyleBackColor = False
        Me.cbFP.Location = New System.Drawing.Point(253, 6)
        Me.cbFP.Name = "cbFP"
        Me.cbFP.Size = New System.Drawing.Size(55, 24)
        Me.cbFP.TabIndex = 31
        Me.cbFP.Text = "FP"
        Me.Button15.BackColor = System.Drawing.Color.LimeGreen
        Me.Button15.Location = New System.Drawing.Point(234, 10)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(14, 14)
        Me.Button15.TabIndex = 30
        Me.Button15.UseVisualStyleBackColor = False
        Me.cbMAP.Location = New System.Drawing.Point(253, 146)
        Me.cbMAP.Name = "cbMAP"
        Me.cbMAP.Size = New System.Drawing.Size(55, 24)
        Me.cbMAP.TabIndex = 29
        Me.cbMAP.Text = "MAP"
        Me.Button13.BackColor = System.Drawing.Color.Bisque
        Me.Button13.Location = New System.Drawing.Point(234, 150)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(14, 14)
        Me.Button13.TabIndex = 28
        Me.Button13.UseVisualStyleBackColor = False
        Me.cbRPM.Location = New System.Drawing.Point(414, 90)
        Me.cbRPM.Name = "cbRPM"
        Me.cbRPM.Size = New System.Drawing.Size(55, 24)
        Me.cbRPM.TabIndex = 27
        Me.cbRPM.Text = "RPM"
        Me.Button12.BackColor = System.Drawing.Color.DeepPink
        Me.Button12.Location = New System.Drawing.Point(393, 94)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(14, 14)
        Me.Button12.TabIndex = 26
        Me.Button12.UseVisualStyleBackColor = False
        Me.cbHP.Location = New System.Drawing.Point(253, 34)
        Me.cbHP.Name = "cbHP"
        Me.cbHP.Size = New System.Drawing.Size(55, 24)
        Me.cbHP.TabIndex = 25
        Me.cbHP.Text = "HP"
        Me.Button11.BackColor = System.Drawing.Color.DarkTurquoise
        Me.Button11.Location = New System.Drawing.Point(234, 38)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(14, 14)
        Me.Button11.TabIndex = 24
        Me.Button11.UseVisualStyleBackColor = False
        Me.cbFF.Location = New System.Drawing.Point(102, 230)
        Me.cbFF.Name = "cbFF"
        Me.cbFF.Size = New System.Drawing.Size(55, 24)
        Me.cbFF.TabIndex = 23
        Me.cbFF.Text = "FF"
        Me.Button10.BackColor = System.Drawing.Color.Blue
        Me.Button10.Location = New System.Drawing.Point(82, 232)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(14, 14)
        Me.Button10.TabIndex = 22
        Me.Button10.UseVisualStyleBackColor = False
        Me.cbUSD.Location = New System.Drawing.Point(414, 202)
        Me.cbUSD.Name = "cbUSD"
        Me.cbUSD.Size = New System.Drawing.Size(55, 24)
        Me.cbUSD.TabIndex = 21
        Me.cbUSD.Text = "USD"
        Me.Button9.BackColor = System.Drawing.Color.DarkKhaki
        Me.Button9.Location = New System.Drawing.Point(393, 205)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(14, 14)
        Me.Button9.TabIndex = 20
        Me.Button9.UseVisualStyleBackColor = False
        Me.cbIAT.Location = New System.Drawing.Point(253, 62)
        Me.cbIAT.Name = "cbIAT"
        Me.cbIAT.Size = New System.Drawing.Size(55, 24)
        Me.cbIAT.TabIndex = 19
        Me.cbIAT.Text = "IAT"
        Me.Button8.BackColor = System.Drawing.Color.RosyBrown
        Me.Button8.Location = New System.Drawing.Point(234, 66)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(14, 14)
        Me.Button8.TabIndex = 18
        Me.Button8.UseVisualStyleBackColor = False
        Me.cbOAT.Location = New System.Drawing.Point(253, 230)
        Me.cbOAT.Name = "cbOAT"
        Me.cbOAT.Size = New System.Drawing.Size(55, 24)
        Me.cbOAT.TabIndex = 17
        Me.cbOAT.Text = "OAT"
        Me.Button7.BackColor = System.Drawing.Color.SlateBlue
        Me.Button7.Location = New System.Drawing.Point(234, 232)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(14, 14)
        Me.Button7.TabIndex = 16
        Me.Button7.UseVisualStyleBackColor = False
        Me.cbCDT.Location = New System.Drawing.Point(102, 146)
        Me.cbCDT.Name = "cbCDT"
        Me.cbCDT.Size = New System.Drawing.Size(55, 24)
        Me.cbCDT.TabIndex = 15
        Me.cbCDT.Text = "CDT"
        Me.Button6.BackColor = System.Drawing.Color.Tomato
        Me.Button6.Location = New System.Drawing.Point(82, 150)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(14, 14)
        Me.Button6.TabIndex = 14
        Me.Button6.UseVisualStyleBackColor = False
        Me.cbOILP.Location = New System.Drawing.Point(414, 34)
        Me.cbOILP.Name = "cbOILP"
        Me.cbOILP.Size = New System.Drawing.Size(55, 24)
        Me.cbOILP.TabIndex = 13
        Me.cbOILP.Text = "OILP"
        Me.Button5.BackColor = System.Drawing.Color.Silver
        Me.Button5.Location = New System.Drawing.Point(393, 38)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(14, 14)
        Me.Button5.TabIndex = 12
        Me.Button5.UseVisualStyleBackColor = False
        Me.cbOILT.Location = New System.Drawing.Point(414, 6)
        Me.cbOILT.Name = "cbOILT"
        Me.cbOILT.Size = New System.Drawing.Size(55, 24)
        Me.cbOILT.TabIndex = 11
        Me.cbOILT.Text = "OILT"
        Me.Button4.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button4.Location = New System.Drawing.Point(393, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(14, 14)
        Me.Button4.TabIndex = 10
        Me.Button4.UseVisualStyleBackColor = False
        Me.cbCLD.Location = New System.Drawing.Point(102, 174)
        Me.cbCLD.Name = "cbCLD"
        Me.cbCLD.Size = New System.Drawing.Size(55, 24)
        Me.cbCLD.TabIndex = 9
        Me.cbCLD.Text = "CLD"
        Me.Button3.BackColor = System.Drawing.Color.GreenYellow
        Me.Button3.Location = New System.Drawing.Point(82, 178)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(14, 14)
        Me.Button3.TabIndex = 8
        Me.Button3.UseVisualStyleBackColor = False
        Me.cbT2.Location = New System.Drawing.Point(414, 146)
        Me.cbT2.Name = "cbT2"
        Me.cbT2.Size = New System.Drawing.Size(55, 24)
        Me.cbT2.TabIndex = 7
        Me.cbT2.Text = "T2"
        Me.Button2.BackColor = System.Drawing.Color.SandyBrown
        Me.Button2.Location = New System.Drawing.Point(393, 150)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(14, 14)
        Me.Button2.TabIndex = 6
        Me.Button2.UseVisualStyleBackColor = False
        Me.cbT1.Location = New System.Drawing.Point(414, 116)
        Me.cbT1.Name = "cbT1"
        Me.cbT1.Size = New System.Drawing.Size(55, 24)
        Me.cbT1.TabIndex = 5
        Me.cbT1.Text = "T1"
        Me.Button1.BackColor = System.Drawing.Color.Purple
        Me.Button1.Location = New System.Drawing.Point(393, 120)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(14, 14)
        Me.Button1.TabIndex = 4
        Me.Button1.UseVisualStyleBackColor = False
        Me.GroupBox5.Controls.Add(Me.sLineWidth)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 450)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(375, 40)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.sLineWidth.Location = New System.Drawing.Point(107, 12)
        Me.sLineWidth.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.sLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.sLineWidth.Name = "sLineWidth"
        Me.sLineWidth.Size = New System.Drawing.Size(41, 20)
        Me.sLineWidth.TabIndex = 1
        Me.sLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label1.Location = New System.Drawing.Point(27, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Trace Line Width:"
        Me.TabPage2.Controls.Add(Me.btnTSelAll)
        Me.TabPage2.Controls.Add(Me.btnClearAllT)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(848, 494)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Twin Engines"
        Me.btnTSelAll.Location = New System.Drawing.Point(382, 464)
        Me.btnTSelAll.Name = "btnTSelAll"
        Me.btnTSelAll.Size = New System.Drawing.Size(52, 23)
        Me.btnTSelAll.TabIndex = 12
        Me.btnTSelAll.Text = "Select All"
        Me.btnClearAllT.Location = New System.Drawing.Point(441, 464)
        Me.btnClearAllT.Name = "btnClearAllT"
        Me.btnClearAllT.Size = New System.Drawing.Size(52, 23)
        Me.btnClearAllT.TabIndex = 11
        Me.btnClearAllT.Text = "Clear All"
        Me.GroupBox1.Controls.Add(Me.tLineWidth)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 456)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 35)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.tLineWidth.Location = New System.Drawing.Point(107, 10)
        Me.tLineWidth.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.tLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tLineWidth.Name = "tLineWidth"
        Me.tLineWidth.Size = New System.Drawing.Size(41, 20)
        Me.tLineWidth.TabIndex = 1
        Me.tLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label48.Location = New System.Drawing.Point(27, 12)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 15)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Trace Line Width:"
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
        Me.GroupBox8.Location = New System.Drawing.Point(7, 160)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(838, 296)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "View Additional Options "
        Me.Label70.Location = New System.Drawing.Point(632, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(42, 16)
        Me.Label70.TabIndex = 67
        Me.Label70.Text = "Display"
        Me.Label71.Location = New System.Drawing.Point(604, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(34, 16)
        Me.Label71.TabIndex = 66
        Me.Label71.Text = "Color:"
        Me.Label72.Location = New System.Drawing.Point(564, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(40, 16)
        Me.Label72.TabIndex = 65
        Me.Label72.Text = "Y-Axis#:"
        Me.Label20.Location = New System.Drawing.Point(497, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(42, 16)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "Display"
        Me.Label23.Location = New System.Drawing.Point(472, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 16)
        Me.Label23.TabIndex = 63
        Me.Label23.Text = "Color:"
        Me.Label69.Location = New System.Drawing.Point(431, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(41, 16)
        Me.Label69.TabIndex = 62
        Me.Label69.Text = "Y-Axis#:"
        Me.Label11.Location = New System.Drawing.Point(352, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 16)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Display"
        Me.Label12.Location = New System.Drawing.Point(323, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 16)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Color:"
        Me.Label13.Location = New System.Drawing.Point(284, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 16)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Y-Axis#:"
        Me.Label8.Location = New System.Drawing.Point(210, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 16)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Display"
        Me.Label9.Location = New System.Drawing.Point(184, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "Color:"
        Me.Label10.Location = New System.Drawing.Point(144, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Y-Axis#:"
        Me.Label68.Location = New System.Drawing.Point(73, 16)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(41, 16)
        Me.Label68.TabIndex = 55
        Me.Label68.Text = "Display:"
        Me.Label67.Location = New System.Drawing.Point(47, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(35, 16)
        Me.Label67.TabIndex = 54
        Me.Label67.Text = "Color:"
        Me.Label66.Location = New System.Drawing.Point(7, 16)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 16)
        Me.Label66.TabIndex = 53
        Me.Label66.Text = "Y-Axis#:"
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
        Me.Panel11.Controls.Add(Me.btnRHYD2)
        Me.Panel11.Controls.Add(Me.Panel90)
        Me.Panel11.Controls.Add(Me.Panel83)
        Me.Panel11.Controls.Add(Me.cbRHYD)
        Me.Panel11.Controls.Add(Me.btnRHYD)
        Me.Panel11.Controls.Add(Me.Panel84)
        Me.Panel11.Controls.Add(Me.cbRITT)
        Me.Panel11.Controls.Add(Me.btnRITT)
        Me.Panel11.Controls.Add(Me.cbRTRQ)
        Me.Panel11.Controls.Add(Me.btnRTRQ)
        Me.Panel11.Controls.Add(Me.Panel85)
        Me.Panel11.Controls.Add(Me.cbRNP)
        Me.Panel11.Controls.Add(Me.btnRNP)
        Me.Panel11.Controls.Add(Me.cbRNG)
        Me.Panel11.Controls.Add(Me.btnRNG)
        Me.Panel11.Controls.Add(Me.Panel86)
        Me.Panel11.Controls.Add(Me.cbRHP)
        Me.Panel11.Controls.Add(Me.btnRHP)
        Me.Panel11.Controls.Add(Me.Panel87)
        Me.Panel11.Controls.Add(Me.cbRFP)
        Me.Panel11.Controls.Add(Me.btnRFP)
        Me.Panel11.Controls.Add(Me.Panel88)
        Me.Panel11.Controls.Add(Me.cbRIAT)
        Me.Panel11.Controls.Add(Me.btnRIAT)
        Me.Panel11.Controls.Add(Me.Panel89)
        Me.Panel11.Controls.Add(Me.cbROILP)
        Me.Panel11.Controls.Add(Me.btnROILP)
        Me.Panel11.Controls.Add(Me.Panel81)
        Me.Panel11.Controls.Add(Me.cbRFL3)
        Me.Panel11.Controls.Add(Me.btnRFL3)
        Me.Panel11.Controls.Add(Me.Panel80)
        Me.Panel11.Controls.Add(Me.cbRFL2)
        Me.Panel11.Controls.Add(Me.btnRFL2)
        Me.Panel11.Controls.Add(Me.Panel79)
        Me.Panel11.Controls.Add(Me.cbTRFL)
        Me.Panel11.Controls.Add(Me.btnTRFL)
        Me.Panel11.Controls.Add(Me.Panel78)
        Me.Panel11.Controls.Add(Me.cbRFF2)
        Me.Panel11.Controls.Add(Me.btnRFF2)
        Me.Panel11.Controls.Add(Me.Panel77)
        Me.Panel11.Controls.Add(Me.cbLHYD2)
        Me.Panel11.Controls.Add(Me.btnLHYD2)
        Me.Panel11.Controls.Add(Me.Panel76)
        Me.Panel11.Controls.Add(Me.cbLHYD)
        Me.Panel11.Controls.Add(Me.btnLHYD)
        Me.Panel11.Controls.Add(Me.Panel75)
        Me.Panel11.Controls.Add(Me.cbLITT)
        Me.Panel11.Controls.Add(Me.btnLITT)
        Me.Panel11.Controls.Add(Me.Panel74)
        Me.Panel11.Controls.Add(Me.cbLTRQ)
        Me.Panel11.Controls.Add(Me.btnLTRQ)
        Me.Panel11.Controls.Add(Me.Panel73)
        Me.Panel11.Controls.Add(Me.cbLNP)
        Me.Panel11.Controls.Add(Me.btnLNP)
        Me.Panel11.Controls.Add(Me.Panel72)
        Me.Panel11.Controls.Add(Me.cbLNG)
        Me.Panel11.Controls.Add(Me.btnLNG)
        Me.Panel11.Controls.Add(Me.Panel71)
        Me.Panel11.Controls.Add(Me.cbLFL3)
    End Sub

End Class
End Namespace
