Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    'Windows Form Designer generated code
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Button27.TabIndex = 18
        Button27.UseVisualStyleBackColor = False
        cbE8.Location = New System.Drawing.Point(177, 20)
        cbE8.Name = "cbE8"
        cbE8.Size = New System.Drawing.Size(49, 24)
        cbE8.TabIndex = 17
        cbE8.Text = "E8"
        Button26.BackColor = System.Drawing.Color.Teal
        Button26.Location = New System.Drawing.Point(156, 24)
        Button26.Name = "Button26"
        Button26.Size = New System.Drawing.Size(14, 14)
        Button26.TabIndex = 16
        Button26.UseVisualStyleBackColor = False
        cbE7.Location = New System.Drawing.Point(177, 0)
        cbE7.Name = "cbE7"
        cbE7.Size = New System.Drawing.Size(49, 24)
        cbE7.TabIndex = 15
        cbE7.Text = "E7"
        Button25.BackColor = System.Drawing.Color.Magenta
        Button25.Location = New System.Drawing.Point(156, 4)
        Button25.Name = "Button25"
        Button25.Size = New System.Drawing.Size(14, 14)
        Button25.TabIndex = 14
        Button25.UseVisualStyleBackColor = False
        cbE6.Location = New System.Drawing.Point(27, 102)
        cbE6.Name = "cbE6"
        cbE6.Size = New System.Drawing.Size(50, 24)
        cbE6.TabIndex = 13
        cbE6.Text = "E6"
        Button24.BackColor = System.Drawing.Color.LightBlue
        Button24.Location = New System.Drawing.Point(7, 106)
        Button24.Name = "Button24"
        Button24.Size = New System.Drawing.Size(14, 14)
        Button24.TabIndex = 12
        Button24.UseVisualStyleBackColor = False
        cbE5.Location = New System.Drawing.Point(27, 84)
        cbE5.Name = "cbE5"
        cbE5.Size = New System.Drawing.Size(50, 24)
        cbE5.TabIndex = 11
        cbE5.Text = "E5"
        Button23.BackColor = System.Drawing.Color.Orange
        Button23.Location = New System.Drawing.Point(7, 86)
        Button23.Name = "Button23"
        Button23.Size = New System.Drawing.Size(14, 14)
        Button23.TabIndex = 10
        Button23.UseVisualStyleBackColor = False
        cbE4.Location = New System.Drawing.Point(27, 62)
        cbE4.Name = "cbE4"
        cbE4.Size = New System.Drawing.Size(50, 24)
        cbE4.TabIndex = 9
        cbE4.Text = "E4"
        Button22.BackColor = System.Drawing.Color.Yellow
        Button22.Location = New System.Drawing.Point(7, 66)
        Button22.Name = "Button22"
        Button22.Size = New System.Drawing.Size(14, 14)
        Button22.TabIndex = 8
        Button22.UseVisualStyleBackColor = False
        cbE3.Location = New System.Drawing.Point(27, 42)
        cbE3.Name = "cbE3"
        cbE3.Size = New System.Drawing.Size(50, 24)
        cbE3.TabIndex = 7
        cbE3.Text = "E3"
        Button21.BackColor = System.Drawing.Color.Aqua
        Button21.Location = New System.Drawing.Point(7, 46)
        Button21.Name = "Button21"
        Button21.Size = New System.Drawing.Size(14, 14)
        Button21.TabIndex = 6
        Button21.UseVisualStyleBackColor = False
        cbE2.Location = New System.Drawing.Point(27, 20)
        cbE2.Name = "cbE2"
        cbE2.Size = New System.Drawing.Size(50, 24)
        cbE2.TabIndex = 5
        cbE2.Text = "E2"
        Button20.BackColor = System.Drawing.Color.Lime
        Button20.Location = New System.Drawing.Point(7, 24)
        Button20.Name = "Button20"
        Button20.Size = New System.Drawing.Size(14, 14)
        Button20.TabIndex = 4
        Button20.UseVisualStyleBackColor = False
        cbE1.Location = New System.Drawing.Point(27, 0)
        cbE1.Name = "cbE1"
        cbE1.Size = New System.Drawing.Size(50, 24)
        cbE1.TabIndex = 3
        cbE1.Text = "E1"
        Button19.BackColor = System.Drawing.Color.Red
        Button19.Location = New System.Drawing.Point(7, 4)
        Button19.Name = "Button19"
        Button19.Size = New System.Drawing.Size(14, 14)
        Button19.TabIndex = 2
        Button19.UseVisualStyleBackColor = False
        GroupBox2.Controls.Add(Panel2)
        GroupBox2.Location = New System.Drawing.Point(7, 146)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(645, 305)
        GroupBox2.TabIndex = 1
        GroupBox2.TabStop = False
        GroupBox2.Text = "View Additional Options "
        Panel2.Controls.Add(Panel102)
        Panel2.Controls.Add(cbRAUX)
        Panel2.Controls.Add(btnRAUX)
        Panel2.Controls.Add(Panel101)
        Panel2.Controls.Add(cbLAUX)
        Panel2.Controls.Add(btnLAUX)
        Panel2.Controls.Add(Panel100)
        Panel2.Controls.Add(cbHFQ2)
        Panel2.Controls.Add(btnHFQ2)
        Panel2.Controls.Add(Panel99)
        Panel2.Controls.Add(cbHFQ1)
        Panel2.Controls.Add(btnHFQ1)
        Panel2.Controls.Add(Panel98)
        Panel2.Controls.Add(cbOFQ2)
        Panel2.Controls.Add(btnOFQ2)
        Panel2.Controls.Add(Panel97)
        Panel2.Controls.Add(cbOFQ1)
        Panel2.Controls.Add(btnOFQ1)
        Panel2.Controls.Add(Panel96)
        Panel2.Controls.Add(cbVFQ2)
        Panel2.Controls.Add(btnVFQ2)
        Panel2.Controls.Add(Panel95)
        Panel2.Controls.Add(cbVFQ1)
        Panel2.Controls.Add(btnVFQ1)
        Panel2.Controls.Add(cbMARK)
        Panel2.Controls.Add(Button45)
        Panel2.Controls.Add(btnSOClear)
        Panel2.Controls.Add(btnSOSel)
        Panel2.Controls.Add(Panel53)
        Panel2.Controls.Add(Panel54)
        Panel2.Controls.Add(Panel55)
        Panel2.Controls.Add(Panel56)
        Panel2.Controls.Add(Panel57)
        Panel2.Controls.Add(Panel58)
        Panel2.Controls.Add(Panel59)
        Panel2.Controls.Add(Panel60)
        Panel2.Controls.Add(Panel43)
        Panel2.Controls.Add(Panel44)
        Panel2.Controls.Add(Panel45)
        Panel2.Controls.Add(Panel46)
        Panel2.Controls.Add(Panel47)
        Panel2.Controls.Add(Panel48)
        Panel2.Controls.Add(Panel49)
        Panel2.Controls.Add(Panel50)
        Panel2.Controls.Add(Panel51)
        Panel2.Controls.Add(Panel42)
        Panel2.Controls.Add(Panel34)
        Panel2.Controls.Add(Panel35)
        Panel2.Controls.Add(Panel36)
        Panel2.Controls.Add(Panel37)
        Panel2.Controls.Add(Panel38)
        Panel2.Controls.Add(Panel39)
        Panel2.Controls.Add(Panel40)
        Panel2.Controls.Add(Panel41)
        Panel2.Controls.Add(cbTORQ)
        Panel2.Controls.Add(Button44)
        Panel2.Controls.Add(cbNP)
        Panel2.Controls.Add(Button43)
        Panel2.Controls.Add(cbNG)
        Panel2.Controls.Add(Button42)
        Panel2.Controls.Add(cbITT)
        Panel2.Controls.Add(Button41)
        Panel2.Controls.Add(cbBAT2)
        Panel2.Controls.Add(Button40)
        Panel2.Controls.Add(cbBAT1)
        Panel2.Controls.Add(Button39)
        Panel2.Controls.Add(cbBAT)
        Panel2.Controls.Add(Button38)
        Panel2.Controls.Add(cbRFL)
        Panel2.Controls.Add(Button37)
        Panel2.Controls.Add(cbLFL)
        Panel2.Controls.Add(Button18)
        Panel2.Controls.Add(cbAMP2)
        Panel2.Controls.Add(Button17)
        Panel2.Controls.Add(cbAMP1)
        Panel2.Controls.Add(Button16)
        Panel2.Controls.Add(cbDIF)
        Panel2.Controls.Add(Button14)
        Panel2.Controls.Add(cbFP)
        Panel2.Controls.Add(Button15)
        Panel2.Controls.Add(cbMAP)
        Panel2.Controls.Add(Button13)
        Panel2.Controls.Add(cbRPM)
        Panel2.Controls.Add(Button12)
        Panel2.Controls.Add(cbHP)
        Panel2.Controls.Add(Button11)
        Panel2.Controls.Add(cbFF)
        Panel2.Controls.Add(Button10)
        Panel2.Controls.Add(cbUSD)
        Panel2.Controls.Add(Button9)
        Panel2.Controls.Add(cbIAT)
        Panel2.Controls.Add(Button8)
        Panel2.Controls.Add(cbOAT)
        Panel2.Controls.Add(Button7)
        Panel2.Controls.Add(cbCDT)
        Panel2.Controls.Add(Button6)
        Panel2.Controls.Add(cbOILP)
        Panel2.Controls.Add(Button5)
        Panel2.Controls.Add(cbOILT)
        Panel2.Controls.Add(Button4)
        Panel2.Controls.Add(cbCLD)
        Panel2.Controls.Add(Button3)
        Panel2.Controls.Add(cbT2)
        Panel2.Controls.Add(Button2)
        Panel2.Controls.Add(cbT1)
        Panel2.Controls.Add(Button1)
        Panel2.Location = New System.Drawing.Point(7, 16)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(630, 285)
        Panel2.TabIndex = 52
        Panel102.Controls.Add(nRAUXAxis)
        Panel102.Controls.Add(Label25)
        Panel102.Location = New System.Drawing.Point(473, 197)
        Panel102.Name = "Panel102"
        Panel102.Size = New System.Drawing.Size(68, 28)
        Panel102.TabIndex = 110
        nRAUXAxis.Location = New System.Drawing.Point(34, 4)
        nRAUXAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRAUXAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRAUXAxis.Name = "nRAUXAxis"
        nRAUXAxis.Size = New System.Drawing.Size(29, 20)
        nRAUXAxis.TabIndex = 1
        nRAUXAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label25.Location = New System.Drawing.Point(0, 6)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(41, 16)
        Label25.TabIndex = 0
        Label25.Text = "Y-Axis:"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbRAUX.Location = New System.Drawing.Point(567, 201)
        cbRAUX.Name = "cbRAUX"
        cbRAUX.Size = New System.Drawing.Size(56, 24)
        cbRAUX.TabIndex = 109
        cbRAUX.Text = "RAUX"
        btnRAUX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        btnRAUX.Location = New System.Drawing.Point(547, 205)
        btnRAUX.Name = "btnRAUX"
        btnRAUX.Size = New System.Drawing.Size(14, 14)
        btnRAUX.TabIndex = 108
        btnRAUX.UseVisualStyleBackColor = False
        Panel101.Controls.Add(nLAUXAxis)
        Panel101.Controls.Add(Label24)
        Panel101.Location = New System.Drawing.Point(473, 170)
        Panel101.Name = "Panel101"
        Panel101.Size = New System.Drawing.Size(68, 28)
        Panel101.TabIndex = 107
        nLAUXAxis.Location = New System.Drawing.Point(34, 4)
        nLAUXAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLAUXAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLAUXAxis.Name = "nLAUXAxis"
        nLAUXAxis.Size = New System.Drawing.Size(29, 20)
        nLAUXAxis.TabIndex = 1
        nLAUXAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label24.Location = New System.Drawing.Point(0, 6)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(41, 16)
        Label24.TabIndex = 0
        Label24.Text = "Y-Axis:"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbLAUX.Location = New System.Drawing.Point(567, 174)
        cbLAUX.Name = "cbLAUX"
        cbLAUX.Size = New System.Drawing.Size(55, 24)
        cbLAUX.TabIndex = 106
        cbLAUX.Text = "LAUX"
        btnLAUX.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        btnLAUX.Location = New System.Drawing.Point(547, 178)
        btnLAUX.Name = "btnLAUX"
        btnLAUX.Size = New System.Drawing.Size(14, 14)
        btnLAUX.TabIndex = 105
        btnLAUX.UseVisualStyleBackColor = False
        Panel100.Controls.Add(nHFQ2Axis)
        Panel100.Controls.Add(Label22)
        Panel100.Location = New System.Drawing.Point(473, 142)
        Panel100.Name = "Panel100"
        Panel100.Size = New System.Drawing.Size(68, 28)
        Panel100.TabIndex = 104
        nHFQ2Axis.Location = New System.Drawing.Point(34, 4)
        nHFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nHFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nHFQ2Axis.Name = "nHFQ2Axis"
        nHFQ2Axis.Size = New System.Drawing.Size(29, 20)
        nHFQ2Axis.TabIndex = 1
        nHFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label22.Location = New System.Drawing.Point(0, 6)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(41, 16)
        Label22.TabIndex = 0
        Label22.Text = "Y-Axis:"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbHFQ2.Location = New System.Drawing.Point(567, 146)
        cbHFQ2.Name = "cbHFQ2"
        cbHFQ2.Size = New System.Drawing.Size(55, 24)
        cbHFQ2.TabIndex = 103
        cbHFQ2.Text = "HFQ2"
        btnHFQ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        btnHFQ2.Location = New System.Drawing.Point(547, 150)
        btnHFQ2.Name = "btnHFQ2"
        btnHFQ2.Size = New System.Drawing.Size(14, 14)
        btnHFQ2.TabIndex = 102
        btnHFQ2.UseVisualStyleBackColor = False
        Panel99.Controls.Add(nHFQ1Axis)
        Panel99.Controls.Add(Label21)
        Panel99.Location = New System.Drawing.Point(473, 114)
        Panel99.Name = "Panel99"
        Panel99.Size = New System.Drawing.Size(68, 28)
        Panel99.TabIndex = 101
        nHFQ1Axis.Location = New System.Drawing.Point(34, 4)
        nHFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nHFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nHFQ1Axis.Name = "nHFQ1Axis"
        nHFQ1Axis.Size = New System.Drawing.Size(29, 20)
        nHFQ1Axis.TabIndex = 1
        nHFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label21.Location = New System.Drawing.Point(0, 6)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(41, 16)
        Label21.TabIndex = 0
        Label21.Text = "Y-Axis:"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbHFQ1.Location = New System.Drawing.Point(567, 116)
        cbHFQ1.Name = "cbHFQ1"
        cbHFQ1.Size = New System.Drawing.Size(55, 24)
        cbHFQ1.TabIndex = 100
        cbHFQ1.Text = "HFQ1"
        btnHFQ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        btnHFQ1.Location = New System.Drawing.Point(547, 120)
        btnHFQ1.Name = "btnHFQ1"
        btnHFQ1.Size = New System.Drawing.Size(14, 14)
        btnHFQ1.TabIndex = 99
        btnHFQ1.UseVisualStyleBackColor = False
        Panel98.Controls.Add(nOFQ2Axis)
        Panel98.Controls.Add(Label19)
        Panel98.Location = New System.Drawing.Point(473, 86)
        Panel98.Name = "Panel98"
        Panel98.Size = New System.Drawing.Size(68, 28)
        Panel98.TabIndex = 98
        nOFQ2Axis.Location = New System.Drawing.Point(34, 4)
        nOFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nOFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nOFQ2Axis.Name = "nOFQ2Axis"
        nOFQ2Axis.Size = New System.Drawing.Size(29, 20)
        nOFQ2Axis.TabIndex = 1
        nOFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label19.Location = New System.Drawing.Point(0, 6)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(41, 16)
        Label19.TabIndex = 0
        Label19.Text = "Y-Axis:"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbOFQ2.Location = New System.Drawing.Point(567, 90)
        cbOFQ2.Name = "cbOFQ2"
        cbOFQ2.Size = New System.Drawing.Size(55, 24)
        cbOFQ2.TabIndex = 97
        cbOFQ2.Text = "OFQ2"
        btnOFQ2.BackColor = System.Drawing.Color.DeepSkyBlue
        btnOFQ2.Location = New System.Drawing.Point(547, 94)
        btnOFQ2.Name = "btnOFQ2"
        btnOFQ2.Size = New System.Drawing.Size(14, 14)
        btnOFQ2.TabIndex = 96
        btnOFQ2.UseVisualStyleBackColor = False
        Panel97.Controls.Add(nOFQ1Axis)
        Panel97.Controls.Add(Label18)
        Panel97.Location = New System.Drawing.Point(473, 58)
        Panel97.Name = "Panel97"
        Panel97.Size = New System.Drawing.Size(68, 28)
        Panel97.TabIndex = 95
        nOFQ1Axis.Location = New System.Drawing.Point(34, 4)
        nOFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nOFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nOFQ1Axis.Name = "nOFQ1Axis"
        nOFQ1Axis.Size = New System.Drawing.Size(29, 20)
        nOFQ1Axis.TabIndex = 1
        nOFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label18.Location = New System.Drawing.Point(0, 6)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(41, 16)
        Label18.TabIndex = 0
        Label18.Text = "Y-Axis:"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbOFQ1.Location = New System.Drawing.Point(567, 62)
        cbOFQ1.Name = "cbOFQ1"
        cbOFQ1.Size = New System.Drawing.Size(55, 24)
        cbOFQ1.TabIndex = 94
        cbOFQ1.Text = "OFQ1"
        btnOFQ1.BackColor = System.Drawing.Color.DeepSkyBlue
        btnOFQ1.Location = New System.Drawing.Point(547, 66)
        btnOFQ1.Name = "btnOFQ1"
        btnOFQ1.Size = New System.Drawing.Size(14, 14)
        btnOFQ1.TabIndex = 93
        btnOFQ1.UseVisualStyleBackColor = False
        Panel96.Controls.Add(nVFQ2Axis)
        Panel96.Controls.Add(Label17)
        Panel96.Location = New System.Drawing.Point(473, 30)
        Panel96.Name = "Panel96"
        Panel96.Size = New System.Drawing.Size(68, 28)
        Panel96.TabIndex = 92
        nVFQ2Axis.Location = New System.Drawing.Point(34, 4)
        nVFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nVFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nVFQ2Axis.Name = "nVFQ2Axis"
        nVFQ2Axis.Size = New System.Drawing.Size(29, 20)
        nVFQ2Axis.TabIndex = 1
        nVFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label17.Location = New System.Drawing.Point(0, 6)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(41, 16)
        Label17.TabIndex = 0
        Label17.Text = "Y-Axis:"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbVFQ2.Location = New System.Drawing.Point(567, 34)
        cbVFQ2.Name = "cbVFQ2"
        cbVFQ2.Size = New System.Drawing.Size(55, 24)
        cbVFQ2.TabIndex = 91
        cbVFQ2.Text = "VFQ2"
        btnVFQ2.BackColor = System.Drawing.Color.Yellow
        btnVFQ2.Location = New System.Drawing.Point(547, 38)
        btnVFQ2.Name = "btnVFQ2"
        btnVFQ2.Size = New System.Drawing.Size(14, 14)
        btnVFQ2.TabIndex = 90
        btnVFQ2.UseVisualStyleBackColor = False
        Panel95.Controls.Add(nVFQ1Axis)
        Panel95.Controls.Add(Label16)
        Panel95.Location = New System.Drawing.Point(473, 2)
        Panel95.Name = "Panel95"
        Panel95.Size = New System.Drawing.Size(68, 28)
        Panel95.TabIndex = 89
        nVFQ1Axis.Location = New System.Drawing.Point(34, 4)
        nVFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nVFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nVFQ1Axis.Name = "nVFQ1Axis"
        nVFQ1Axis.Size = New System.Drawing.Size(29, 20)
        nVFQ1Axis.TabIndex = 1
        nVFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label16.Location = New System.Drawing.Point(0, 6)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(41, 16)
        Label16.TabIndex = 0
        Label16.Text = "Y-Axis:"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        cbVFQ1.Location = New System.Drawing.Point(567, 6)
        cbVFQ1.Name = "cbVFQ1"
        cbVFQ1.Size = New System.Drawing.Size(55, 24)
        cbVFQ1.TabIndex = 88
        cbVFQ1.Text = "VFQ1"
        btnVFQ1.BackColor = System.Drawing.Color.Yellow
        btnVFQ1.Location = New System.Drawing.Point(547, 10)
        btnVFQ1.Name = "btnVFQ1"
        btnVFQ1.Size = New System.Drawing.Size(14, 14)
        btnVFQ1.TabIndex = 87
        btnVFQ1.UseVisualStyleBackColor = False
        cbMARK.Location = New System.Drawing.Point(414, 230)
        cbMARK.Name = "cbMARK"
        cbMARK.Size = New System.Drawing.Size(58, 24)
        cbMARK.TabIndex = 86
        cbMARK.Text = "MARK"
        Button45.BackColor = System.Drawing.Color.Yellow
        Button45.Location = New System.Drawing.Point(393, 233)
        Button45.Name = "Button45"
        Button45.Size = New System.Drawing.Size(14, 14)
        Button45.TabIndex = 85
        Button45.UseVisualStyleBackColor = False
        btnSOClear.Location = New System.Drawing.Point(427, 260)
        btnSOClear.Name = "btnSOClear"
        btnSOClear.Size = New System.Drawing.Size(50, 20)
        btnSOClear.TabIndex = 83
        btnSOClear.Text = "Clear All"
        btnSOSel.Location = New System.Drawing.Point(373, 260)
        btnSOSel.Name = "btnSOSel"
        btnSOSel.Size = New System.Drawing.Size(50, 20)
        btnSOSel.TabIndex = 82
        btnSOSel.Text = "Select All"
        Panel53.Controls.Add(nNPAxis)
        Panel53.Controls.Add(Label49)
        Panel53.Location = New System.Drawing.Point(161, 198)
        Panel53.Name = "Panel53"
        Panel53.Size = New System.Drawing.Size(66, 28)
        Panel53.TabIndex = 81
        nNPAxis.Location = New System.Drawing.Point(34, 4)
        nNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nNPAxis.Name = "nNPAxis"
        nNPAxis.Size = New System.Drawing.Size(29, 20)
        nNPAxis.TabIndex = 1
        nNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Label49.Location = New System.Drawing.Point(0, 6)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(41, 16)
        Label49.TabIndex = 0
        Label49.Text = "Y-Axis:"
        Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel54.Controls.Add(nNGAxis)
        Panel54.Controls.Add(Label50)
        Panel54.Location = New System.Drawing.Point(161, 170)
        Panel54.Name = "Panel54"
        Panel54.Size = New System.Drawing.Size(66, 28)
        Panel54.TabIndex = 80
        nNGAxis.Location = New System.Drawing.Point(34, 4)
        nNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nNGAxis.Name = "nNGAxis"
        nNGAxis.Size = New System.Drawing.Size(29, 20)
        nNGAxis.TabIndex = 1
        nNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label50.Location = New System.Drawing.Point(0, 6)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(41, 16)
        Label50.TabIndex = 0
        Label50.Text = "Y-Axis:"
        Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel55.Controls.Add(nITTAxis)
        Panel55.Controls.Add(Label51)
        Panel55.Location = New System.Drawing.Point(161, 86)
        Panel55.Name = "Panel55"
        Panel55.Size = New System.Drawing.Size(66, 28)
        Panel55.TabIndex = 79
        nITTAxis.Location = New System.Drawing.Point(34, 4)
        nITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nITTAxis.Name = "nITTAxis"
        nITTAxis.Size = New System.Drawing.Size(29, 20)
        nITTAxis.TabIndex = 1
        nITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Label51.Location = New System.Drawing.Point(0, 6)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(41, 16)
        Label51.TabIndex = 0
        Label51.Text = "Y-Axis:"
        Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel56.Controls.Add(nBAT2Axis)
        Panel56.Controls.Add(Label52)
        Panel56.Location = New System.Drawing.Point(7, 114)
        Panel56.Name = "Panel56"
        Panel56.Size = New System.Drawing.Size(66, 28)
        Panel56.TabIndex = 78
        nBAT2Axis.Location = New System.Drawing.Point(34, 4)
        nBAT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nBAT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nBAT2Axis.Name = "nBAT2Axis"
        nBAT2Axis.Size = New System.Drawing.Size(29, 20)
        nBAT2Axis.TabIndex = 1
        nBAT2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label52.Location = New System.Drawing.Point(0, 6)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(41, 16)
        Label52.TabIndex = 0
        Label52.Text = "Y-Axis:"
        Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel57.Controls.Add(nBAT1Axis)
        Panel57.Controls.Add(Label53)
        Panel57.Location = New System.Drawing.Point(7, 86)
        Panel57.Name = "Panel57"
        Panel57.Size = New System.Drawing.Size(66, 28)
        Panel57.TabIndex = 77
        nBAT1Axis.Location = New System.Drawing.Point(34, 4)
        nBAT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nBAT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nBAT1Axis.Name = "nBAT1Axis"
        nBAT1Axis.Size = New System.Drawing.Size(29, 20)
        nBAT1Axis.TabIndex = 1
        nBAT1Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label53.Location = New System.Drawing.Point(0, 6)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(41, 16)
        Label53.TabIndex = 0
        Label53.Text = "Y-Axis:"
        Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel58.Controls.Add(nBATAxis)
        Panel58.Controls.Add(Label54)
        Panel58.Location = New System.Drawing.Point(7, 58)
        Panel58.Name = "Panel58"
        Panel58.Size = New System.Drawing.Size(66, 28)
        Panel58.TabIndex = 75
        nBATAxis.Location = New System.Drawing.Point(34, 4)
        nBATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nBATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nBATAxis.Name = "nBATAxis"
        nBATAxis.Size = New System.Drawing.Size(29, 20)
        nBATAxis.TabIndex = 1
        nBATAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label54.Location = New System.Drawing.Point(0, 6)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(41, 16)
        Label54.TabIndex = 0
        Label54.Text = "Y-Axis:"
        Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel59.Controls.Add(nRFLAxis)
        Panel59.Controls.Add(Label55)
        Panel59.Location = New System.Drawing.Point(321, 58)
        Panel59.Name = "Panel59"
        Panel59.Size = New System.Drawing.Size(66, 28)
        Panel59.TabIndex = 74
        nRFLAxis.Location = New System.Drawing.Point(34, 4)
        nRFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nRFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nRFLAxis.Name = "nRFLAxis"
        nRFLAxis.Size = New System.Drawing.Size(29, 20)
        nRFLAxis.TabIndex = 1
        nRFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label55.Location = New System.Drawing.Point(0, 6)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(41, 16)
        Label55.TabIndex = 0
        Label55.Text = "Y-Axis:"
        Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel60.Controls.Add(nTORQAxis)
        Panel60.Controls.Add(Label56)
        Panel60.Location = New System.Drawing.Point(321, 170)
        Panel60.Name = "Panel60"
        Panel60.Size = New System.Drawing.Size(66, 28)
        Panel60.TabIndex = 76
        nTORQAxis.Location = New System.Drawing.Point(34, 4)
        nTORQAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nTORQAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nTORQAxis.Name = "nTORQAxis"
        nTORQAxis.Size = New System.Drawing.Size(29, 20)
        nTORQAxis.TabIndex = 1
        nTORQAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label56.Location = New System.Drawing.Point(0, 6)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(41, 16)
        Label56.TabIndex = 0
        Label56.Text = "Y-Axis:"
        Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel43.Controls.Add(nLFLAxis)
        Panel43.Controls.Add(Label39)
        Panel43.Location = New System.Drawing.Point(161, 114)
        Panel43.Name = "Panel43"
        Panel43.Size = New System.Drawing.Size(66, 28)
        Panel43.TabIndex = 73
        nLFLAxis.Location = New System.Drawing.Point(34, 4)
        nLFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nLFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nLFLAxis.Name = "nLFLAxis"
        nLFLAxis.Size = New System.Drawing.Size(29, 20)
        nLFLAxis.TabIndex = 1
        nLFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label39.Location = New System.Drawing.Point(0, 6)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(41, 16)
        Label39.TabIndex = 0
        Label39.Text = "Y-Axis:"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel44.Controls.Add(nAMP1Axis)
        Panel44.Controls.Add(Label40)
        Panel44.Location = New System.Drawing.Point(7, 2)
        Panel44.Name = "Panel44"
        Panel44.Size = New System.Drawing.Size(66, 28)
        Panel44.TabIndex = 72
        nAMP1Axis.Location = New System.Drawing.Point(34, 4)
        nAMP1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nAMP1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nAMP1Axis.Name = "nAMP1Axis"
        nAMP1Axis.Size = New System.Drawing.Size(29, 20)
        nAMP1Axis.TabIndex = 1
        nAMP1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Label40.Location = New System.Drawing.Point(0, 6)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(41, 16)
        Label40.TabIndex = 0
        Label40.Text = "Y-Axis:"
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel45.Controls.Add(nFPAxis)
        Panel45.Controls.Add(Label41)
        Panel45.Location = New System.Drawing.Point(161, 2)
        Panel45.Name = "Panel45"
        Panel45.Size = New System.Drawing.Size(66, 28)
        Panel45.TabIndex = 71
        nFPAxis.Location = New System.Drawing.Point(34, 4)
        nFPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nFPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nFPAxis.Name = "nFPAxis"
        nFPAxis.Size = New System.Drawing.Size(29, 20)
        nFPAxis.TabIndex = 1
        nFPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label41.Location = New System.Drawing.Point(0, 6)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(41, 16)
        Label41.TabIndex = 0
        Label41.Text = "Y-Axis:"
        Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel46.Controls.Add(nDIFAxis)
        Panel46.Controls.Add(Label42)
        Panel46.Location = New System.Drawing.Point(7, 198)
        Panel46.Name = "Panel46"
        Panel46.Size = New System.Drawing.Size(66, 28)
        Panel46.TabIndex = 70
        nDIFAxis.Location = New System.Drawing.Point(34, 4)
        nDIFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nDIFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nDIFAxis.Name = "nDIFAxis"
        nDIFAxis.Size = New System.Drawing.Size(29, 20)
        nDIFAxis.TabIndex = 1
        nDIFAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Label42.Location = New System.Drawing.Point(0, 6)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(41, 16)
        Label42.TabIndex = 0
        Label42.Text = "Y-Axis:"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel47.Controls.Add(nMAPAxis)
        Panel47.Controls.Add(Label43)
        Panel47.Location = New System.Drawing.Point(161, 142)
        Panel47.Name = "Panel47"
        Panel47.Size = New System.Drawing.Size(66, 28)
        Panel47.TabIndex = 69
        nMAPAxis.Location = New System.Drawing.Point(34, 4)
        nMAPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        nMAPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        nMAPAxis.Name = "nMAPAxis"
        nMAPAxis.Size = New System.Drawing.Size(29, 20)
        nMAPAxis.TabIndex = 1
        nMAPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Label43.Location = New System.Drawing.Point(0, 6)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(41, 16)
        Label43.TabIndex = 0
        Label43.Text = "Y-Axis:"
        Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Panel48.Controls.Add(nRPMAxis)
        Panel48.Controls.Add(Label44)
    End Sub

End Class
End Namespace
