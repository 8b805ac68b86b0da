Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()

        'This method is part of the Windows Form Designer.

        Panel26.Name = "Panel26"
        Panel26.Size = New System.Drawing.Size(48, 28)
        Panel26.TabIndex = 55
        '
        'nLDIFAxis
        '
        nLDIFAxis.Location = New System.Drawing.Point(8, 4)
        nLDIFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLDIFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLDIFAxis.Name = "nLDIFAxis"
        nLDIFAxis.Size = New System.Drawing.Size(35, 20)
        nLDIFAxis.TabIndex = 1
        nLDIFAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel27
        '
        Panel27.Controls.Add(nRFFAxis)
        Panel27.Location = New System.Drawing.Point(144, 176)
        Panel27.Name = "Panel27"
        Panel27.Size = New System.Drawing.Size(48, 28)
        Panel27.TabIndex = 57
        '
        'nRFFAxis
        '
        nRFFAxis.Location = New System.Drawing.Point(8, 4)
        nRFFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFFAxis.Name = "nRFFAxis"
        nRFFAxis.Size = New System.Drawing.Size(32, 20)
        nRFFAxis.TabIndex = 1
        nRFFAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel18
        '
        Panel18.Controls.Add(nLMAPAxis)
        Panel18.Location = New System.Drawing.Point(8, 128)
        Panel18.Name = "Panel18"
        Panel18.Size = New System.Drawing.Size(48, 28)
        Panel18.TabIndex = 54
        '
        'nLMAPAxis
        '
        nLMAPAxis.Location = New System.Drawing.Point(8, 4)
        nLMAPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLMAPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLMAPAxis.Name = "nLMAPAxis"
        nLMAPAxis.Size = New System.Drawing.Size(35, 20)
        nLMAPAxis.TabIndex = 1
        nLMAPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel17
        '
        Panel17.Controls.Add(nLFFAxis)
        Panel17.Location = New System.Drawing.Point(8, 104)
        Panel17.Name = "Panel17"
        Panel17.Size = New System.Drawing.Size(48, 28)
        Panel17.TabIndex = 53
        '
        'nLFFAxis
        '
        nLFFAxis.Location = New System.Drawing.Point(8, 4)
        nLFFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLFFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLFFAxis.Name = "nLFFAxis"
        nLFFAxis.Size = New System.Drawing.Size(35, 20)
        nLFFAxis.TabIndex = 1
        nLFFAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel16
        '
        Panel16.Controls.Add(nLCDTAxis)
        Panel16.Location = New System.Drawing.Point(8, 36)
        Panel16.Name = "Panel16"
        Panel16.Size = New System.Drawing.Size(48, 20)
        Panel16.TabIndex = 52
        '
        'nLCDTAxis
        '
        nLCDTAxis.Location = New System.Drawing.Point(8, 4)
        nLCDTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLCDTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLCDTAxis.Name = "nLCDTAxis"
        nLCDTAxis.Size = New System.Drawing.Size(35, 20)
        nLCDTAxis.TabIndex = 1
        nLCDTAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel15
        '
        Panel15.Controls.Add(nLOILTAxis)
        Panel15.Location = New System.Drawing.Point(8, 152)
        Panel15.Name = "Panel15"
        Panel15.Size = New System.Drawing.Size(48, 28)
        Panel15.TabIndex = 51
        '
        'nLOILTAxis
        '
        nLOILTAxis.Location = New System.Drawing.Point(8, 4)
        nLOILTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLOILTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLOILTAxis.Name = "nLOILTAxis"
        nLOILTAxis.Size = New System.Drawing.Size(35, 20)
        nLOILTAxis.TabIndex = 1
        nLOILTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Panel14
        '
        Panel14.Controls.Add(nLCLDAxis)
        Panel14.Location = New System.Drawing.Point(8, 56)
        Panel14.Name = "Panel14"
        Panel14.Size = New System.Drawing.Size(48, 28)
        Panel14.TabIndex = 50
        '
        'nLCLDAxis
        '
        nLCLDAxis.Location = New System.Drawing.Point(8, 4)
        nLCLDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLCLDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLCLDAxis.Name = "nLCLDAxis"
        nLCLDAxis.Size = New System.Drawing.Size(35, 20)
        nLCLDAxis.TabIndex = 1
        nLCLDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Panel13
        '
        Panel13.Controls.Add(nLT2Axis)
        Panel13.Location = New System.Drawing.Point(144, 32)
        Panel13.Name = "Panel13"
        Panel13.Size = New System.Drawing.Size(48, 28)
        Panel13.TabIndex = 49
        '
        'nLT2Axis
        '
        nLT2Axis.Location = New System.Drawing.Point(8, 4)
        nLT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLT2Axis.Name = "nLT2Axis"
        nLT2Axis.Size = New System.Drawing.Size(35, 20)
        nLT2Axis.TabIndex = 1
        nLT2Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel12
        '
        Panel12.Controls.Add(nLT1Axis)
        Panel12.Location = New System.Drawing.Point(144, 8)
        Panel12.Name = "Panel12"
        Panel12.Size = New System.Drawing.Size(48, 28)
        Panel12.TabIndex = 48
        '
        'nLT1Axis
        '
        nLT1Axis.Location = New System.Drawing.Point(8, 4)
        nLT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLT1Axis.Name = "nLT1Axis"
        nLT1Axis.Size = New System.Drawing.Size(35, 20)
        nLT1Axis.TabIndex = 1
        nLT1Axis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbTOAT
        '
        cbTOAT.Location = New System.Drawing.Point(224, 78)
        cbTOAT.Name = "cbTOAT"
        cbTOAT.Size = New System.Drawing.Size(56, 24)
        cbTOAT.TabIndex = 47
        cbTOAT.Text = "OAT"
        '
        'Button105
        '
        Button105.BackColor = System.Drawing.Color.SlateBlue
        Button105.Location = New System.Drawing.Point(200, 84)
        Button105.Name = "Button105"
        Button105.Size = New System.Drawing.Size(14, 14)
        Button105.TabIndex = 46
        '
        'cbTBAT
        '
        cbTBAT.Location = New System.Drawing.Point(88, 8)
        cbTBAT.Name = "cbTBAT"
        cbTBAT.Size = New System.Drawing.Size(56, 24)
        cbTBAT.TabIndex = 45
        cbTBAT.Text = "BAT"
        '
        'Button106
        '
        Button106.BackColor = System.Drawing.Color.Gold
        Button106.Location = New System.Drawing.Point(64, 12)
        Button106.Name = "Button106"
        Button106.Size = New System.Drawing.Size(14, 14)
        Button106.TabIndex = 44
        '
        'cbRUSD
        '
        cbRUSD.Location = New System.Drawing.Point(360, 128)
        cbRUSD.Name = "cbRUSD"
        cbRUSD.Size = New System.Drawing.Size(56, 24)
        cbRUSD.TabIndex = 43
        cbRUSD.Text = "RUSD"
        '
        'Button107
        '
        Button107.BackColor = System.Drawing.Color.DarkKhaki
        Button107.Location = New System.Drawing.Point(336, 132)
        Button107.Name = "Button107"
        Button107.Size = New System.Drawing.Size(14, 14)
        Button107.TabIndex = 42
        '
        'cbRDIF
        '
        cbRDIF.Location = New System.Drawing.Point(224, 152)
        cbRDIF.Name = "cbRDIF"
        cbRDIF.Size = New System.Drawing.Size(56, 24)
        cbRDIF.TabIndex = 41
        cbRDIF.Text = "RDIF"
        '
        'Button108
        '
        Button108.BackColor = System.Drawing.Color.Sienna
        Button108.Location = New System.Drawing.Point(200, 156)
        Button108.Name = "Button108"
        Button108.Size = New System.Drawing.Size(14, 14)
        Button108.TabIndex = 40
        '
        'cbRRPM
        '
        cbRRPM.Location = New System.Drawing.Point(360, 56)
        cbRRPM.Name = "cbRRPM"
        cbRRPM.Size = New System.Drawing.Size(58, 24)
        cbRRPM.TabIndex = 39
        cbRRPM.Text = "RRPM"
        '
        'Button109
        '
        Button109.BackColor = System.Drawing.Color.DeepPink
        Button109.Location = New System.Drawing.Point(336, 60)
        Button109.Name = "Button109"
        Button109.Size = New System.Drawing.Size(14, 14)
        Button109.TabIndex = 38
        '
        'cbRMAP
        '
        cbRMAP.Location = New System.Drawing.Point(360, 8)
        cbRMAP.Name = "cbRMAP"
        cbRMAP.Size = New System.Drawing.Size(58, 24)
        cbRMAP.TabIndex = 37
        cbRMAP.Text = "RMAP"
        '
        'Button110
        '
        Button110.BackColor = System.Drawing.Color.Bisque
        Button110.Location = New System.Drawing.Point(336, 12)
        Button110.Name = "Button110"
        Button110.Size = New System.Drawing.Size(14, 14)
        Button110.TabIndex = 36
        '
        'cbRFF
        '
        cbRFF.Location = New System.Drawing.Point(224, 176)
        cbRFF.Name = "cbRFF"
        cbRFF.Size = New System.Drawing.Size(56, 20)
        cbRFF.TabIndex = 35
        cbRFF.Text = "RFF"
        '
        'Button111
        '
        Button111.BackColor = System.Drawing.Color.Blue
        Button111.Location = New System.Drawing.Point(200, 180)
        Button111.Name = "Button111"
        Button111.Size = New System.Drawing.Size(14, 14)
        Button111.TabIndex = 34
        '
        'cbROILT
        '
        cbROILT.Location = New System.Drawing.Point(360, 32)
        cbROILT.Name = "cbROILT"
        cbROILT.Size = New System.Drawing.Size(62, 20)
        cbROILT.TabIndex = 33
        cbROILT.Text = "ROILT"
        '
        'Button113
        '
        Button113.BackColor = System.Drawing.Color.DeepSkyBlue
        Button113.Location = New System.Drawing.Point(336, 36)
        Button113.Name = "Button113"
        Button113.Size = New System.Drawing.Size(14, 14)
        Button113.TabIndex = 32
        '
        'cbRCDT
        '
        cbRCDT.Location = New System.Drawing.Point(224, 102)
        cbRCDT.Name = "cbRCDT"
        cbRCDT.Size = New System.Drawing.Size(56, 20)
        cbRCDT.TabIndex = 31
        cbRCDT.Text = "RCDT"
        '
        'Button112
        '
        Button112.BackColor = System.Drawing.Color.Tomato
        Button112.Location = New System.Drawing.Point(200, 108)
        Button112.Name = "Button112"
        Button112.Size = New System.Drawing.Size(14, 14)
        Button112.TabIndex = 30
        '
        'cbRCLD
        '
        cbRCLD.Location = New System.Drawing.Point(224, 128)
        cbRCLD.Name = "cbRCLD"
        cbRCLD.Size = New System.Drawing.Size(56, 28)
        cbRCLD.TabIndex = 29
        cbRCLD.Text = "RCLD"
        '
        'Button114
        '
        Button114.BackColor = System.Drawing.Color.YellowGreen
        Button114.Location = New System.Drawing.Point(200, 132)
        Button114.Name = "Button114"
        Button114.Size = New System.Drawing.Size(14, 14)
        Button114.TabIndex = 28
        '
        'cbRT2
        '
        cbRT2.Location = New System.Drawing.Point(360, 102)
        cbRT2.Name = "cbRT2"
        cbRT2.Size = New System.Drawing.Size(48, 28)
        cbRT2.TabIndex = 27
        cbRT2.Text = "RT2"
        '
        'Button115
        '
        Button115.BackColor = System.Drawing.Color.SandyBrown
        Button115.Location = New System.Drawing.Point(336, 108)
        Button115.Name = "Button115"
        Button115.Size = New System.Drawing.Size(14, 14)
        Button115.TabIndex = 26
        '
        'cbRT1
        '
        cbRT1.Location = New System.Drawing.Point(360, 78)
        cbRT1.Name = "cbRT1"
        cbRT1.Size = New System.Drawing.Size(48, 28)
        cbRT1.TabIndex = 25
        cbRT1.Text = "RT1"
        '
        'Button116
        '
        Button116.BackColor = System.Drawing.Color.Purple
        Button116.Location = New System.Drawing.Point(336, 84)
        Button116.Name = "Button116"
        Button116.Size = New System.Drawing.Size(14, 14)
        Button116.TabIndex = 24
        '
        'cbLUSD
        '
        cbLUSD.Location = New System.Drawing.Point(224, 56)
        cbLUSD.Name = "cbLUSD"
        cbLUSD.Size = New System.Drawing.Size(56, 24)
        cbLUSD.TabIndex = 23
        cbLUSD.Text = "LUSD"
        '
        'Button117
        '
        Button117.BackColor = System.Drawing.Color.DarkKhaki
        Button117.Location = New System.Drawing.Point(200, 60)
        Button117.Name = "Button117"
        Button117.Size = New System.Drawing.Size(14, 14)
        Button117.TabIndex = 22
        '
        'cbLDIF
        '
        cbLDIF.Location = New System.Drawing.Point(88, 78)
        cbLDIF.Name = "cbLDIF"
        cbLDIF.Size = New System.Drawing.Size(48, 24)
        cbLDIF.TabIndex = 21
        cbLDIF.Text = "LDIF"
        '
        'Button118
        '
        Button118.BackColor = System.Drawing.Color.Sienna
        Button118.Location = New System.Drawing.Point(64, 84)
        Button118.Name = "Button118"
        Button118.Size = New System.Drawing.Size(14, 14)
        Button118.TabIndex = 20
        '
        'cbLRPM
        '
        cbLRPM.Location = New System.Drawing.Point(88, 176)
        cbLRPM.Name = "cbLRPM"
        cbLRPM.Size = New System.Drawing.Size(56, 20)
        cbLRPM.TabIndex = 19
        cbLRPM.Text = "LRPM"
        '
        'Button119
        '
        Button119.BackColor = System.Drawing.Color.DeepPink
        Button119.Location = New System.Drawing.Point(64, 180)
        Button119.Name = "Button119"
        Button119.Size = New System.Drawing.Size(14, 14)
        Button119.TabIndex = 18
        '
        'cbLMAP
        '
        cbLMAP.Location = New System.Drawing.Point(88, 128)
        cbLMAP.Name = "cbLMAP"
        cbLMAP.Size = New System.Drawing.Size(56, 24)
        cbLMAP.TabIndex = 17
        cbLMAP.Text = "LMAP"
        '
        'Button120
        '
        Button120.BackColor = System.Drawing.Color.Bisque
        Button120.Location = New System.Drawing.Point(64, 132)
        Button120.Name = "Button120"
        Button120.Size = New System.Drawing.Size(14, 14)
        Button120.TabIndex = 16
        '
        'cbLFF
        '
        cbLFF.Location = New System.Drawing.Point(88, 102)
        cbLFF.Name = "cbLFF"
        cbLFF.Size = New System.Drawing.Size(48, 24)
        cbLFF.TabIndex = 15
        cbLFF.Text = "LFF"
        '
        'Button121
        '
        Button121.BackColor = System.Drawing.Color.Blue
        Button121.Location = New System.Drawing.Point(64, 108)
        Button121.Name = "Button121"
        Button121.Size = New System.Drawing.Size(14, 14)
        Button121.TabIndex = 14
        '
        'cbLCDT
        '
        cbLCDT.Location = New System.Drawing.Point(88, 32)
        cbLCDT.Name = "cbLCDT"
        cbLCDT.Size = New System.Drawing.Size(56, 24)
        cbLCDT.TabIndex = 13
        cbLCDT.Text = "LCDT"
        '
        'Button122
        '
        Button122.BackColor = System.Drawing.Color.Tomato
        Button122.Location = New System.Drawing.Point(64, 36)
        Button122.Name = "Button122"
        Button122.Size = New System.Drawing.Size(14, 14)
        Button122.TabIndex = 12
        '
        'cbLOILT
        '
        cbLOILT.Location = New System.Drawing.Point(88, 152)
        cbLOILT.Name = "cbLOILT"
        cbLOILT.Size = New System.Drawing.Size(56, 24)
        cbLOILT.TabIndex = 11
        cbLOILT.Text = "LOILT"
        '
        'Button123
        '
        Button123.BackColor = System.Drawing.Color.DeepSkyBlue
        Button123.Location = New System.Drawing.Point(64, 156)
        Button123.Name = "Button123"
        Button123.Size = New System.Drawing.Size(14, 14)
        Button123.TabIndex = 10
        '
        'cbLCLD
        '
        cbLCLD.Location = New System.Drawing.Point(88, 56)
        cbLCLD.Name = "cbLCLD"
        cbLCLD.Size = New System.Drawing.Size(56, 24)
        cbLCLD.TabIndex = 9
        cbLCLD.Text = "LCLD"
        '
        'Button124
        '
        Button124.BackColor = System.Drawing.Color.GreenYellow
        Button124.Location = New System.Drawing.Point(64, 60)
        Button124.Name = "Button124"
        Button124.Size = New System.Drawing.Size(14, 14)
        Button124.TabIndex = 8
        '
        'cbLT2
        '
        cbLT2.Location = New System.Drawing.Point(224, 32)
        cbLT2.Name = "cbLT2"
        cbLT2.Size = New System.Drawing.Size(48, 24)
        cbLT2.TabIndex = 7
        cbLT2.Text = "LT2"
        '
        'Button125
        '
        Button125.BackColor = System.Drawing.Color.SandyBrown
        Button125.Location = New System.Drawing.Point(200, 36)
        Button125.Name = "Button125"
        Button125.Size = New System.Drawing.Size(14, 14)
        Button125.TabIndex = 6
        '
        'cbLT1
        '
        cbLT1.Location = New System.Drawing.Point(224, 8)
        cbLT1.Name = "cbLT1"
        cbLT1.Size = New System.Drawing.Size(48, 24)
        cbLT1.TabIndex = 5
        cbLT1.Text = "LT1"
        '
        'Button126
        '
        Button126.BackColor = System.Drawing.Color.Purple
        Button126.Location = New System.Drawing.Point(200, 12)
        Button126.Name = "Button126"
        Button126.Size = New System.Drawing.Size(14, 14)
        Button126.TabIndex = 4
        '
        'Panel19
        '
        Panel19.Controls.Add(nLRPMAxis)
        Panel19.Location = New System.Drawing.Point(8, 176)
        Panel19.Name = "Panel19"
        Panel19.Size = New System.Drawing.Size(48, 28)
        Panel19.TabIndex = 49
        '
        'nLRPMAxis
        '
        nLRPMAxis.Location = New System.Drawing.Point(8, 4)
        nLRPMAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLRPMAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLRPMAxis.Name = "nLRPMAxis"
        nLRPMAxis.Size = New System.Drawing.Size(35, 20)
        nLRPMAxis.TabIndex = 1
        nLRPMAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel91
        '
        Panel91.Controls.Add(nRTRQAxis)
        Panel91.Location = New System.Drawing.Point(544, 152)
        Panel91.Name = "Panel91"
        Panel91.Size = New System.Drawing.Size(48, 28)
        Panel91.TabIndex = 159
        '
        'nRTRQAxis
        '
        nRTRQAxis.Location = New System.Drawing.Point(8, 4)
        nRTRQAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRTRQAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRTRQAxis.Name = "nRTRQAxis"
        nRTRQAxis.Size = New System.Drawing.Size(35, 20)
        nRTRQAxis.TabIndex = 1
        nRTRQAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label74
        '
        Label74.Location = New System.Drawing.Point(720, 16)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(32, 16)
        Label74.TabIndex = 75
        Label74.Text = "Color:"
        '
        'Label75
        '
        Label75.Location = New System.Drawing.Point(672, 16)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(48, 16)
        Label75.TabIndex = 74
        Label75.Text = "Y-Axis#:"
        '
        'Label73
        '
        Label73.Location = New System.Drawing.Point(752, 16)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(42, 16)
        Label73.TabIndex = 76
        Label73.Text = "Display:"
        '
        'GroupBox7
        '
        GroupBox7.Controls.Add(btnTRClear)
        GroupBox7.Controls.Add(btnTRSel)
        GroupBox7.Controls.Add(Panel9)
        GroupBox7.Controls.Add(Panel10)
        GroupBox7.Controls.Add(Panel6)
        GroupBox7.Location = New System.Drawing.Point(392, 0)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(384, 160)
        GroupBox7.TabIndex = 4
        GroupBox7.TabStop = False
        GroupBox7.Text = "View Right EGTs and CHTs "
        '
        'btnTRClear
        '
        btnTRClear.Location = New System.Drawing.Point(312, 132)
        btnTRClear.Name = "btnTRClear"
        btnTRClear.Size = New System.Drawing.Size(60, 20)
        btnTRClear.TabIndex = 6
        btnTRClear.Text = "Clear All"
        '
        'btnTRSel
        '
        btnTRSel.Location = New System.Drawing.Point(312, 108)
        btnTRSel.Name = "btnTRSel"
        btnTRSel.Size = New System.Drawing.Size(60, 20)
        btnTRSel.TabIndex = 5
        btnTRSel.Text = "Select All"
        '
        'Panel9
        '
        Panel9.Controls.Add(rCHTAxis)
        Panel9.Controls.Add(Label4)
        Panel9.Location = New System.Drawing.Point(304, 56)
        Panel9.Name = "Panel9"
        Panel9.Size = New System.Drawing.Size(72, 48)
        Panel9.TabIndex = 4
        '
        'rCHTAxis
        '
        rCHTAxis.Location = New System.Drawing.Point(8, 22)
        rCHTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        rCHTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        rCHTAxis.Name = "rCHTAxis"
        rCHTAxis.Size = New System.Drawing.Size(45, 20)
        rCHTAxis.TabIndex = 1
        rCHTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label4
        '
        Label4.Location = New System.Drawing.Point(4, 4)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(65, 16)
        Label4.TabIndex = 0
        Label4.Text = "RCHT-Axis:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Panel10.Controls.Add(rEGTAxis)
        Panel10.Controls.Add(Label5)
        Panel10.Location = New System.Drawing.Point(304, 8)
        Panel10.Name = "Panel10"
        Panel10.Size = New System.Drawing.Size(72, 48)
        Panel10.TabIndex = 3
        '
        'rEGTAxis
        '
        rEGTAxis.Location = New System.Drawing.Point(8, 24)
        rEGTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        rEGTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        rEGTAxis.Name = "rEGTAxis"
        rEGTAxis.Size = New System.Drawing.Size(45, 20)
        rEGTAxis.TabIndex = 1
        rEGTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Label5.Location = New System.Drawing.Point(2, 8)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(64, 16)
        Label5.TabIndex = 0
        Label5.Text = "REGT-Axis:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Panel6.Controls.Add(cbRC9)
        Panel6.Controls.Add(cbRE9)
        Panel6.Controls.Add(btnRC9)
        Panel6.Controls.Add(btnRE9)
        Panel6.Controls.Add(cbRC8)
        Panel6.Controls.Add(btnRC8)
        Panel6.Controls.Add(cbRE8)
        Panel6.Controls.Add(btnRE8)
        Panel6.Controls.Add(cbRC7)
        Panel6.Controls.Add(btnRC7)
        Panel6.Controls.Add(cbRE7)
        Panel6.Controls.Add(btnRE7)
        Panel6.Controls.Add(cbRC6)
        Panel6.Controls.Add(Button79)
        Panel6.Controls.Add(cbRC5)
        Panel6.Controls.Add(Button80)
        Panel6.Controls.Add(cbRC4)
        Panel6.Controls.Add(Button83)
        Panel6.Controls.Add(cbRC3)
        Panel6.Controls.Add(Button90)
        Panel6.Controls.Add(cbRC2)
        Panel6.Controls.Add(Button91)
        Panel6.Controls.Add(cbRC1)
        Panel6.Controls.Add(Button92)
        Panel6.Controls.Add(cbRE6)
        Panel6.Controls.Add(Button99)
        Panel6.Controls.Add(cbRE5)
        Panel6.Controls.Add(Button100)
        Panel6.Controls.Add(cbRE4)
        Panel6.Controls.Add(Button101)
        Panel6.Controls.Add(cbRE3)
        Panel6.Controls.Add(Button102)
        Panel6.Controls.Add(cbRE2)
        Panel6.Controls.Add(Button103)
        Panel6.Controls.Add(cbRE1)
        Panel6.Controls.Add(Button104)
        Panel6.Location = New System.Drawing.Point(8, 16)
        Panel6.Name = "Panel6"
        Panel6.Size = New System.Drawing.Size(296, 140)
        Panel6.TabIndex = 0
        '
        'cbRC9
        '
        cbRC9.Location = New System.Drawing.Point(248, 48)
        cbRC9.Name = "cbRC9"
        cbRC9.Size = New System.Drawing.Size(46, 24)
        cbRC9.TabIndex = 43
        cbRC9.Text = "RC9"
        '
        'cbRE9
        '
        cbRE9.Location = New System.Drawing.Point(176, 48)
        cbRE9.Name = "cbRE9"
        cbRE9.Size = New System.Drawing.Size(45, 24)
        cbRE9.TabIndex = 42
        cbRE9.Text = "RE9"
        '
        'btnRC9
        '
        btnRC9.BackColor = System.Drawing.Color.Magenta
        btnRC9.Location = New System.Drawing.Point(224, 52)
        btnRC9.Name = "btnRC9"
        btnRC9.Size = New System.Drawing.Size(14, 14)
        btnRC9.TabIndex = 41
        '
        'btnRE9
        '
        btnRE9.BackColor = System.Drawing.Color.Magenta
        btnRE9.Location = New System.Drawing.Point(152, 52)
        btnRE9.Name = "btnRE9"
        btnRE9.Size = New System.Drawing.Size(14, 14)
        btnRE9.TabIndex = 40
        '
        'cbRC8
        '
        cbRC8.Location = New System.Drawing.Point(248, 24)
        cbRC8.Name = "cbRC8"
        cbRC8.Size = New System.Drawing.Size(46, 24)
        cbRC8.TabIndex = 39
        cbRC8.Text = "RC8"
        '
        'btnRC8
        '
        btnRC8.BackColor = System.Drawing.Color.Peru
        btnRC8.Location = New System.Drawing.Point(224, 30)
        btnRC8.Name = "btnRC8"
        btnRC8.Size = New System.Drawing.Size(14, 14)
        btnRC8.TabIndex = 38
        '
        'cbRE8
        '
        cbRE8.Location = New System.Drawing.Point(176, 26)
        cbRE8.Name = "cbRE8"
        cbRE8.Size = New System.Drawing.Size(45, 24)
        cbRE8.TabIndex = 37
        cbRE8.Text = "RE8"
        '
        'btnRE8
        '
        btnRE8.BackColor = System.Drawing.Color.Peru
        btnRE8.Location = New System.Drawing.Point(152, 30)
        btnRE8.Name = "btnRE8"
        btnRE8.Size = New System.Drawing.Size(14, 14)
        btnRE8.TabIndex = 36
        '
        'cbRC7
        '
        cbRC7.Location = New System.Drawing.Point(248, 4)
        cbRC7.Name = "cbRC7"
        cbRC7.Size = New System.Drawing.Size(46, 24)
        cbRC7.TabIndex = 35
        cbRC7.Text = "RC7"
        '
        'btnRC7
        '
        btnRC7.BackColor = System.Drawing.Color.ForestGreen
        btnRC7.Location = New System.Drawing.Point(224, 8)
        btnRC7.Name = "btnRC7"
        btnRC7.Size = New System.Drawing.Size(14, 14)
        btnRC7.TabIndex = 34
        '
        'cbRE7
        '
        cbRE7.Location = New System.Drawing.Point(176, 4)
        cbRE7.Name = "cbRE7"
        cbRE7.Size = New System.Drawing.Size(45, 24)
        cbRE7.TabIndex = 33
        cbRE7.Text = "RE7"
        '
        'btnRE7
        '
        btnRE7.BackColor = System.Drawing.Color.ForestGreen
        btnRE7.Location = New System.Drawing.Point(152, 8)
        btnRE7.Name = "btnRE7"
        btnRE7.Size = New System.Drawing.Size(14, 14)
        btnRE7.TabIndex = 32
        '
        'cbRC6
        '
        cbRC6.Location = New System.Drawing.Point(104, 112)
        cbRC6.Name = "cbRC6"
        cbRC6.Size = New System.Drawing.Size(48, 24)
        cbRC6.TabIndex = 31
        cbRC6.Text = "RC6"
        '
        'Button79
        '
        Button79.BackColor = System.Drawing.Color.LightBlue
        Button79.Location = New System.Drawing.Point(80, 116)
    End Sub

#End Region

End Class
End Namespace
