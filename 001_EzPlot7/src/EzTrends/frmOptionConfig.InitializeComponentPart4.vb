Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports GALDALOR.Instruments
Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Panel11.Controls.Add(btnLFL3)
        Panel11.Controls.Add(Panel70)
        Panel11.Controls.Add(cbTLFL)
        Panel11.Controls.Add(btnTLFL)
        Panel11.Controls.Add(Panel69)
        Panel11.Controls.Add(cbLFF2)
        Panel11.Controls.Add(btnLFF2)
        Panel11.Controls.Add(Panel68)
        Panel11.Controls.Add(cbLFL2)
        Panel11.Controls.Add(btnLFL2)
        Panel11.Controls.Add(Panel67)
        Panel11.Controls.Add(cbLHP)
        Panel11.Controls.Add(btnLHP)
        Panel11.Controls.Add(Panel66)
        Panel11.Controls.Add(cbLFP)
        Panel11.Controls.Add(btnLFP)
        Panel11.Controls.Add(Panel65)
        Panel11.Controls.Add(cbLIAT)
        Panel11.Controls.Add(btnLIAT)
        Panel11.Controls.Add(Panel64)
        Panel11.Controls.Add(cbLOILP)
        Panel11.Controls.Add(btnLOILP)
        Panel11.Controls.Add(cbTMARK)
        Panel11.Controls.Add(Button46)
        Panel11.Controls.Add(btnTOClear)
        Panel11.Controls.Add(btTOSel)
        Panel11.Controls.Add(Panel28)
        Panel11.Controls.Add(Panel29)
        Panel11.Controls.Add(Panel30)
        Panel11.Controls.Add(Panel31)
        Panel11.Controls.Add(Panel32)
        Panel11.Controls.Add(Panel33)
        Panel11.Controls.Add(Panel20)
        Panel11.Controls.Add(Panel21)
        Panel11.Controls.Add(Panel22)
        Panel11.Controls.Add(Panel23)
        Panel11.Controls.Add(Panel24)
        Panel11.Controls.Add(Panel25)
        Panel11.Controls.Add(Panel26)
        Panel11.Controls.Add(Panel27)
        Panel11.Controls.Add(Panel18)
        Panel11.Controls.Add(Panel17)
        Panel11.Controls.Add(Panel16)
        Panel11.Controls.Add(Panel15)
        Panel11.Controls.Add(Panel14)
        Panel11.Controls.Add(Panel13)
        Panel11.Controls.Add(Panel12)
        Panel11.Controls.Add(cbTOAT)
        Panel11.Controls.Add(Button105)
        Panel11.Controls.Add(cbTBAT)
        Panel11.Controls.Add(Button106)
        Panel11.Controls.Add(cbRUSD)
        Panel11.Controls.Add(Button107)
        Panel11.Controls.Add(cbRDIF)
        Panel11.Controls.Add(Button108)
        Panel11.Controls.Add(cbRRPM)
        Panel11.Controls.Add(Button109)
        Panel11.Controls.Add(cbRMAP)
        Panel11.Controls.Add(Button110)
        Panel11.Controls.Add(cbRFF)
        Panel11.Controls.Add(Button111)
        Panel11.Controls.Add(cbROILT)
        Panel11.Controls.Add(Button113)
        Panel11.Controls.Add(cbRCDT)
        Panel11.Controls.Add(Button112)
        Panel11.Controls.Add(cbRCLD)
        Panel11.Controls.Add(Button114)
        Panel11.Controls.Add(cbRT2)
        Panel11.Controls.Add(Button115)
        Panel11.Controls.Add(cbRT1)
        Panel11.Controls.Add(Button116)
        Panel11.Controls.Add(cbLUSD)
        Panel11.Controls.Add(Button117)
        Panel11.Controls.Add(cbLDIF)
        Panel11.Controls.Add(Button118)
        Panel11.Controls.Add(cbLRPM)
        Panel11.Controls.Add(Button119)
        Panel11.Controls.Add(cbLMAP)
        Panel11.Controls.Add(Button120)
        Panel11.Controls.Add(cbLFF)
        Panel11.Controls.Add(Button121)
        Panel11.Controls.Add(cbLCDT)
        Panel11.Controls.Add(Button122)
        Panel11.Controls.Add(cbLOILT)
        Panel11.Controls.Add(Button123)
        Panel11.Controls.Add(cbLCLD)
        Panel11.Controls.Add(Button124)
        Panel11.Controls.Add(cbLT2)
        Panel11.Controls.Add(Button125)
        Panel11.Controls.Add(cbLT1)
        Panel11.Controls.Add(Button126)
        Panel11.Controls.Add(Panel19)
        Panel11.Controls.Add(Panel91)
        Panel11.Location = New System.Drawing.Point(2, 32)
        Panel11.Name = "Panel11"
        Panel11.Size = New System.Drawing.Size(830, 262)
        Panel11.TabIndex = 52
        '
        'Panel94
        '
        Panel94.Controls.Add(nTAMP2Axis)
        Panel94.Location = New System.Drawing.Point(697, 77)
        Panel94.Name = "Panel94"
        Panel94.Size = New System.Drawing.Size(40, 28)
        Panel94.TabIndex = 171
        '
        'nTAMP2Axis
        '
        nTAMP2Axis.Location = New System.Drawing.Point(7, 4)
        nTAMP2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nTAMP2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nTAMP2Axis.Name = "nTAMP2Axis"
        nTAMP2Axis.Size = New System.Drawing.Size(30, 20)
        nTAMP2Axis.TabIndex = 1
        nTAMP2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbTAMP2
        '
        cbTAMP2.Location = New System.Drawing.Point(756, 76)
        cbTAMP2.Name = "cbTAMP2"
        cbTAMP2.Size = New System.Drawing.Size(56, 24)
        cbTAMP2.TabIndex = 170
        cbTAMP2.Text = "AMP2"
        '
        'btnTAMP2
        '
        btnTAMP2.BackColor = System.Drawing.Color.Gray
        btnTAMP2.Location = New System.Drawing.Point(739, 80)
        btnTAMP2.Name = "btnTAMP2"
        btnTAMP2.Size = New System.Drawing.Size(14, 14)
        btnTAMP2.TabIndex = 169
        btnTAMP2.UseVisualStyleBackColor = False
        '
        'Panel93
        '
        Panel93.Controls.Add(nAMPAxis)
        Panel93.Location = New System.Drawing.Point(697, 53)
        Panel93.Name = "Panel93"
        Panel93.Size = New System.Drawing.Size(40, 28)
        Panel93.TabIndex = 168
        '
        'nAMPAxis
        '
        nAMPAxis.Location = New System.Drawing.Point(7, 4)
        nAMPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nAMPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nAMPAxis.Name = "nAMPAxis"
        nAMPAxis.Size = New System.Drawing.Size(30, 20)
        nAMPAxis.TabIndex = 1
        nAMPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbAMP
        '
        cbAMP.Location = New System.Drawing.Point(756, 52)
        cbAMP.Name = "cbAMP"
        cbAMP.Size = New System.Drawing.Size(56, 24)
        cbAMP.TabIndex = 167
        cbAMP.Text = "AMP"
        '
        'btnAMP
        '
        btnAMP.BackColor = System.Drawing.Color.Gray
        btnAMP.Location = New System.Drawing.Point(739, 57)
        btnAMP.Name = "btnAMP"
        btnAMP.Size = New System.Drawing.Size(14, 14)
        btnAMP.TabIndex = 166
        btnAMP.UseVisualStyleBackColor = False
        '
        'Panel92
        '
        Panel92.Controls.Add(nTBAT2Axis)
        Panel92.Location = New System.Drawing.Point(697, 29)
        Panel92.Name = "Panel92"
        Panel92.Size = New System.Drawing.Size(40, 28)
        Panel92.TabIndex = 165
        '
        'nTBAT2Axis
        '
        nTBAT2Axis.Location = New System.Drawing.Point(7, 4)
        nTBAT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nTBAT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nTBAT2Axis.Name = "nTBAT2Axis"
        nTBAT2Axis.Size = New System.Drawing.Size(30, 20)
        nTBAT2Axis.TabIndex = 1
        nTBAT2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbTBAT2
        '
        cbTBAT2.Location = New System.Drawing.Point(756, 28)
        cbTBAT2.Name = "cbTBAT2"
        cbTBAT2.Size = New System.Drawing.Size(65, 24)
        cbTBAT2.TabIndex = 164
        cbTBAT2.Text = "RBAT2"
        '
        'btnTBAT2
        '
        btnTBAT2.BackColor = System.Drawing.Color.Gold
        btnTBAT2.Location = New System.Drawing.Point(739, 31)
        btnTBAT2.Name = "btnTBAT2"
        btnTBAT2.Size = New System.Drawing.Size(14, 14)
        btnTBAT2.TabIndex = 163
        btnTBAT2.UseVisualStyleBackColor = False
        '
        'Panel82
        '
        Panel82.Controls.Add(nRHYD2Axis)
        Panel82.Location = New System.Drawing.Point(697, 5)
        Panel82.Name = "Panel82"
        Panel82.Size = New System.Drawing.Size(40, 28)
        Panel82.TabIndex = 162
        '
        'nRHYD2Axis
        '
        nRHYD2Axis.Location = New System.Drawing.Point(7, 4)
        nRHYD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRHYD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRHYD2Axis.Name = "nRHYD2Axis"
        nRHYD2Axis.Size = New System.Drawing.Size(30, 20)
        nRHYD2Axis.TabIndex = 1
        nRHYD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRHYD2
        '
        cbRHYD2.Location = New System.Drawing.Point(756, 4)
        cbRHYD2.Name = "cbRHYD2"
        cbRHYD2.Size = New System.Drawing.Size(65, 24)
        cbRHYD2.TabIndex = 161
        cbRHYD2.Text = "RHYD2"
        '
        'btnRHYD2
        '
        btnRHYD2.BackColor = System.Drawing.Color.LightSkyBlue
        btnRHYD2.Location = New System.Drawing.Point(739, 7)
        btnRHYD2.Name = "btnRHYD2"
        btnRHYD2.Size = New System.Drawing.Size(14, 14)
        btnRHYD2.TabIndex = 160
        btnRHYD2.UseVisualStyleBackColor = False
        '
        'Panel90
        '
        Panel90.Controls.Add(nRNGAxis)
        Panel90.Location = New System.Drawing.Point(562, 105)
        Panel90.Name = "Panel90"
        Panel90.Size = New System.Drawing.Size(40, 28)
        Panel90.TabIndex = 158
        '
        'nRNGAxis
        '
        nRNGAxis.Location = New System.Drawing.Point(7, 4)
        nRNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRNGAxis.Name = "nRNGAxis"
        nRNGAxis.Size = New System.Drawing.Size(30, 20)
        nRNGAxis.TabIndex = 1
        nRNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Panel83
        '
        Panel83.Controls.Add(nRHYDAxis)
        Panel83.Location = New System.Drawing.Point(562, 197)
        Panel83.Name = "Panel83"
        Panel83.Size = New System.Drawing.Size(40, 28)
        Panel83.TabIndex = 154
        '
        'nRHYDAxis
        '
        nRHYDAxis.Location = New System.Drawing.Point(7, 3)
        nRHYDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRHYDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRHYDAxis.Name = "nRHYDAxis"
        nRHYDAxis.Size = New System.Drawing.Size(30, 20)
        nRHYDAxis.TabIndex = 1
        nRHYDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRHYD
        '
        cbRHYD.Location = New System.Drawing.Point(622, 198)
        cbRHYD.Name = "cbRHYD"
        cbRHYD.Size = New System.Drawing.Size(65, 24)
        cbRHYD.TabIndex = 153
        cbRHYD.Text = "RHYD"
        '
        'btnRHYD
        '
        btnRHYD.BackColor = System.Drawing.Color.LightSkyBlue
        btnRHYD.Location = New System.Drawing.Point(604, 201)
        btnRHYD.Name = "btnRHYD"
        btnRHYD.Size = New System.Drawing.Size(14, 14)
        btnRHYD.TabIndex = 152
        btnRHYD.UseVisualStyleBackColor = False
        '
        'Panel84
        '
        Panel84.Controls.Add(nRITTAxis)
        Panel84.Location = New System.Drawing.Point(562, 173)
        Panel84.Name = "Panel84"
        Panel84.Size = New System.Drawing.Size(40, 28)
        Panel84.TabIndex = 151
        '
        'nRITTAxis
        '
        nRITTAxis.Location = New System.Drawing.Point(7, 4)
        nRITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRITTAxis.Name = "nRITTAxis"
        nRITTAxis.Size = New System.Drawing.Size(30, 20)
        nRITTAxis.TabIndex = 1
        nRITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbRITT
        '
        cbRITT.Location = New System.Drawing.Point(622, 174)
        cbRITT.Name = "cbRITT"
        cbRITT.Size = New System.Drawing.Size(56, 24)
        cbRITT.TabIndex = 150
        cbRITT.Text = "RITT"
        '
        'btnRITT
        '
        btnRITT.BackColor = System.Drawing.Color.LightCyan
        btnRITT.Location = New System.Drawing.Point(604, 177)
        btnRITT.Name = "btnRITT"
        btnRITT.Size = New System.Drawing.Size(14, 14)
        btnRITT.TabIndex = 149
        btnRITT.UseVisualStyleBackColor = False
        '
        'cbRTRQ
        '
        cbRTRQ.Location = New System.Drawing.Point(622, 150)
        cbRTRQ.Name = "cbRTRQ"
        cbRTRQ.Size = New System.Drawing.Size(56, 24)
        cbRTRQ.TabIndex = 148
        cbRTRQ.Text = "RTRQ"
        '
        'btnRTRQ
        '
        btnRTRQ.BackColor = System.Drawing.Color.Firebrick
        btnRTRQ.Location = New System.Drawing.Point(604, 153)
        btnRTRQ.Name = "btnRTRQ"
        btnRTRQ.Size = New System.Drawing.Size(14, 14)
        btnRTRQ.TabIndex = 147
        btnRTRQ.UseVisualStyleBackColor = False
        '
        'Panel85
        '
        Panel85.Controls.Add(nRNPAxis)
        Panel85.Location = New System.Drawing.Point(562, 125)
        Panel85.Name = "Panel85"
        Panel85.Size = New System.Drawing.Size(40, 28)
        Panel85.TabIndex = 146
        '
        'nRNPAxis
        '
        nRNPAxis.Location = New System.Drawing.Point(7, 6)
        nRNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRNPAxis.Name = "nRNPAxis"
        nRNPAxis.Size = New System.Drawing.Size(30, 20)
        nRNPAxis.TabIndex = 1
        nRNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbRNP
        '
        cbRNP.Location = New System.Drawing.Point(622, 126)
        cbRNP.Name = "cbRNP"
        cbRNP.Size = New System.Drawing.Size(56, 24)
        cbRNP.TabIndex = 145
        cbRNP.Text = "RNP"
        '
        'btnRNP
        '
        btnRNP.BackColor = System.Drawing.Color.Pink
        btnRNP.Location = New System.Drawing.Point(604, 129)
        btnRNP.Name = "btnRNP"
        btnRNP.Size = New System.Drawing.Size(14, 14)
        btnRNP.TabIndex = 144
        btnRNP.UseVisualStyleBackColor = False
        '
        'cbRNG
        '
        cbRNG.Location = New System.Drawing.Point(622, 102)
        cbRNG.Name = "cbRNG"
        cbRNG.Size = New System.Drawing.Size(56, 24)
        cbRNG.TabIndex = 143
        cbRNG.Text = "RNG"
        '
        'btnRNG
        '
        btnRNG.BackColor = System.Drawing.Color.Plum
        btnRNG.Location = New System.Drawing.Point(604, 105)
        btnRNG.Name = "btnRNG"
        btnRNG.Size = New System.Drawing.Size(14, 14)
        btnRNG.TabIndex = 142
        btnRNG.UseVisualStyleBackColor = False
        '
        'Panel86
        '
        Panel86.Controls.Add(nRHPAxis)
        Panel86.Location = New System.Drawing.Point(562, 77)
        Panel86.Name = "Panel86"
        Panel86.Size = New System.Drawing.Size(40, 28)
        Panel86.TabIndex = 141
        '
        'nRHPAxis
        '
        nRHPAxis.Location = New System.Drawing.Point(7, 4)
        nRHPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRHPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRHPAxis.Name = "nRHPAxis"
        nRHPAxis.Size = New System.Drawing.Size(30, 20)
        nRHPAxis.TabIndex = 1
        nRHPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRHP
        '
        cbRHP.Location = New System.Drawing.Point(622, 78)
        cbRHP.Name = "cbRHP"
        cbRHP.Size = New System.Drawing.Size(56, 24)
        cbRHP.TabIndex = 140
        cbRHP.Text = "RHP"
        '
        'btnRHP
        '
        btnRHP.BackColor = System.Drawing.Color.LightCoral
        btnRHP.Location = New System.Drawing.Point(604, 81)
        btnRHP.Name = "btnRHP"
        btnRHP.Size = New System.Drawing.Size(14, 14)
        btnRHP.TabIndex = 139
        btnRHP.UseVisualStyleBackColor = False
        '
        'Panel87
        '
        Panel87.Controls.Add(nRFPAxis)
        Panel87.Location = New System.Drawing.Point(562, 55)
        Panel87.Name = "Panel87"
        Panel87.Size = New System.Drawing.Size(40, 28)
        Panel87.TabIndex = 138
        '
        'nRFPAxis
        '
        nRFPAxis.Location = New System.Drawing.Point(7, 4)
        nRFPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFPAxis.Name = "nRFPAxis"
        nRFPAxis.Size = New System.Drawing.Size(30, 20)
        nRFPAxis.TabIndex = 1
        nRFPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbRFP
        '
        cbRFP.Location = New System.Drawing.Point(622, 54)
        cbRFP.Name = "cbRFP"
        cbRFP.Size = New System.Drawing.Size(56, 24)
        cbRFP.TabIndex = 137
        cbRFP.Text = "RFP"
        '
        'btnRFP
        '
        btnRFP.BackColor = System.Drawing.Color.DarkSeaGreen
        btnRFP.Location = New System.Drawing.Point(604, 57)
        btnRFP.Name = "btnRFP"
        btnRFP.Size = New System.Drawing.Size(14, 14)
        btnRFP.TabIndex = 136
        btnRFP.UseVisualStyleBackColor = False
        '
        'Panel88
        '
        Panel88.Controls.Add(nRIATAxis)
        Panel88.Location = New System.Drawing.Point(562, 29)
        Panel88.Name = "Panel88"
        Panel88.Size = New System.Drawing.Size(40, 28)
        Panel88.TabIndex = 135
        '
        'nRIATAxis
        '
        nRIATAxis.Location = New System.Drawing.Point(7, 4)
        nRIATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRIATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRIATAxis.Name = "nRIATAxis"
        nRIATAxis.Size = New System.Drawing.Size(30, 20)
        nRIATAxis.TabIndex = 1
        nRIATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRIAT
        '
        cbRIAT.Location = New System.Drawing.Point(622, 30)
        cbRIAT.Name = "cbRIAT"
        cbRIAT.Size = New System.Drawing.Size(56, 24)
        cbRIAT.TabIndex = 134
        cbRIAT.Text = "RIAT"
        '
        'btnRIAT
        '
        btnRIAT.BackColor = System.Drawing.Color.White
        btnRIAT.Location = New System.Drawing.Point(604, 33)
        btnRIAT.Name = "btnRIAT"
        btnRIAT.Size = New System.Drawing.Size(14, 14)
        btnRIAT.TabIndex = 133
        btnRIAT.UseVisualStyleBackColor = False
        '
        'Panel89
        '
        Panel89.Controls.Add(nROILPAxis)
        Panel89.Location = New System.Drawing.Point(562, 5)
        Panel89.Name = "Panel89"
        Panel89.Size = New System.Drawing.Size(40, 28)
        Panel89.TabIndex = 132
        '
        'nROILPAxis
        '
        nROILPAxis.Location = New System.Drawing.Point(7, 4)
        nROILPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nROILPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nROILPAxis.Name = "nROILPAxis"
        nROILPAxis.Size = New System.Drawing.Size(30, 20)
        nROILPAxis.TabIndex = 1
        nROILPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbROILP
        '
        cbROILP.BackColor = System.Drawing.SystemColors.Control
        cbROILP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        cbROILP.Location = New System.Drawing.Point(622, 6)
        cbROILP.Name = "cbROILP"
        cbROILP.Size = New System.Drawing.Size(65, 24)
        cbROILP.TabIndex = 131
        cbROILP.Text = "ROILP"
        cbROILP.UseVisualStyleBackColor = False
        '
        'btnROILP
        '
        btnROILP.BackColor = System.Drawing.Color.RosyBrown
        btnROILP.Location = New System.Drawing.Point(604, 9)
        btnROILP.Name = "btnROILP"
        btnROILP.Size = New System.Drawing.Size(14, 14)
        btnROILP.TabIndex = 130
        btnROILP.UseVisualStyleBackColor = False
        '
        'Panel81
        '
        Panel81.Controls.Add(nRFL3Axis)
        Panel81.Location = New System.Drawing.Point(430, 220)
        Panel81.Name = "Panel81"
        Panel81.Size = New System.Drawing.Size(40, 28)
        Panel81.TabIndex = 127
        '
        'nRFL3Axis
        '
        nRFL3Axis.Location = New System.Drawing.Point(7, 4)
        nRFL3Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFL3Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFL3Axis.Name = "nRFL3Axis"
        nRFL3Axis.Size = New System.Drawing.Size(30, 20)
        nRFL3Axis.TabIndex = 1
        nRFL3Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRFL3
        '
        cbRFL3.Location = New System.Drawing.Point(487, 220)
        cbRFL3.Name = "cbRFL3"
        cbRFL3.Size = New System.Drawing.Size(65, 24)
        cbRFL3.TabIndex = 126
        cbRFL3.Text = "RFL3"
        '
        'btnRFL3
        '
        btnRFL3.BackColor = System.Drawing.Color.Lime
        btnRFL3.Location = New System.Drawing.Point(471, 223)
        btnRFL3.Name = "btnRFL3"
        btnRFL3.Size = New System.Drawing.Size(14, 14)
        btnRFL3.TabIndex = 125
        btnRFL3.UseVisualStyleBackColor = False
        '
        'Panel80
        '
        Panel80.Controls.Add(nRFL2Axis)
        Panel80.Location = New System.Drawing.Point(430, 196)
        Panel80.Name = "Panel80"
        Panel80.Size = New System.Drawing.Size(40, 28)
        Panel80.TabIndex = 124
        '
        'nRFL2Axis
        '
        nRFL2Axis.Location = New System.Drawing.Point(7, 4)
        nRFL2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFL2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFL2Axis.Name = "nRFL2Axis"
        nRFL2Axis.Size = New System.Drawing.Size(30, 20)
        nRFL2Axis.TabIndex = 1
        nRFL2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbRFL2
        '
        cbRFL2.Location = New System.Drawing.Point(488, 196)
        cbRFL2.Name = "cbRFL2"
        cbRFL2.Size = New System.Drawing.Size(65, 24)
        cbRFL2.TabIndex = 123
        cbRFL2.Text = "RFL2"
        '
        'btnRFL2
        '
        btnRFL2.BackColor = System.Drawing.Color.Lime
        btnRFL2.Location = New System.Drawing.Point(471, 199)
        btnRFL2.Name = "btnRFL2"
        btnRFL2.Size = New System.Drawing.Size(14, 14)
        btnRFL2.TabIndex = 122
        btnRFL2.UseVisualStyleBackColor = False
        '
        'Panel79
        '
        Panel79.Controls.Add(nTRFLAxis)
        Panel79.Location = New System.Drawing.Point(430, 172)
        Panel79.Name = "Panel79"
        Panel79.Size = New System.Drawing.Size(40, 28)
        Panel79.TabIndex = 121
        '
        'nTRFLAxis
        '
        nTRFLAxis.Location = New System.Drawing.Point(7, 4)
        nTRFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nTRFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nTRFLAxis.Name = "nTRFLAxis"
        nTRFLAxis.Size = New System.Drawing.Size(30, 20)
        nTRFLAxis.TabIndex = 1
        nTRFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbTRFL
        '
        cbTRFL.Location = New System.Drawing.Point(488, 172)
        cbTRFL.Name = "cbTRFL"
        cbTRFL.Size = New System.Drawing.Size(65, 24)
        cbTRFL.TabIndex = 120
        cbTRFL.Text = "RFL"
        '
        'btnTRFL
        '
        btnTRFL.BackColor = System.Drawing.Color.Lime
        btnTRFL.Location = New System.Drawing.Point(471, 175)
        btnTRFL.Name = "btnTRFL"
        btnTRFL.Size = New System.Drawing.Size(14, 14)
        btnTRFL.TabIndex = 119
        btnTRFL.UseVisualStyleBackColor = False
        '
        'Panel78
        '
        Panel78.Controls.Add(nRFF2Axis)
        Panel78.Location = New System.Drawing.Point(430, 148)
        Panel78.Name = "Panel78"
        Panel78.Size = New System.Drawing.Size(40, 28)
        Panel78.TabIndex = 118
        '
        'nRFF2Axis
        '
        nRFF2Axis.Location = New System.Drawing.Point(7, 4)
        nRFF2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFF2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFF2Axis.Name = "nRFF2Axis"
        nRFF2Axis.Size = New System.Drawing.Size(30, 20)
        nRFF2Axis.TabIndex = 1
        nRFF2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbRFF2
        '
        cbRFF2.Location = New System.Drawing.Point(488, 148)
        cbRFF2.Name = "cbRFF2"
        cbRFF2.Size = New System.Drawing.Size(65, 24)
        cbRFF2.TabIndex = 117
        cbRFF2.Text = "RFF2"
        '
        'btnRFF2
        '
        btnRFF2.BackColor = System.Drawing.Color.Blue
        btnRFF2.Location = New System.Drawing.Point(471, 151)
        btnRFF2.Name = "btnRFF2"
        btnRFF2.Size = New System.Drawing.Size(14, 14)
        btnRFF2.TabIndex = 116
        btnRFF2.UseVisualStyleBackColor = False
        '
        'Panel77
        '
        Panel77.Controls.Add(nLHYD2Axis)
        Panel77.Location = New System.Drawing.Point(430, 124)
        Panel77.Name = "Panel77"
        Panel77.Size = New System.Drawing.Size(40, 28)
        Panel77.TabIndex = 115
        '
        'nLHYD2Axis
        '
        nLHYD2Axis.Location = New System.Drawing.Point(7, 4)
        nLHYD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLHYD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLHYD2Axis.Name = "nLHYD2Axis"
        nLHYD2Axis.Size = New System.Drawing.Size(30, 20)
        nLHYD2Axis.TabIndex = 1
        nLHYD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLHYD2
        '
        cbLHYD2.Location = New System.Drawing.Point(488, 124)
        cbLHYD2.Name = "cbLHYD2"
        cbLHYD2.Size = New System.Drawing.Size(65, 24)
        cbLHYD2.TabIndex = 114
        cbLHYD2.Text = "LHYD2"
        '
        'btnLHYD2
        '
        btnLHYD2.BackColor = System.Drawing.Color.LightSkyBlue
        btnLHYD2.Location = New System.Drawing.Point(471, 127)
        btnLHYD2.Name = "btnLHYD2"
        btnLHYD2.Size = New System.Drawing.Size(14, 14)
        btnLHYD2.TabIndex = 113
        btnLHYD2.UseVisualStyleBackColor = False
        '
        'Panel76
        '
        Panel76.Controls.Add(nLHYDAxis)
        Panel76.Location = New System.Drawing.Point(430, 100)
        Panel76.Name = "Panel76"
        Panel76.Size = New System.Drawing.Size(40, 28)
        Panel76.TabIndex = 112
        '
        'nLHYDAxis
        '
        nLHYDAxis.Location = New System.Drawing.Point(7, 4)
        nLHYDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLHYDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLHYDAxis.Name = "nLHYDAxis"
        nLHYDAxis.Size = New System.Drawing.Size(30, 20)
        nLHYDAxis.TabIndex = 1
        nLHYDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLHYD
        '
        cbLHYD.Location = New System.Drawing.Point(488, 98)
        cbLHYD.Name = "cbLHYD"
        cbLHYD.Size = New System.Drawing.Size(65, 24)
        cbLHYD.TabIndex = 111
        cbLHYD.Text = "LHYD"
        '
        'btnLHYD
        '
        btnLHYD.BackColor = System.Drawing.Color.LightSkyBlue
        btnLHYD.Location = New System.Drawing.Point(471, 103)
        btnLHYD.Name = "btnLHYD"
        btnLHYD.Size = New System.Drawing.Size(14, 14)
        btnLHYD.TabIndex = 110
        btnLHYD.UseVisualStyleBackColor = False
        '
        'Panel75
        '
        Panel75.Controls.Add(nLITTAxis)
        Panel75.Location = New System.Drawing.Point(430, 76)
        Panel75.Name = "Panel75"
        Panel75.Size = New System.Drawing.Size(40, 28)
        Panel75.TabIndex = 109
        '
        'nLITTAxis
        '
        nLITTAxis.Location = New System.Drawing.Point(7, 4)
        nLITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLITTAxis.Name = "nLITTAxis"
        nLITTAxis.Size = New System.Drawing.Size(30, 20)
        nLITTAxis.TabIndex = 1
        nLITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbLITT
        '
        cbLITT.Location = New System.Drawing.Point(488, 74)
        cbLITT.Name = "cbLITT"
        cbLITT.Size = New System.Drawing.Size(65, 24)
        cbLITT.TabIndex = 108
        cbLITT.Text = "LITT"
        '
        'btnLITT
        '
        btnLITT.BackColor = System.Drawing.Color.LightCyan
        btnLITT.Location = New System.Drawing.Point(471, 79)
        btnLITT.Name = "btnLITT"
        btnLITT.Size = New System.Drawing.Size(14, 14)
        btnLITT.TabIndex = 107
        btnLITT.UseVisualStyleBackColor = False
        '
        'Panel74
        '
        Panel74.Controls.Add(nLTRQAxis)
        Panel74.Location = New System.Drawing.Point(430, 52)
        Panel74.Name = "Panel74"
        Panel74.Size = New System.Drawing.Size(40, 28)
        Panel74.TabIndex = 106
        '
        'nLTRQAxis
        '
        nLTRQAxis.Location = New System.Drawing.Point(7, 4)
        nLTRQAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLTRQAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLTRQAxis.Name = "nLTRQAxis"
        nLTRQAxis.Size = New System.Drawing.Size(30, 20)
        nLTRQAxis.TabIndex = 1
        nLTRQAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbLTRQ
        '
        cbLTRQ.Location = New System.Drawing.Point(488, 52)
        cbLTRQ.Name = "cbLTRQ"
        cbLTRQ.Size = New System.Drawing.Size(65, 24)
        cbLTRQ.TabIndex = 105
        cbLTRQ.Text = "LTRQ"
        '
        'btnLTRQ
        '
        btnLTRQ.BackColor = System.Drawing.Color.Firebrick
        btnLTRQ.Location = New System.Drawing.Point(471, 55)
        btnLTRQ.Name = "btnLTRQ"
        btnLTRQ.Size = New System.Drawing.Size(14, 14)
        btnLTRQ.TabIndex = 104
        btnLTRQ.UseVisualStyleBackColor = False
        '
        'Panel73
        '
        Panel73.Controls.Add(nLNPAxis)
        Panel73.Location = New System.Drawing.Point(430, 28)
        Panel73.Name = "Panel73"
        Panel73.Size = New System.Drawing.Size(40, 28)
        Panel73.TabIndex = 103
        '
        'nLNPAxis
        '
        nLNPAxis.Location = New System.Drawing.Point(7, 4)
        nLNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLNPAxis.Name = "nLNPAxis"
        nLNPAxis.Size = New System.Drawing.Size(30, 20)
        nLNPAxis.TabIndex = 1
        nLNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbLNP
        '
        cbLNP.Location = New System.Drawing.Point(488, 28)
        cbLNP.Name = "cbLNP"
        cbLNP.Size = New System.Drawing.Size(65, 24)
        cbLNP.TabIndex = 102
        cbLNP.Text = "LNP"
        '
        'btnLNP
        '
        btnLNP.BackColor = System.Drawing.Color.Pink
        btnLNP.Location = New System.Drawing.Point(471, 31)
        btnLNP.Name = "btnLNP"
        btnLNP.Size = New System.Drawing.Size(14, 14)
        btnLNP.TabIndex = 101
        btnLNP.UseVisualStyleBackColor = False
        '
        'Panel72
        '
        Panel72.Controls.Add(nLNGAxis)
        Panel72.Location = New System.Drawing.Point(430, 4)
        Panel72.Name = "Panel72"
        Panel72.Size = New System.Drawing.Size(40, 28)
        Panel72.TabIndex = 100
        '
        'nLNGAxis
        '
        nLNGAxis.Location = New System.Drawing.Point(7, 4)
        nLNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLNGAxis.Name = "nLNGAxis"
        nLNGAxis.Size = New System.Drawing.Size(30, 20)
        nLNGAxis.TabIndex = 1
        nLNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'cbLNG
        '
        cbLNG.Location = New System.Drawing.Point(488, 4)
        cbLNG.Name = "cbLNG"
        cbLNG.Size = New System.Drawing.Size(65, 24)
        cbLNG.TabIndex = 99
        cbLNG.Text = "LNG"
        '
        'btnLNG
        '
        btnLNG.BackColor = System.Drawing.Color.Plum
        btnLNG.Location = New System.Drawing.Point(471, 7)
        btnLNG.Name = "btnLNG"
        btnLNG.Size = New System.Drawing.Size(14, 14)
        btnLNG.TabIndex = 98
        btnLNG.UseVisualStyleBackColor = False
        '
        'Panel71
        '
        Panel71.Controls.Add(nLFL3Axis)
        Panel71.Location = New System.Drawing.Point(145, 220)
        Panel71.Name = "Panel71"
        Panel71.Size = New System.Drawing.Size(40, 28)
        Panel71.TabIndex = 97
        '
        'nLFL3Axis
        '
        nLFL3Axis.Location = New System.Drawing.Point(7, 4)
        nLFL3Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLFL3Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLFL3Axis.Name = "nLFL3Axis"
        nLFL3Axis.Size = New System.Drawing.Size(30, 20)
        nLFL3Axis.TabIndex = 1
        nLFL3Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbLFL3
        '
        cbLFL3.Location = New System.Drawing.Point(206, 221)
        cbLFL3.Name = "cbLFL3"
        cbLFL3.Size = New System.Drawing.Size(65, 24)
        cbLFL3.TabIndex = 96
        cbLFL3.Text = "LFL3"
        '
        'btnLFL3
        '
        btnLFL3.BackColor = System.Drawing.Color.Lime
        btnLFL3.Location = New System.Drawing.Point(186, 223)
        btnLFL3.Name = "btnLFL3"
        btnLFL3.Size = New System.Drawing.Size(14, 14)
        btnLFL3.TabIndex = 95
        btnLFL3.UseVisualStyleBackColor = False
        '
        'Panel70
        '
        Panel70.Controls.Add(nTLFLAxis)
        Panel70.Location = New System.Drawing.Point(7, 224)
        Panel70.Name = "Panel70"
        Panel70.Size = New System.Drawing.Size(40, 28)
        Panel70.TabIndex = 94
        '
        'nTLFLAxis
        '
        nTLFLAxis.Location = New System.Drawing.Point(7, 4)
        nTLFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nTLFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nTLFLAxis.Name = "nTLFLAxis"
        nTLFLAxis.Size = New System.Drawing.Size(30, 20)
        nTLFLAxis.TabIndex = 1
        nTLFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cbTLFL
        '
        cbTLFL.Location = New System.Drawing.Point(73, 224)
        cbTLFL.Name = "cbTLFL"
        cbTLFL.Size = New System.Drawing.Size(65, 24)
        cbTLFL.TabIndex = 93
        cbTLFL.Text = "LFL"
        '
        'btnTLFL
        '
        btnTLFL.BackColor = System.Drawing.Color.Lime
        btnTLFL.Location = New System.Drawing.Point(53, 228)
        btnTLFL.Name = "btnTLFL"
        btnTLFL.Size = New System.Drawing.Size(14, 14)
        btnTLFL.TabIndex = 92
        btnTLFL.UseVisualStyleBackColor = False
        '
        'Panel69
        '
        Panel69.Controls.Add(nLFF2Axis)
        Panel69.Location = New System.Drawing.Point(7, 200)
        Panel69.Name = "Panel69"
        Panel69.Size = New System.Drawing.Size(40, 28)
        Panel69.TabIndex = 91
        '
        'nLFF2Axis
        '
        nLFF2Axis.Location = New System.Drawing.Point(7, 4)
        nLFF2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLFF2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLFF2Axis.Name = "nLFF2Axis"
        nLFF2Axis.Size = New System.Drawing.Size(30, 20)
        nLFF2Axis.TabIndex = 1
    End Sub
End Class
End Namespace
