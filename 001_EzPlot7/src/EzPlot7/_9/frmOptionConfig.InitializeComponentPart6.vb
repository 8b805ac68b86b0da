Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        '
        'Panel77
        '
        Me.Panel77.Name = "Panel77"
        Me.Panel77.Size = New System.Drawing.Size(48, 28)
        Me.Panel77.TabIndex = 115
        '
        'nLHYD2Axis
        '
        Me.nLHYD2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nLHYD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLHYD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLHYD2Axis.Name = "nLHYD2Axis"
        Me.nLHYD2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nLHYD2Axis.TabIndex = 1
        Me.nLHYD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLHYD2
        '
        Me.cbLHYD2.Location = New System.Drawing.Point(496, 128)
        Me.cbLHYD2.Name = "cbLHYD2"
        Me.cbLHYD2.Size = New System.Drawing.Size(56, 24)
        Me.cbLHYD2.TabIndex = 114
        Me.cbLHYD2.Text = "LHYD2"
        '
        'btnLHYD2
        '
        Me.btnLHYD2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnLHYD2.Location = New System.Drawing.Point(472, 132)
        Me.btnLHYD2.Name = "btnLHYD2"
        Me.btnLHYD2.Size = New System.Drawing.Size(14, 14)
        Me.btnLHYD2.TabIndex = 113
        '
        'Panel76
        '
        Me.Panel76.Controls.Add(Me.nLHYDAxis)
        Me.Panel76.Location = New System.Drawing.Point(416, 104)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(48, 28)
        Me.Panel76.TabIndex = 112
        '
        'nLHYDAxis
        '
        Me.nLHYDAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLHYDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLHYDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLHYDAxis.Name = "nLHYDAxis"
        Me.nLHYDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLHYDAxis.TabIndex = 1
        Me.nLHYDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLHYD
        '
        Me.cbLHYD.Location = New System.Drawing.Point(496, 102)
        Me.cbLHYD.Name = "cbLHYD"
        Me.cbLHYD.Size = New System.Drawing.Size(56, 24)
        Me.cbLHYD.TabIndex = 111
        Me.cbLHYD.Text = "LHYD"
        '
        'btnLHYD
        '
        Me.btnLHYD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnLHYD.Location = New System.Drawing.Point(472, 108)
        Me.btnLHYD.Name = "btnLHYD"
        Me.btnLHYD.Size = New System.Drawing.Size(14, 14)
        Me.btnLHYD.TabIndex = 110
        '
        'Panel75
        '
        Me.Panel75.Controls.Add(Me.nLITTAxis)
        Me.Panel75.Location = New System.Drawing.Point(416, 80)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(48, 28)
        Me.Panel75.TabIndex = 109
        '
        'nLITTAxis
        '
        Me.nLITTAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLITTAxis.Name = "nLITTAxis"
        Me.nLITTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLITTAxis.TabIndex = 1
        Me.nLITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbLITT
        '
        Me.cbLITT.Location = New System.Drawing.Point(496, 78)
        Me.cbLITT.Name = "cbLITT"
        Me.cbLITT.Size = New System.Drawing.Size(56, 24)
        Me.cbLITT.TabIndex = 108
        Me.cbLITT.Text = "LITT"
        '
        'btnLITT
        '
        Me.btnLITT.BackColor = System.Drawing.Color.LightCyan
        Me.btnLITT.Location = New System.Drawing.Point(472, 84)
        Me.btnLITT.Name = "btnLITT"
        Me.btnLITT.Size = New System.Drawing.Size(14, 14)
        Me.btnLITT.TabIndex = 107
        '
        'Panel74
        '
        Me.Panel74.Controls.Add(Me.nLTRQAxis)
        Me.Panel74.Location = New System.Drawing.Point(416, 56)
        Me.Panel74.Name = "Panel74"
        Me.Panel74.Size = New System.Drawing.Size(48, 28)
        Me.Panel74.TabIndex = 106
        '
        'nLTRQAxis
        '
        Me.nLTRQAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLTRQAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLTRQAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLTRQAxis.Name = "nLTRQAxis"
        Me.nLTRQAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLTRQAxis.TabIndex = 1
        Me.nLTRQAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbLTRQ
        '
        Me.cbLTRQ.Location = New System.Drawing.Point(496, 56)
        Me.cbLTRQ.Name = "cbLTRQ"
        Me.cbLTRQ.Size = New System.Drawing.Size(56, 24)
        Me.cbLTRQ.TabIndex = 105
        Me.cbLTRQ.Text = "LTRQ"
        '
        'btnLTRQ
        '
        Me.btnLTRQ.BackColor = System.Drawing.Color.Firebrick
        Me.btnLTRQ.Location = New System.Drawing.Point(472, 60)
        Me.btnLTRQ.Name = "btnLTRQ"
        Me.btnLTRQ.Size = New System.Drawing.Size(14, 14)
        Me.btnLTRQ.TabIndex = 104
        '
        'Panel73
        '
        Me.Panel73.Controls.Add(Me.nLNPAxis)
        Me.Panel73.Location = New System.Drawing.Point(416, 32)
        Me.Panel73.Name = "Panel73"
        Me.Panel73.Size = New System.Drawing.Size(48, 28)
        Me.Panel73.TabIndex = 103
        '
        'nLNPAxis
        '
        Me.nLNPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLNPAxis.Name = "nLNPAxis"
        Me.nLNPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLNPAxis.TabIndex = 1
        Me.nLNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbLNP
        '
        Me.cbLNP.Location = New System.Drawing.Point(496, 32)
        Me.cbLNP.Name = "cbLNP"
        Me.cbLNP.Size = New System.Drawing.Size(56, 24)
        Me.cbLNP.TabIndex = 102
        Me.cbLNP.Text = "LNP"
        '
        'btnLNP
        '
        Me.btnLNP.BackColor = System.Drawing.Color.Pink
        Me.btnLNP.Location = New System.Drawing.Point(472, 36)
        Me.btnLNP.Name = "btnLNP"
        Me.btnLNP.Size = New System.Drawing.Size(14, 14)
        Me.btnLNP.TabIndex = 101
        '
        'Panel72
        '
        Me.Panel72.Controls.Add(Me.nLNGAxis)
        Me.Panel72.Location = New System.Drawing.Point(416, 8)
        Me.Panel72.Name = "Panel72"
        Me.Panel72.Size = New System.Drawing.Size(48, 28)
        Me.Panel72.TabIndex = 100
        '
        'nLNGAxis
        '
        Me.nLNGAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLNGAxis.Name = "nLNGAxis"
        Me.nLNGAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLNGAxis.TabIndex = 1
        Me.nLNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbLNG
        '
        Me.cbLNG.Location = New System.Drawing.Point(496, 8)
        Me.cbLNG.Name = "cbLNG"
        Me.cbLNG.Size = New System.Drawing.Size(56, 24)
        Me.cbLNG.TabIndex = 99
        Me.cbLNG.Text = "LNG"
        '
        'btnLNG
        '
        Me.btnLNG.BackColor = System.Drawing.Color.Plum
        Me.btnLNG.Location = New System.Drawing.Point(472, 12)
        Me.btnLNG.Name = "btnLNG"
        Me.btnLNG.Size = New System.Drawing.Size(14, 14)
        Me.btnLNG.TabIndex = 98
        '
        'Panel71
        '
        Me.Panel71.Controls.Add(Me.nLFL3Axis)
        Me.Panel71.Location = New System.Drawing.Point(144, 224)
        Me.Panel71.Name = "Panel71"
        Me.Panel71.Size = New System.Drawing.Size(48, 28)
        Me.Panel71.TabIndex = 97
        '
        'nLFL3Axis
        '
        Me.nLFL3Axis.Location = New System.Drawing.Point(8, 4)
        Me.nLFL3Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLFL3Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLFL3Axis.Name = "nLFL3Axis"
        Me.nLFL3Axis.Size = New System.Drawing.Size(35, 20)
        Me.nLFL3Axis.TabIndex = 1
        Me.nLFL3Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLFL3
        '
        Me.cbLFL3.Location = New System.Drawing.Point(224, 224)
        Me.cbLFL3.Name = "cbLFL3"
        Me.cbLFL3.Size = New System.Drawing.Size(56, 24)
        Me.cbLFL3.TabIndex = 96
        Me.cbLFL3.Text = "LFL3"
        '
        'btnLFL3
        '
        Me.btnLFL3.BackColor = System.Drawing.Color.Lime
        Me.btnLFL3.Location = New System.Drawing.Point(200, 228)
        Me.btnLFL3.Name = "btnLFL3"
        Me.btnLFL3.Size = New System.Drawing.Size(14, 14)
        Me.btnLFL3.TabIndex = 95
        '
        'Panel70
        '
        Me.Panel70.Controls.Add(Me.nTLFLAxis)
        Me.Panel70.Location = New System.Drawing.Point(8, 224)
        Me.Panel70.Name = "Panel70"
        Me.Panel70.Size = New System.Drawing.Size(48, 28)
        Me.Panel70.TabIndex = 94
        '
        'nTLFLAxis
        '
        Me.nTLFLAxis.Location = New System.Drawing.Point(8, 4)
        Me.nTLFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTLFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTLFLAxis.Name = "nTLFLAxis"
        Me.nTLFLAxis.Size = New System.Drawing.Size(35, 20)
        Me.nTLFLAxis.TabIndex = 1
        Me.nTLFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbTLFL
        '
        Me.cbTLFL.Location = New System.Drawing.Point(88, 224)
        Me.cbTLFL.Name = "cbTLFL"
        Me.cbTLFL.Size = New System.Drawing.Size(56, 24)
        Me.cbTLFL.TabIndex = 93
        Me.cbTLFL.Text = "LFL"
        '
        'btnTLFL
        '
        Me.btnTLFL.BackColor = System.Drawing.Color.Lime
        Me.btnTLFL.Location = New System.Drawing.Point(64, 228)
        Me.btnTLFL.Name = "btnTLFL"
        Me.btnTLFL.Size = New System.Drawing.Size(14, 14)
        Me.btnTLFL.TabIndex = 92
        '
        'Panel69
        '
        Me.Panel69.Controls.Add(Me.nLFF2Axis)
        Me.Panel69.Location = New System.Drawing.Point(8, 200)
        Me.Panel69.Name = "Panel69"
        Me.Panel69.Size = New System.Drawing.Size(48, 28)
        Me.Panel69.TabIndex = 91
        '
        'nLFF2Axis
        '
        Me.nLFF2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nLFF2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLFF2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLFF2Axis.Name = "nLFF2Axis"
        Me.nLFF2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nLFF2Axis.TabIndex = 1
        Me.nLFF2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbLFF2
        '
        Me.cbLFF2.Location = New System.Drawing.Point(88, 200)
        Me.cbLFF2.Name = "cbLFF2"
        Me.cbLFF2.Size = New System.Drawing.Size(56, 24)
        Me.cbLFF2.TabIndex = 90
        Me.cbLFF2.Text = "LFF2"
        '
        'btnLFF2
        '
        Me.btnLFF2.BackColor = System.Drawing.Color.Blue
        Me.btnLFF2.Location = New System.Drawing.Point(64, 204)
        Me.btnLFF2.Name = "btnLFF2"
        Me.btnLFF2.Size = New System.Drawing.Size(14, 14)
        Me.btnLFF2.TabIndex = 89
        '
        'Panel68
        '
        Me.Panel68.Controls.Add(Me.nLFL2Axis)
        Me.Panel68.Location = New System.Drawing.Point(144, 200)
        Me.Panel68.Name = "Panel68"
        Me.Panel68.Size = New System.Drawing.Size(48, 28)
        Me.Panel68.TabIndex = 88
        '
        'nLFL2Axis
        '
        Me.nLFL2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nLFL2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLFL2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLFL2Axis.Name = "nLFL2Axis"
        Me.nLFL2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nLFL2Axis.TabIndex = 1
        Me.nLFL2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLFL2
        '
        Me.cbLFL2.Location = New System.Drawing.Point(224, 200)
        Me.cbLFL2.Name = "cbLFL2"
        Me.cbLFL2.Size = New System.Drawing.Size(56, 24)
        Me.cbLFL2.TabIndex = 87
        Me.cbLFL2.Text = "LFL2"
        '
        'btnLFL2
        '
        Me.btnLFL2.BackColor = System.Drawing.Color.Lime
        Me.btnLFL2.Location = New System.Drawing.Point(200, 204)
        Me.btnLFL2.Name = "btnLFL2"
        Me.btnLFL2.Size = New System.Drawing.Size(14, 14)
        Me.btnLFL2.TabIndex = 86
        '
        'Panel67
        '
        Me.Panel67.Controls.Add(Me.nLHPAxis)
        Me.Panel67.Location = New System.Drawing.Point(280, 224)
        Me.Panel67.Name = "Panel67"
        Me.Panel67.Size = New System.Drawing.Size(48, 28)
        Me.Panel67.TabIndex = 85
        '
        'nLHPAxis
        '
        Me.nLHPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLHPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLHPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLHPAxis.Name = "nLHPAxis"
        Me.nLHPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLHPAxis.TabIndex = 1
        Me.nLHPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLHP
        '
        Me.cbLHP.Location = New System.Drawing.Point(360, 224)
        Me.cbLHP.Name = "cbLHP"
        Me.cbLHP.Size = New System.Drawing.Size(56, 24)
        Me.cbLHP.TabIndex = 84
        Me.cbLHP.Text = "LHP"
        '
        'btnLHP
        '
        Me.btnLHP.BackColor = System.Drawing.Color.LightCoral
        Me.btnLHP.Location = New System.Drawing.Point(336, 228)
        Me.btnLHP.Name = "btnLHP"
        Me.btnLHP.Size = New System.Drawing.Size(14, 14)
        Me.btnLHP.TabIndex = 83
        '
        'Panel66
        '
        Me.Panel66.Controls.Add(Me.nLFPAxis)
        Me.Panel66.Location = New System.Drawing.Point(280, 200)
        Me.Panel66.Name = "Panel66"
        Me.Panel66.Size = New System.Drawing.Size(48, 28)
        Me.Panel66.TabIndex = 82
        '
        'nLFPAxis
        '
        Me.nLFPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLFPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLFPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLFPAxis.Name = "nLFPAxis"
        Me.nLFPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLFPAxis.TabIndex = 1
        Me.nLFPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLFP
        '
        Me.cbLFP.Location = New System.Drawing.Point(360, 200)
        Me.cbLFP.Name = "cbLFP"
        Me.cbLFP.Size = New System.Drawing.Size(56, 24)
        Me.cbLFP.TabIndex = 81
        Me.cbLFP.Text = "LFP"
        '
        'btnLFP
        '
        Me.btnLFP.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnLFP.Location = New System.Drawing.Point(336, 204)
        Me.btnLFP.Name = "btnLFP"
        Me.btnLFP.Size = New System.Drawing.Size(14, 14)
        Me.btnLFP.TabIndex = 80
        '
        'Panel65
        '
        Me.Panel65.Controls.Add(Me.nLIATAxis)
        Me.Panel65.Location = New System.Drawing.Point(280, 176)
        Me.Panel65.Name = "Panel65"
        Me.Panel65.Size = New System.Drawing.Size(48, 28)
        Me.Panel65.TabIndex = 79
        '
        'nLIATAxis
        '
        Me.nLIATAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLIATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLIATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLIATAxis.Name = "nLIATAxis"
        Me.nLIATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLIATAxis.TabIndex = 1
        Me.nLIATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLIAT
        '
        Me.cbLIAT.Location = New System.Drawing.Point(360, 176)
        Me.cbLIAT.Name = "cbLIAT"
        Me.cbLIAT.Size = New System.Drawing.Size(56, 24)
        Me.cbLIAT.TabIndex = 78
        Me.cbLIAT.Text = "LIAT"
        '
        'btnLIAT
        '
        Me.btnLIAT.BackColor = System.Drawing.Color.White
        Me.btnLIAT.Location = New System.Drawing.Point(336, 180)
        Me.btnLIAT.Name = "btnLIAT"
        Me.btnLIAT.Size = New System.Drawing.Size(14, 14)
        Me.btnLIAT.TabIndex = 77
        '
        'Panel64
        '
        Me.Panel64.Controls.Add(Me.nLOILPAxis)
        Me.Panel64.Location = New System.Drawing.Point(280, 152)
        Me.Panel64.Name = "Panel64"
        Me.Panel64.Size = New System.Drawing.Size(48, 28)
        Me.Panel64.TabIndex = 76
        '
        'nLOILPAxis
        '
        Me.nLOILPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nLOILPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLOILPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLOILPAxis.Name = "nLOILPAxis"
        Me.nLOILPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLOILPAxis.TabIndex = 1
        Me.nLOILPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLOILP
        '
        Me.cbLOILP.Location = New System.Drawing.Point(360, 152)
        Me.cbLOILP.Name = "cbLOILP"
        Me.cbLOILP.Size = New System.Drawing.Size(56, 24)
        Me.cbLOILP.TabIndex = 75
        Me.cbLOILP.Text = "LOILP"
        '
        'btnLOILP
        '
        Me.btnLOILP.BackColor = System.Drawing.Color.RosyBrown
        Me.btnLOILP.Location = New System.Drawing.Point(336, 156)
        Me.btnLOILP.Name = "btnLOILP"
        Me.btnLOILP.Size = New System.Drawing.Size(14, 14)
        Me.btnLOILP.TabIndex = 74
        '
        'cbTMARK
        '
        Me.cbTMARK.Location = New System.Drawing.Point(760, 104)
        Me.cbTMARK.Name = "cbTMARK"
        Me.cbTMARK.Size = New System.Drawing.Size(56, 24)
        Me.cbTMARK.TabIndex = 73
        Me.cbTMARK.Text = "MARK"
        '
        'Button46
        '
        Me.Button46.BackColor = System.Drawing.Color.Yellow
        Me.Button46.Location = New System.Drawing.Point(736, 108)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(14, 14)
        Me.Button46.TabIndex = 72
        '
        'btnTOClear
        '
        Me.btnTOClear.Location = New System.Drawing.Point(640, 232)
        Me.btnTOClear.Name = "btnTOClear"
        Me.btnTOClear.Size = New System.Drawing.Size(60, 20)
        Me.btnTOClear.TabIndex = 70
        Me.btnTOClear.Text = "Clear All"
        '
        'btTOSel
        '
        Me.btTOSel.Location = New System.Drawing.Point(576, 232)
        Me.btTOSel.Name = "btTOSel"
        Me.btTOSel.Size = New System.Drawing.Size(60, 20)
        Me.btTOSel.TabIndex = 69
        Me.btTOSel.Text = "Select All"
        '
        'Panel28
        '
        Me.Panel28.Controls.Add(Me.nTOATAxis)
        Me.Panel28.Location = New System.Drawing.Point(144, 80)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(48, 28)
        Me.Panel28.TabIndex = 68
        '
        'nTOATAxis
        '
        Me.nTOATAxis.Location = New System.Drawing.Point(8, 4)
        Me.nTOATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTOATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTOATAxis.Name = "nTOATAxis"
        Me.nTOATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nTOATAxis.TabIndex = 1
        Me.nTOATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel29
        '
        Me.Panel29.Controls.Add(Me.nTBATAxis)
        Me.Panel29.Location = New System.Drawing.Point(8, 8)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(48, 28)
        Me.Panel29.TabIndex = 67
        '
        'nTBATAxis
        '
        Me.nTBATAxis.Location = New System.Drawing.Point(8, 4)
        Me.nTBATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTBATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTBATAxis.Name = "nTBATAxis"
        Me.nTBATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nTBATAxis.TabIndex = 1
        Me.nTBATAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.nRUSDAxis)
        Me.Panel30.Location = New System.Drawing.Point(280, 128)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(48, 28)
        Me.Panel30.TabIndex = 66
        '
        'nRUSDAxis
        '
        Me.nRUSDAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRUSDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRUSDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRUSDAxis.Name = "nRUSDAxis"
        Me.nRUSDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRUSDAxis.TabIndex = 1
        Me.nRUSDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.nRDIFAxis)
        Me.Panel31.Location = New System.Drawing.Point(144, 152)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(48, 28)
        Me.Panel31.TabIndex = 65
        '
        'nRDIFAxis
        '
        Me.nRDIFAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRDIFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRDIFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRDIFAxis.Name = "nRDIFAxis"
        Me.nRDIFAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRDIFAxis.TabIndex = 1
        Me.nRDIFAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.nRRPMAxis)
        Me.Panel32.Location = New System.Drawing.Point(280, 56)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(48, 28)
        Me.Panel32.TabIndex = 64
        '
        'nRRPMAxis
        '
        Me.nRRPMAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRRPMAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRRPMAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRRPMAxis.Name = "nRRPMAxis"
        Me.nRRPMAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRRPMAxis.TabIndex = 1
        Me.nRRPMAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.nRMAPAxis)
        Me.Panel33.Location = New System.Drawing.Point(280, 8)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(48, 28)
        Me.Panel33.TabIndex = 63
        '
        'nRMAPAxis
        '
        Me.nRMAPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRMAPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRMAPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRMAPAxis.Name = "nRMAPAxis"
        Me.nRMAPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRMAPAxis.TabIndex = 1
        Me.nRMAPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.nRCDTAxis)
        Me.Panel20.Location = New System.Drawing.Point(144, 104)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(48, 28)
        Me.Panel20.TabIndex = 62
        '
        'nRCDTAxis
        '
        Me.nRCDTAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRCDTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRCDTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRCDTAxis.Name = "nRCDTAxis"
        Me.nRCDTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRCDTAxis.TabIndex = 1
        Me.nRCDTAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.nROILTAxis)
        Me.Panel21.Location = New System.Drawing.Point(280, 32)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(48, 28)
        Me.Panel21.TabIndex = 61
        '
        'nROILTAxis
        '
        Me.nROILTAxis.Location = New System.Drawing.Point(8, 4)
        Me.nROILTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nROILTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nROILTAxis.Name = "nROILTAxis"
        Me.nROILTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nROILTAxis.TabIndex = 1
        Me.nROILTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.nRCLDAxis)
        Me.Panel22.Location = New System.Drawing.Point(144, 128)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(48, 28)
        Me.Panel22.TabIndex = 60
        '
        'nRCLDAxis
        '
        Me.nRCLDAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRCLDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRCLDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRCLDAxis.Name = "nRCLDAxis"
        Me.nRCLDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRCLDAxis.TabIndex = 1
        Me.nRCLDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel23
        '
        Me.Panel23.Controls.Add(Me.nRT2Axis)
        Me.Panel23.Location = New System.Drawing.Point(280, 104)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(48, 28)
        Me.Panel23.TabIndex = 59
        '
        'nRT2Axis
        '
        Me.nRT2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRT2Axis.Name = "nRT2Axis"
        Me.nRT2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRT2Axis.TabIndex = 1
        Me.nRT2Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.nRT1Axis)
        Me.Panel24.Location = New System.Drawing.Point(280, 80)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(48, 28)
        Me.Panel24.TabIndex = 58
        '
        'nRT1Axis
        '
        Me.nRT1Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRT1Axis.Name = "nRT1Axis"
        Me.nRT1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRT1Axis.TabIndex = 1
        Me.nRT1Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.nLUSDAxis)
        Me.Panel25.Location = New System.Drawing.Point(144, 56)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(48, 28)
        Me.Panel25.TabIndex = 56
        '
        'nLUSDAxis
        '
        Me.nLUSDAxis.Location = New System.Drawing.Point(8, 0)
        Me.nLUSDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLUSDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLUSDAxis.Name = "nLUSDAxis"
        Me.nLUSDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLUSDAxis.TabIndex = 1
        Me.nLUSDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.nLDIFAxis)
        Me.Panel26.Location = New System.Drawing.Point(8, 80)
    End Sub

#End Region
End Class
End Namespace
