Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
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
        Me.Panel11.Controls.Add(Me.btnLFL3)
        Me.Panel11.Controls.Add(Me.Panel70)
        Me.Panel11.Controls.Add(Me.cbTLFL)
        Me.Panel11.Controls.Add(Me.btnTLFL)
        Me.Panel11.Controls.Add(Me.Panel69)
        Me.Panel11.Controls.Add(Me.cbLFF2)
        Me.Panel11.Controls.Add(Me.btnLFF2)
        Me.Panel11.Controls.Add(Me.Panel68)
        Me.Panel11.Controls.Add(Me.cbLFL2)
        Me.Panel11.Controls.Add(Me.btnLFL2)
        Me.Panel11.Controls.Add(Me.Panel67)
        Me.Panel11.Controls.Add(Me.cbLHP)
        Me.Panel11.Controls.Add(Me.btnLHP)
        Me.Panel11.Controls.Add(Me.Panel66)
        Me.Panel11.Controls.Add(Me.cbLFP)
        Me.Panel11.Controls.Add(Me.btnLFP)
        Me.Panel11.Controls.Add(Me.Panel65)
        Me.Panel11.Controls.Add(Me.cbLIAT)
        Me.Panel11.Controls.Add(Me.btnLIAT)
        Me.Panel11.Controls.Add(Me.Panel64)
        Me.Panel11.Controls.Add(Me.cbLOILP)
        Me.Panel11.Controls.Add(Me.btnLOILP)
        Me.Panel11.Controls.Add(Me.cbTMARK)
        Me.Panel11.Controls.Add(Me.Button46)
        Me.Panel11.Controls.Add(Me.btnTOClear)
        Me.Panel11.Controls.Add(Me.btTOSel)
        Me.Panel11.Controls.Add(Me.Panel28)
        Me.Panel11.Controls.Add(Me.Panel29)
        Me.Panel11.Controls.Add(Me.Panel30)
        Me.Panel11.Controls.Add(Me.Panel31)
        Me.Panel11.Controls.Add(Me.Panel32)
        Me.Panel11.Controls.Add(Me.Panel33)
        Me.Panel11.Controls.Add(Me.Panel20)
        Me.Panel11.Controls.Add(Me.Panel21)
        Me.Panel11.Controls.Add(Me.Panel22)
        Me.Panel11.Controls.Add(Me.Panel23)
        Me.Panel11.Controls.Add(Me.Panel24)
        Me.Panel11.Controls.Add(Me.Panel25)
        Me.Panel11.Controls.Add(Me.Panel26)
        Me.Panel11.Controls.Add(Me.Panel27)
        Me.Panel11.Controls.Add(Me.Panel18)
        Me.Panel11.Controls.Add(Me.Panel17)
        Me.Panel11.Controls.Add(Me.Panel16)
        Me.Panel11.Controls.Add(Me.Panel15)
        Me.Panel11.Controls.Add(Me.Panel14)
        Me.Panel11.Controls.Add(Me.Panel13)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Controls.Add(Me.cbTOAT)
        Me.Panel11.Controls.Add(Me.Button105)
        Me.Panel11.Controls.Add(Me.cbTBAT)
        Me.Panel11.Controls.Add(Me.Button106)
        Me.Panel11.Controls.Add(Me.cbRUSD)
        Me.Panel11.Controls.Add(Me.Button107)
        Me.Panel11.Controls.Add(Me.cbRDIF)
        Me.Panel11.Controls.Add(Me.Button108)
        Me.Panel11.Controls.Add(Me.cbRRPM)
        Me.Panel11.Controls.Add(Me.Button109)
        Me.Panel11.Controls.Add(Me.cbRMAP)
        Me.Panel11.Controls.Add(Me.Button110)
        Me.Panel11.Controls.Add(Me.cbRFF)
        Me.Panel11.Controls.Add(Me.Button111)
        Me.Panel11.Controls.Add(Me.cbROILT)
        Me.Panel11.Controls.Add(Me.Button113)
        Me.Panel11.Controls.Add(Me.cbRCDT)
        Me.Panel11.Controls.Add(Me.Button112)
        Me.Panel11.Controls.Add(Me.cbRCLD)
        Me.Panel11.Controls.Add(Me.Button114)
        Me.Panel11.Controls.Add(Me.cbRT2)
        Me.Panel11.Controls.Add(Me.Button115)
        Me.Panel11.Controls.Add(Me.cbRT1)
        Me.Panel11.Controls.Add(Me.Button116)
        Me.Panel11.Controls.Add(Me.cbLUSD)
        Me.Panel11.Controls.Add(Me.Button117)
        Me.Panel11.Controls.Add(Me.cbLDIF)
        Me.Panel11.Controls.Add(Me.Button118)
        Me.Panel11.Controls.Add(Me.cbLRPM)
        Me.Panel11.Controls.Add(Me.Button119)
        Me.Panel11.Controls.Add(Me.cbLMAP)
        Me.Panel11.Controls.Add(Me.Button120)
        Me.Panel11.Controls.Add(Me.cbLFF)
        Me.Panel11.Controls.Add(Me.Button121)
        Me.Panel11.Controls.Add(Me.cbLCDT)
        Me.Panel11.Controls.Add(Me.Button122)
        Me.Panel11.Controls.Add(Me.cbLOILT)
        Me.Panel11.Controls.Add(Me.Button123)
        Me.Panel11.Controls.Add(Me.cbLCLD)
        Me.Panel11.Controls.Add(Me.Button124)
        Me.Panel11.Controls.Add(Me.cbLT2)
        Me.Panel11.Controls.Add(Me.Button125)
        Me.Panel11.Controls.Add(Me.cbLT1)
        Me.Panel11.Controls.Add(Me.Button126)
        Me.Panel11.Controls.Add(Me.Panel19)
        Me.Panel11.Controls.Add(Me.Panel91)
        Me.Panel11.Location = New System.Drawing.Point(3, 32)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(821, 262)
        Me.Panel11.TabIndex = 52
        Me.Panel94.Controls.Add(Me.nTAMP2Axis)
        Me.Panel94.Location = New System.Drawing.Point(680, 80)
        Me.Panel94.Name = "Panel94"
        Me.Panel94.Size = New System.Drawing.Size(48, 28)
        Me.Panel94.TabIndex = 171
        Me.nTAMP2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nTAMP2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTAMP2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTAMP2Axis.Name = "nTAMP2Axis"
        Me.nTAMP2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nTAMP2Axis.TabIndex = 1
        Me.nTAMP2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbTAMP2.Location = New System.Drawing.Point(760, 80)
        Me.cbTAMP2.Name = "cbTAMP2"
        Me.cbTAMP2.Size = New System.Drawing.Size(56, 24)
        Me.cbTAMP2.TabIndex = 170
        Me.cbTAMP2.Text = "AMP2"
        Me.btnTAMP2.BackColor = System.Drawing.Color.Gray
        Me.btnTAMP2.Location = New System.Drawing.Point(736, 84)
        Me.btnTAMP2.Name = "btnTAMP2"
        Me.btnTAMP2.Size = New System.Drawing.Size(14, 14)
        Me.btnTAMP2.TabIndex = 169
        Me.Panel93.Controls.Add(Me.nAMPAxis)
        Me.Panel93.Location = New System.Drawing.Point(680, 56)
        Me.Panel93.Name = "Panel93"
        Me.Panel93.Size = New System.Drawing.Size(48, 28)
        Me.Panel93.TabIndex = 168
        Me.nAMPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nAMPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nAMPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nAMPAxis.Name = "nAMPAxis"
        Me.nAMPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nAMPAxis.TabIndex = 1
        Me.nAMPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbAMP.Location = New System.Drawing.Point(760, 56)
        Me.cbAMP.Name = "cbAMP"
        Me.cbAMP.Size = New System.Drawing.Size(56, 24)
        Me.cbAMP.TabIndex = 167
        Me.cbAMP.Text = "AMP"
        Me.btnAMP.BackColor = System.Drawing.Color.Gray
        Me.btnAMP.Location = New System.Drawing.Point(736, 60)
        Me.btnAMP.Name = "btnAMP"
        Me.btnAMP.Size = New System.Drawing.Size(14, 14)
        Me.btnAMP.TabIndex = 166
        Me.Panel92.Controls.Add(Me.nTBAT2Axis)
        Me.Panel92.Location = New System.Drawing.Point(680, 32)
        Me.Panel92.Name = "Panel92"
        Me.Panel92.Size = New System.Drawing.Size(48, 28)
        Me.Panel92.TabIndex = 165
        Me.nTBAT2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nTBAT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTBAT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTBAT2Axis.Name = "nTBAT2Axis"
        Me.nTBAT2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nTBAT2Axis.TabIndex = 1
        Me.nTBAT2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbTBAT2.Location = New System.Drawing.Point(760, 32)
        Me.cbTBAT2.Name = "cbTBAT2"
        Me.cbTBAT2.Size = New System.Drawing.Size(64, 24)
        Me.cbTBAT2.TabIndex = 164
        Me.cbTBAT2.Text = "RBAT2"
        Me.btnTBAT2.BackColor = System.Drawing.Color.Gold
        Me.btnTBAT2.Location = New System.Drawing.Point(736, 36)
        Me.btnTBAT2.Name = "btnTBAT2"
        Me.btnTBAT2.Size = New System.Drawing.Size(14, 14)
        Me.btnTBAT2.TabIndex = 163
        Me.Panel82.Controls.Add(Me.nRHYD2Axis)
        Me.Panel82.Location = New System.Drawing.Point(680, 8)
        Me.Panel82.Name = "Panel82"
        Me.Panel82.Size = New System.Drawing.Size(48, 28)
        Me.Panel82.TabIndex = 162
        Me.nRHYD2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRHYD2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRHYD2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRHYD2Axis.Name = "nRHYD2Axis"
        Me.nRHYD2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRHYD2Axis.TabIndex = 1
        Me.nRHYD2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRHYD2.Location = New System.Drawing.Point(760, 8)
        Me.cbRHYD2.Name = "cbRHYD2"
        Me.cbRHYD2.Size = New System.Drawing.Size(64, 24)
        Me.cbRHYD2.TabIndex = 161
        Me.cbRHYD2.Text = "RHYD2"
        Me.btnRHYD2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnRHYD2.Location = New System.Drawing.Point(736, 12)
        Me.btnRHYD2.Name = "btnRHYD2"
        Me.btnRHYD2.Size = New System.Drawing.Size(14, 14)
        Me.btnRHYD2.TabIndex = 160
        Me.Panel90.Controls.Add(Me.nRNGAxis)
        Me.Panel90.Location = New System.Drawing.Point(544, 108)
        Me.Panel90.Name = "Panel90"
        Me.Panel90.Size = New System.Drawing.Size(48, 28)
        Me.Panel90.TabIndex = 158
        Me.nRNGAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRNGAxis.Name = "nRNGAxis"
        Me.nRNGAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRNGAxis.TabIndex = 1
        Me.nRNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.Panel83.Controls.Add(Me.nRHYDAxis)
        Me.Panel83.Location = New System.Drawing.Point(544, 200)
        Me.Panel83.Name = "Panel83"
        Me.Panel83.Size = New System.Drawing.Size(48, 28)
        Me.Panel83.TabIndex = 154
        Me.nRHYDAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRHYDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRHYDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRHYDAxis.Name = "nRHYDAxis"
        Me.nRHYDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRHYDAxis.TabIndex = 1
        Me.nRHYDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRHYD.Location = New System.Drawing.Point(624, 200)
        Me.cbRHYD.Name = "cbRHYD"
        Me.cbRHYD.Size = New System.Drawing.Size(56, 24)
        Me.cbRHYD.TabIndex = 153
        Me.cbRHYD.Text = "RHYD"
        Me.btnRHYD.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnRHYD.Location = New System.Drawing.Point(600, 204)
        Me.btnRHYD.Name = "btnRHYD"
        Me.btnRHYD.Size = New System.Drawing.Size(14, 14)
        Me.btnRHYD.TabIndex = 152
        Me.Panel84.Controls.Add(Me.nRITTAxis)
        Me.Panel84.Location = New System.Drawing.Point(544, 176)
        Me.Panel84.Name = "Panel84"
        Me.Panel84.Size = New System.Drawing.Size(48, 28)
        Me.Panel84.TabIndex = 151
        Me.nRITTAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRITTAxis.Name = "nRITTAxis"
        Me.nRITTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRITTAxis.TabIndex = 1
        Me.nRITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cbRITT.Location = New System.Drawing.Point(624, 176)
        Me.cbRITT.Name = "cbRITT"
        Me.cbRITT.Size = New System.Drawing.Size(56, 24)
        Me.cbRITT.TabIndex = 150
        Me.cbRITT.Text = "RITT"
        Me.btnRITT.BackColor = System.Drawing.Color.LightCyan
        Me.btnRITT.Location = New System.Drawing.Point(600, 180)
        Me.btnRITT.Name = "btnRITT"
        Me.btnRITT.Size = New System.Drawing.Size(14, 14)
        Me.btnRITT.TabIndex = 149
        Me.cbRTRQ.Location = New System.Drawing.Point(624, 152)
        Me.cbRTRQ.Name = "cbRTRQ"
        Me.cbRTRQ.Size = New System.Drawing.Size(56, 24)
        Me.cbRTRQ.TabIndex = 148
        Me.cbRTRQ.Text = "RTRQ"
        Me.btnRTRQ.BackColor = System.Drawing.Color.Firebrick
        Me.btnRTRQ.Location = New System.Drawing.Point(600, 156)
        Me.btnRTRQ.Name = "btnRTRQ"
        Me.btnRTRQ.Size = New System.Drawing.Size(14, 14)
        Me.btnRTRQ.TabIndex = 147
        Me.Panel85.Controls.Add(Me.nRNPAxis)
        Me.Panel85.Location = New System.Drawing.Point(544, 128)
        Me.Panel85.Name = "Panel85"
        Me.Panel85.Size = New System.Drawing.Size(48, 28)
        Me.Panel85.TabIndex = 146
        Me.nRNPAxis.Location = New System.Drawing.Point(8, 6)
        Me.nRNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRNPAxis.Name = "nRNPAxis"
        Me.nRNPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRNPAxis.TabIndex = 1
        Me.nRNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.cbRNP.Location = New System.Drawing.Point(624, 128)
        Me.cbRNP.Name = "cbRNP"
        Me.cbRNP.Size = New System.Drawing.Size(56, 24)
        Me.cbRNP.TabIndex = 145
        Me.cbRNP.Text = "RNP"
        Me.btnRNP.BackColor = System.Drawing.Color.Pink
        Me.btnRNP.Location = New System.Drawing.Point(600, 132)
        Me.btnRNP.Name = "btnRNP"
        Me.btnRNP.Size = New System.Drawing.Size(14, 14)
        Me.btnRNP.TabIndex = 144
        Me.cbRNG.Location = New System.Drawing.Point(624, 104)
        Me.cbRNG.Name = "cbRNG"
        Me.cbRNG.Size = New System.Drawing.Size(56, 24)
        Me.cbRNG.TabIndex = 143
        Me.cbRNG.Text = "RNG"
        Me.btnRNG.BackColor = System.Drawing.Color.Plum
        Me.btnRNG.Location = New System.Drawing.Point(600, 108)
        Me.btnRNG.Name = "btnRNG"
        Me.btnRNG.Size = New System.Drawing.Size(14, 14)
        Me.btnRNG.TabIndex = 142
        Me.Panel86.Controls.Add(Me.nRHPAxis)
        Me.Panel86.Location = New System.Drawing.Point(544, 80)
        Me.Panel86.Name = "Panel86"
        Me.Panel86.Size = New System.Drawing.Size(48, 28)
        Me.Panel86.TabIndex = 141
        Me.nRHPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRHPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRHPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRHPAxis.Name = "nRHPAxis"
        Me.nRHPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRHPAxis.TabIndex = 1
        Me.nRHPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRHP.Location = New System.Drawing.Point(624, 80)
        Me.cbRHP.Name = "cbRHP"
        Me.cbRHP.Size = New System.Drawing.Size(56, 24)
        Me.cbRHP.TabIndex = 140
        Me.cbRHP.Text = "RHP"
        Me.btnRHP.BackColor = System.Drawing.Color.LightCoral
        Me.btnRHP.Location = New System.Drawing.Point(600, 84)
        Me.btnRHP.Name = "btnRHP"
        Me.btnRHP.Size = New System.Drawing.Size(14, 14)
        Me.btnRHP.TabIndex = 139
        Me.Panel87.Controls.Add(Me.nRFPAxis)
        Me.Panel87.Location = New System.Drawing.Point(544, 56)
        Me.Panel87.Name = "Panel87"
        Me.Panel87.Size = New System.Drawing.Size(48, 28)
        Me.Panel87.TabIndex = 138
        Me.nRFPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRFPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRFPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRFPAxis.Name = "nRFPAxis"
        Me.nRFPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRFPAxis.TabIndex = 1
        Me.nRFPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.cbRFP.Location = New System.Drawing.Point(624, 56)
        Me.cbRFP.Name = "cbRFP"
        Me.cbRFP.Size = New System.Drawing.Size(56, 24)
        Me.cbRFP.TabIndex = 137
        Me.cbRFP.Text = "RFP"
        Me.btnRFP.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnRFP.Location = New System.Drawing.Point(600, 60)
        Me.btnRFP.Name = "btnRFP"
        Me.btnRFP.Size = New System.Drawing.Size(14, 14)
        Me.btnRFP.TabIndex = 136
        Me.Panel88.Controls.Add(Me.nRIATAxis)
        Me.Panel88.Location = New System.Drawing.Point(544, 32)
        Me.Panel88.Name = "Panel88"
        Me.Panel88.Size = New System.Drawing.Size(48, 28)
        Me.Panel88.TabIndex = 135
        Me.nRIATAxis.Location = New System.Drawing.Point(8, 4)
        Me.nRIATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRIATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRIATAxis.Name = "nRIATAxis"
        Me.nRIATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRIATAxis.TabIndex = 1
        Me.nRIATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRIAT.Location = New System.Drawing.Point(624, 32)
        Me.cbRIAT.Name = "cbRIAT"
        Me.cbRIAT.Size = New System.Drawing.Size(56, 24)
        Me.cbRIAT.TabIndex = 134
        Me.cbRIAT.Text = "RIAT"
        Me.btnRIAT.BackColor = System.Drawing.Color.White
        Me.btnRIAT.Location = New System.Drawing.Point(600, 36)
        Me.btnRIAT.Name = "btnRIAT"
        Me.btnRIAT.Size = New System.Drawing.Size(14, 14)
        Me.btnRIAT.TabIndex = 133
        Me.Panel89.Controls.Add(Me.nROILPAxis)
        Me.Panel89.Location = New System.Drawing.Point(544, 8)
        Me.Panel89.Name = "Panel89"
        Me.Panel89.Size = New System.Drawing.Size(48, 28)
        Me.Panel89.TabIndex = 132
        Me.nROILPAxis.Location = New System.Drawing.Point(8, 4)
        Me.nROILPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nROILPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nROILPAxis.Name = "nROILPAxis"
        Me.nROILPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nROILPAxis.TabIndex = 1
        Me.nROILPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.cbROILP.Location = New System.Drawing.Point(624, 8)
        Me.cbROILP.Name = "cbROILP"
        Me.cbROILP.Size = New System.Drawing.Size(64, 24)
        Me.cbROILP.TabIndex = 131
        Me.cbROILP.Text = "ROILP"
        Me.btnROILP.BackColor = System.Drawing.Color.RosyBrown
        Me.btnROILP.Location = New System.Drawing.Point(600, 12)
        Me.btnROILP.Name = "btnROILP"
        Me.btnROILP.Size = New System.Drawing.Size(14, 14)
        Me.btnROILP.TabIndex = 130
        Me.Panel81.Controls.Add(Me.nRFL3Axis)
        Me.Panel81.Location = New System.Drawing.Point(416, 224)
        Me.Panel81.Name = "Panel81"
        Me.Panel81.Size = New System.Drawing.Size(48, 28)
        Me.Panel81.TabIndex = 127
        Me.nRFL3Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRFL3Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRFL3Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRFL3Axis.Name = "nRFL3Axis"
        Me.nRFL3Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRFL3Axis.TabIndex = 1
        Me.nRFL3Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRFL3.Location = New System.Drawing.Point(496, 224)
        Me.cbRFL3.Name = "cbRFL3"
        Me.cbRFL3.Size = New System.Drawing.Size(56, 24)
        Me.cbRFL3.TabIndex = 126
        Me.cbRFL3.Text = "RFL3"
        Me.btnRFL3.BackColor = System.Drawing.Color.Lime
        Me.btnRFL3.Location = New System.Drawing.Point(472, 228)
        Me.btnRFL3.Name = "btnRFL3"
        Me.btnRFL3.Size = New System.Drawing.Size(14, 14)
        Me.btnRFL3.TabIndex = 125
        Me.Panel80.Controls.Add(Me.nRFL2Axis)
        Me.Panel80.Location = New System.Drawing.Point(416, 200)
        Me.Panel80.Name = "Panel80"
        Me.Panel80.Size = New System.Drawing.Size(48, 28)
        Me.Panel80.TabIndex = 124
        Me.nRFL2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRFL2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRFL2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRFL2Axis.Name = "nRFL2Axis"
        Me.nRFL2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRFL2Axis.TabIndex = 1
        Me.nRFL2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbRFL2.Location = New System.Drawing.Point(496, 200)
        Me.cbRFL2.Name = "cbRFL2"
        Me.cbRFL2.Size = New System.Drawing.Size(56, 24)
        Me.cbRFL2.TabIndex = 123
        Me.cbRFL2.Text = "RFL2"
        Me.btnRFL2.BackColor = System.Drawing.Color.Lime
        Me.btnRFL2.Location = New System.Drawing.Point(472, 204)
        Me.btnRFL2.Name = "btnRFL2"
        Me.btnRFL2.Size = New System.Drawing.Size(14, 14)
        Me.btnRFL2.TabIndex = 122
        Me.Panel79.Controls.Add(Me.nTRFLAxis)
        Me.Panel79.Location = New System.Drawing.Point(416, 176)
        Me.Panel79.Name = "Panel79"
        Me.Panel79.Size = New System.Drawing.Size(48, 28)
        Me.Panel79.TabIndex = 121
        Me.nTRFLAxis.Location = New System.Drawing.Point(8, 4)
        Me.nTRFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTRFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTRFLAxis.Name = "nTRFLAxis"
        Me.nTRFLAxis.Size = New System.Drawing.Size(35, 20)
        Me.nTRFLAxis.TabIndex = 1
        Me.nTRFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.cbTRFL.Location = New System.Drawing.Point(496, 176)
        Me.cbTRFL.Name = "cbTRFL"
        Me.cbTRFL.Size = New System.Drawing.Size(56, 24)
        Me.cbTRFL.TabIndex = 120
        Me.cbTRFL.Text = "RFL"
        Me.btnTRFL.BackColor = System.Drawing.Color.Lime
        Me.btnTRFL.Location = New System.Drawing.Point(472, 180)
        Me.btnTRFL.Name = "btnTRFL"
        Me.btnTRFL.Size = New System.Drawing.Size(14, 14)
        Me.btnTRFL.TabIndex = 119
        Me.Panel78.Controls.Add(Me.nRFF2Axis)
        Me.Panel78.Location = New System.Drawing.Point(416, 152)
        Me.Panel78.Name = "Panel78"
        Me.Panel78.Size = New System.Drawing.Size(48, 28)
        Me.Panel78.TabIndex = 118
        Me.nRFF2Axis.Location = New System.Drawing.Point(8, 4)
        Me.nRFF2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRFF2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRFF2Axis.Name = "nRFF2Axis"
        Me.nRFF2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nRFF2Axis.TabIndex = 1
        Me.nRFF2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.cbRFF2.Location = New System.Drawing.Point(496, 152)
        Me.cbRFF2.Name = "cbRFF2"
        Me.cbRFF2.Size = New System.Drawing.Size(56, 24)
        Me.cbRFF2.TabIndex = 117
        Me.cbRFF2.Text = "RFF2"
        Me.btnRFF2.BackColor = System.Drawing.Color.Blue
        Me.btnRFF2.Location = New System.Drawing.Point(472, 156)
        Me.btnRFF2.Name = "btnRFF2"
        Me.btnRFF2.Size = New System.Drawing.Size(14, 14)
        Me.btnRFF2.TabIndex = 116
        Me.Panel77.Controls.Add(Me.nLHYD2Axis)
        Me.Panel77.Location = New System.Drawing.Point(416, 128)
    End Sub
#End Region
End Class
End Namespace
