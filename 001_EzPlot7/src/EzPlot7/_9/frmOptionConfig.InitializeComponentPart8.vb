Namespace EzPlot7._9

Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(14, 14)
        Me.Button79.TabIndex = 30
        Me.cbRC5.Location = New System.Drawing.Point(104, 92)
        Me.cbRC5.Name = "cbRC5"
        Me.cbRC5.Size = New System.Drawing.Size(48, 24)
        Me.cbRC5.TabIndex = 29
        Me.cbRC5.Text = "RC5"
        Me.Button80.BackColor = System.Drawing.Color.Orange
        Me.Button80.Location = New System.Drawing.Point(80, 94)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(14, 14)
        Me.Button80.TabIndex = 28
        Me.cbRC4.Location = New System.Drawing.Point(104, 70)
        Me.cbRC4.Name = "cbRC4"
        Me.cbRC4.Size = New System.Drawing.Size(48, 24)
        Me.cbRC4.TabIndex = 27
        Me.cbRC4.Text = "RC4"
        Me.Button83.BackColor = System.Drawing.Color.Yellow
        Me.Button83.Location = New System.Drawing.Point(80, 74)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(14, 14)
        Me.Button83.TabIndex = 26
        Me.cbRC3.Location = New System.Drawing.Point(104, 48)
        Me.cbRC3.Name = "cbRC3"
        Me.cbRC3.Size = New System.Drawing.Size(48, 24)
        Me.cbRC3.TabIndex = 25
        Me.cbRC3.Text = "RC3"
        Me.Button90.BackColor = System.Drawing.Color.Aqua
        Me.Button90.Location = New System.Drawing.Point(80, 52)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(14, 14)
        Me.Button90.TabIndex = 24
        Me.cbRC2.Location = New System.Drawing.Point(104, 26)
        Me.cbRC2.Name = "cbRC2"
        Me.cbRC2.Size = New System.Drawing.Size(48, 24)
        Me.cbRC2.TabIndex = 23
        Me.cbRC2.Text = "RC2"
        Me.Button91.BackColor = System.Drawing.Color.Lime
        Me.Button91.Location = New System.Drawing.Point(80, 30)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(14, 14)
        Me.Button91.TabIndex = 22
        Me.cbRC1.Location = New System.Drawing.Point(104, 4)
        Me.cbRC1.Name = "cbRC1"
        Me.cbRC1.Size = New System.Drawing.Size(48, 24)
        Me.cbRC1.TabIndex = 21
        Me.cbRC1.Text = "RC1"
        Me.Button92.BackColor = System.Drawing.Color.Red
        Me.Button92.Location = New System.Drawing.Point(80, 8)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(14, 14)
        Me.Button92.TabIndex = 20
        Me.cbRE6.Location = New System.Drawing.Point(32, 112)
        Me.cbRE6.Name = "cbRE6"
        Me.cbRE6.Size = New System.Drawing.Size(48, 24)
        Me.cbRE6.TabIndex = 13
        Me.cbRE6.Text = "RE6"
        Me.Button99.BackColor = System.Drawing.Color.LightBlue
        Me.Button99.Location = New System.Drawing.Point(8, 116)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(14, 14)
        Me.Button99.TabIndex = 12
        Me.cbRE5.Location = New System.Drawing.Point(32, 92)
        Me.cbRE5.Name = "cbRE5"
        Me.cbRE5.Size = New System.Drawing.Size(48, 24)
        Me.cbRE5.TabIndex = 11
        Me.cbRE5.Text = "RE5"
        Me.Button100.BackColor = System.Drawing.Color.Orange
        Me.Button100.Location = New System.Drawing.Point(8, 94)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(14, 14)
        Me.Button100.TabIndex = 10
        Me.cbRE4.Location = New System.Drawing.Point(32, 70)
        Me.cbRE4.Name = "cbRE4"
        Me.cbRE4.Size = New System.Drawing.Size(48, 24)
        Me.cbRE4.TabIndex = 9
        Me.cbRE4.Text = "RE4"
        Me.Button101.BackColor = System.Drawing.Color.Yellow
        Me.Button101.Location = New System.Drawing.Point(8, 74)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(14, 14)
        Me.Button101.TabIndex = 8
        Me.cbRE3.Location = New System.Drawing.Point(32, 48)
        Me.cbRE3.Name = "cbRE3"
        Me.cbRE3.Size = New System.Drawing.Size(48, 24)
        Me.cbRE3.TabIndex = 7
        Me.cbRE3.Text = "RE3"
        Me.Button102.BackColor = System.Drawing.Color.Aqua
        Me.Button102.Location = New System.Drawing.Point(8, 52)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(14, 14)
        Me.Button102.TabIndex = 6
        Me.cbRE2.Location = New System.Drawing.Point(32, 26)
        Me.cbRE2.Name = "cbRE2"
        Me.cbRE2.Size = New System.Drawing.Size(48, 24)
        Me.cbRE2.TabIndex = 5
        Me.cbRE2.Text = "RE2"
        Me.Button103.BackColor = System.Drawing.Color.Lime
        Me.Button103.Location = New System.Drawing.Point(8, 30)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(14, 14)
        Me.Button103.TabIndex = 4
        Me.cbRE1.Location = New System.Drawing.Point(32, 4)
        Me.cbRE1.Name = "cbRE1"
        Me.cbRE1.Size = New System.Drawing.Size(48, 24)
        Me.cbRE1.TabIndex = 3
        Me.cbRE1.Text = "RE1"
        Me.Button104.BackColor = System.Drawing.Color.Red
        Me.Button104.Location = New System.Drawing.Point(8, 8)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(14, 14)
        Me.Button104.TabIndex = 2
        Me.GroupBox6.Controls.Add(Me.btnTLClear)
        Me.GroupBox6.Controls.Add(Me.btnTLSel)
        Me.GroupBox6.Controls.Add(Me.Panel8)
        Me.GroupBox6.Controls.Add(Me.Panel7)
        Me.GroupBox6.Controls.Add(Me.Panel5)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(384, 160)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "View Left EGTs and CHTs "
        Me.btnTLClear.Location = New System.Drawing.Point(312, 132)
        Me.btnTLClear.Name = "btnTLClear"
        Me.btnTLClear.Size = New System.Drawing.Size(60, 20)
        Me.btnTLClear.TabIndex = 4
        Me.btnTLClear.Text = "Clear All"
        Me.btnTLSel.Location = New System.Drawing.Point(312, 108)
        Me.btnTLSel.Name = "btnTLSel"
        Me.btnTLSel.Size = New System.Drawing.Size(60, 20)
        Me.btnTLSel.TabIndex = 3
        Me.btnTLSel.Text = "Select All"
        Me.Panel8.Controls.Add(Me.lCHTAxis)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Location = New System.Drawing.Point(304, 56)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(72, 48)
        Me.Panel8.TabIndex = 2
        Me.lCHTAxis.Location = New System.Drawing.Point(8, 22)
        Me.lCHTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.lCHTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.lCHTAxis.Name = "lCHTAxis"
        Me.lCHTAxis.Size = New System.Drawing.Size(45, 20)
        Me.lCHTAxis.TabIndex = 1
        Me.lCHTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "LCHT-Axis:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel7.Controls.Add(Me.lEGTAxis)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Location = New System.Drawing.Point(304, 8)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(72, 48)
        Me.Panel7.TabIndex = 1
        Me.lEGTAxis.Location = New System.Drawing.Point(8, 24)
        Me.lEGTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.lEGTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.lEGTAxis.Name = "lEGTAxis"
        Me.lEGTAxis.Size = New System.Drawing.Size(48, 20)
        Me.lEGTAxis.TabIndex = 1
        Me.lEGTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Label2.Location = New System.Drawing.Point(0, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "LEGT-Axis:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Panel5.Controls.Add(Me.cbLC9)
        Me.Panel5.Controls.Add(Me.cbLE9)
        Me.Panel5.Controls.Add(Me.btnLC9)
        Me.Panel5.Controls.Add(Me.btnLE9)
        Me.Panel5.Controls.Add(Me.cbLC8)
        Me.Panel5.Controls.Add(Me.btnLC8)
        Me.Panel5.Controls.Add(Me.cbLE8)
        Me.Panel5.Controls.Add(Me.btnLE8)
        Me.Panel5.Controls.Add(Me.cbLC7)
        Me.Panel5.Controls.Add(Me.btnLC7)
        Me.Panel5.Controls.Add(Me.cbLE7)
        Me.Panel5.Controls.Add(Me.btnLE7)
        Me.Panel5.Controls.Add(Me.Button84)
        Me.Panel5.Controls.Add(Me.Button85)
        Me.Panel5.Controls.Add(Me.Button86)
        Me.Panel5.Controls.Add(Me.Button87)
        Me.Panel5.Controls.Add(Me.Button88)
        Me.Panel5.Controls.Add(Me.Button89)
        Me.Panel5.Controls.Add(Me.cbLC6)
        Me.Panel5.Controls.Add(Me.cbLC5)
        Me.Panel5.Controls.Add(Me.cbLC4)
        Me.Panel5.Controls.Add(Me.cbLC3)
        Me.Panel5.Controls.Add(Me.cbLC2)
        Me.Panel5.Controls.Add(Me.cbLC1)
        Me.Panel5.Controls.Add(Me.cbLE6)
        Me.Panel5.Controls.Add(Me.Button93)
        Me.Panel5.Controls.Add(Me.cbLE5)
        Me.Panel5.Controls.Add(Me.Button94)
        Me.Panel5.Controls.Add(Me.cbLE4)
        Me.Panel5.Controls.Add(Me.Button95)
        Me.Panel5.Controls.Add(Me.cbLE3)
        Me.Panel5.Controls.Add(Me.Button96)
        Me.Panel5.Controls.Add(Me.cbLE2)
        Me.Panel5.Controls.Add(Me.Button97)
        Me.Panel5.Controls.Add(Me.cbLE1)
        Me.Panel5.Controls.Add(Me.Button98)
        Me.Panel5.Location = New System.Drawing.Point(8, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(296, 140)
        Me.Panel5.TabIndex = 0
        Me.cbLC9.Location = New System.Drawing.Point(248, 48)
        Me.cbLC9.Name = "cbLC9"
        Me.cbLC9.Size = New System.Drawing.Size(45, 24)
        Me.cbLC9.TabIndex = 55
        Me.cbLC9.Text = "LC9"
        Me.cbLE9.Location = New System.Drawing.Point(176, 48)
        Me.cbLE9.Name = "cbLE9"
        Me.cbLE9.Size = New System.Drawing.Size(45, 24)
        Me.cbLE9.TabIndex = 54
        Me.cbLE9.Text = "LE9"
        Me.btnLC9.BackColor = System.Drawing.Color.Magenta
        Me.btnLC9.Location = New System.Drawing.Point(224, 52)
        Me.btnLC9.Name = "btnLC9"
        Me.btnLC9.Size = New System.Drawing.Size(14, 14)
        Me.btnLC9.TabIndex = 53
        Me.btnLE9.BackColor = System.Drawing.Color.Magenta
        Me.btnLE9.Location = New System.Drawing.Point(152, 52)
        Me.btnLE9.Name = "btnLE9"
        Me.btnLE9.Size = New System.Drawing.Size(14, 14)
        Me.btnLE9.TabIndex = 52
        Me.cbLC8.Location = New System.Drawing.Point(248, 26)
        Me.cbLC8.Name = "cbLC8"
        Me.cbLC8.Size = New System.Drawing.Size(45, 24)
        Me.cbLC8.TabIndex = 51
        Me.cbLC8.Text = "LC8"
        Me.btnLC8.BackColor = System.Drawing.Color.Peru
        Me.btnLC8.Location = New System.Drawing.Point(224, 30)
        Me.btnLC8.Name = "btnLC8"
        Me.btnLC8.Size = New System.Drawing.Size(14, 14)
        Me.btnLC8.TabIndex = 50
        Me.cbLE8.Location = New System.Drawing.Point(176, 26)
        Me.cbLE8.Name = "cbLE8"
        Me.cbLE8.Size = New System.Drawing.Size(45, 24)
        Me.cbLE8.TabIndex = 49
        Me.cbLE8.Text = "LE8"
        Me.btnLE8.BackColor = System.Drawing.Color.Peru
        Me.btnLE8.Location = New System.Drawing.Point(152, 30)
        Me.btnLE8.Name = "btnLE8"
        Me.btnLE8.Size = New System.Drawing.Size(14, 14)
        Me.btnLE8.TabIndex = 48
        Me.cbLC7.Location = New System.Drawing.Point(248, 4)
        Me.cbLC7.Name = "cbLC7"
        Me.cbLC7.Size = New System.Drawing.Size(45, 24)
        Me.cbLC7.TabIndex = 47
        Me.cbLC7.Text = "LC7"
        Me.btnLC7.BackColor = System.Drawing.Color.ForestGreen
        Me.btnLC7.Location = New System.Drawing.Point(224, 8)
        Me.btnLC7.Name = "btnLC7"
        Me.btnLC7.Size = New System.Drawing.Size(14, 14)
        Me.btnLC7.TabIndex = 46
        Me.cbLE7.Location = New System.Drawing.Point(176, 4)
        Me.cbLE7.Name = "cbLE7"
        Me.cbLE7.Size = New System.Drawing.Size(45, 24)
        Me.cbLE7.TabIndex = 45
        Me.cbLE7.Text = "LE7"
        Me.btnLE7.BackColor = System.Drawing.Color.ForestGreen
        Me.btnLE7.Location = New System.Drawing.Point(152, 8)
        Me.btnLE7.Name = "btnLE7"
        Me.btnLE7.Size = New System.Drawing.Size(14, 14)
        Me.btnLE7.TabIndex = 44
        Me.Button84.BackColor = System.Drawing.Color.LightBlue
        Me.Button84.Location = New System.Drawing.Point(80, 116)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(14, 14)
        Me.Button84.TabIndex = 43
        Me.Button85.BackColor = System.Drawing.Color.Orange
        Me.Button85.Location = New System.Drawing.Point(80, 94)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(14, 14)
        Me.Button85.TabIndex = 42
        Me.Button86.BackColor = System.Drawing.Color.Yellow
        Me.Button86.Location = New System.Drawing.Point(80, 74)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(14, 14)
        Me.Button86.TabIndex = 41
        Me.Button87.BackColor = System.Drawing.Color.Aqua
        Me.Button87.Location = New System.Drawing.Point(80, 52)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(14, 14)
        Me.Button87.TabIndex = 40
        Me.Button88.BackColor = System.Drawing.Color.Lime
        Me.Button88.Location = New System.Drawing.Point(80, 30)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(14, 14)
        Me.Button88.TabIndex = 39
        Me.Button89.BackColor = System.Drawing.Color.Red
        Me.Button89.Location = New System.Drawing.Point(80, 8)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(14, 14)
        Me.Button89.TabIndex = 38
        Me.cbLC6.Location = New System.Drawing.Point(104, 112)
        Me.cbLC6.Name = "cbLC6"
        Me.cbLC6.Size = New System.Drawing.Size(48, 24)
        Me.cbLC6.TabIndex = 31
        Me.cbLC6.Text = "LC6"
        Me.cbLC5.Location = New System.Drawing.Point(104, 92)
        Me.cbLC5.Name = "cbLC5"
        Me.cbLC5.Size = New System.Drawing.Size(48, 24)
        Me.cbLC5.TabIndex = 29
        Me.cbLC5.Text = "LC5"
        Me.cbLC4.Location = New System.Drawing.Point(104, 70)
        Me.cbLC4.Name = "cbLC4"
        Me.cbLC4.Size = New System.Drawing.Size(48, 24)
        Me.cbLC4.TabIndex = 27
        Me.cbLC4.Text = "LC4"
        Me.cbLC3.Location = New System.Drawing.Point(104, 48)
        Me.cbLC3.Name = "cbLC3"
        Me.cbLC3.Size = New System.Drawing.Size(48, 24)
        Me.cbLC3.TabIndex = 25
        Me.cbLC3.Text = "LC3"
        Me.cbLC2.Location = New System.Drawing.Point(104, 26)
        Me.cbLC2.Name = "cbLC2"
        Me.cbLC2.Size = New System.Drawing.Size(48, 24)
        Me.cbLC2.TabIndex = 23
        Me.cbLC2.Text = "LC2"
        Me.cbLC1.Location = New System.Drawing.Point(104, 4)
        Me.cbLC1.Name = "cbLC1"
        Me.cbLC1.Size = New System.Drawing.Size(48, 24)
        Me.cbLC1.TabIndex = 21
        Me.cbLC1.Text = "LC1"
        Me.cbLE6.Location = New System.Drawing.Point(32, 112)
        Me.cbLE6.Name = "cbLE6"
        Me.cbLE6.Size = New System.Drawing.Size(56, 24)
        Me.cbLE6.TabIndex = 13
        Me.cbLE6.Text = "LE6"
        Me.Button93.BackColor = System.Drawing.Color.LightBlue
        Me.Button93.Location = New System.Drawing.Point(8, 116)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(14, 14)
        Me.Button93.TabIndex = 12
        Me.cbLE5.Location = New System.Drawing.Point(32, 92)
        Me.cbLE5.Name = "cbLE5"
        Me.cbLE5.Size = New System.Drawing.Size(48, 24)
        Me.cbLE5.TabIndex = 11
        Me.cbLE5.Text = "LE5"
        Me.Button94.BackColor = System.Drawing.Color.Orange
        Me.Button94.Location = New System.Drawing.Point(8, 94)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(14, 14)
        Me.Button94.TabIndex = 10
        Me.cbLE4.Location = New System.Drawing.Point(32, 70)
        Me.cbLE4.Name = "cbLE4"
        Me.cbLE4.Size = New System.Drawing.Size(48, 24)
        Me.cbLE4.TabIndex = 9
        Me.cbLE4.Text = "LE4"
        Me.Button95.BackColor = System.Drawing.Color.Yellow
        Me.Button95.Location = New System.Drawing.Point(8, 74)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(14, 14)
        Me.Button95.TabIndex = 8
        Me.cbLE3.Location = New System.Drawing.Point(32, 48)
        Me.cbLE3.Name = "cbLE3"
        Me.cbLE3.Size = New System.Drawing.Size(48, 24)
        Me.cbLE3.TabIndex = 7
        Me.cbLE3.Text = "LE3"
        Me.Button96.BackColor = System.Drawing.Color.Aqua
        Me.Button96.Location = New System.Drawing.Point(8, 52)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(14, 14)
        Me.Button96.TabIndex = 6
        Me.cbLE2.Location = New System.Drawing.Point(32, 26)
        Me.cbLE2.Name = "cbLE2"
        Me.cbLE2.Size = New System.Drawing.Size(48, 24)
        Me.cbLE2.TabIndex = 5
        Me.cbLE2.Text = "LE2"
        Me.Button97.BackColor = System.Drawing.Color.Lime
        Me.Button97.Location = New System.Drawing.Point(8, 30)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(14, 14)
        Me.Button97.TabIndex = 4
        Me.cbLE1.Location = New System.Drawing.Point(32, 4)
        Me.cbLE1.Name = "cbLE1"
        Me.cbLE1.Size = New System.Drawing.Size(48, 24)
        Me.cbLE1.TabIndex = 3
        Me.cbLE1.Text = "LE1"
        Me.Button98.BackColor = System.Drawing.Color.Red
        Me.Button98.Location = New System.Drawing.Point(8, 8)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(14, 14)
        Me.Button98.TabIndex = 2
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(888, 494)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Axes Range"
        Me.GroupBox4.Controls.Add(Me.Panel63)
        Me.GroupBox4.Controls.Add(Me.Panel62)
        Me.GroupBox4.Controls.Add(Me.Panel61)
        Me.GroupBox4.Controls.Add(Me.Panel52)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(592, 416)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Set Each Axis Range"
        Me.Panel63.Controls.Add(Me.Label15)
        Me.Panel63.Controls.Add(Me.btnReset4)
        Me.Panel63.Controls.Add(Me.txtMin4)
        Me.Panel63.Controls.Add(Me.Label63)
        Me.Panel63.Controls.Add(Me.txtMax4)
        Me.Panel63.Controls.Add(Me.Label64)
        Me.Panel63.Location = New System.Drawing.Point(8, 312)
        Me.Panel63.Name = "Panel63"
        Me.Panel63.Size = New System.Drawing.Size(360, 96)
        Me.Panel63.TabIndex = 3
        Me.Label15.Location = New System.Drawing.Point(32, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 24)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "(Y axis at right side)"
        Me.btnReset4.Location = New System.Drawing.Point(240, 28)
        Me.btnReset4.Name = "btnReset4"
        Me.btnReset4.Size = New System.Drawing.Size(96, 23)
        Me.btnReset4.TabIndex = 4
        Me.btnReset4.Text = "Reset Default"
        Me.txtMin4.Location = New System.Drawing.Point(112, 40)
        Me.txtMin4.Name = "txtMin4"
        Me.txtMin4.TabIndex = 3
        Me.txtMin4.Text = "0"
        Me.txtMin4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(8, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(96, 16)
        Me.Label63.TabIndex = 2
        Me.Label63.Text = "Y-Axis 4 Min."
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMax4.Location = New System.Drawing.Point(112, 16)
        Me.txtMax4.Name = "txtMax4"
        Me.txtMax4.TabIndex = 1
        Me.txtMax4.Text = "50.0"
        Me.txtMax4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(8, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(96, 16)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Y-Axis 4 Max. "
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Panel62.Controls.Add(Me.Label14)
        Me.Panel62.Controls.Add(Me.btnReset3)
        Me.Panel62.Controls.Add(Me.txtMin3)
        Me.Panel62.Controls.Add(Me.Label61)
        Me.Panel62.Controls.Add(Me.txtMax3)
        Me.Panel62.Controls.Add(Me.Label62)
        Me.Panel62.Location = New System.Drawing.Point(8, 216)
        Me.Panel62.Name = "Panel62"
        Me.Panel62.Size = New System.Drawing.Size(360, 96)
        Me.Panel62.TabIndex = 2
        Me.Label14.Location = New System.Drawing.Point(32, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(160, 24)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "(Y axis at right side)"
        Me.btnReset3.Location = New System.Drawing.Point(240, 26)
        Me.btnReset3.Name = "btnReset3"
        Me.btnReset3.Size = New System.Drawing.Size(96, 23)
        Me.btnReset3.TabIndex = 4
        Me.btnReset3.Text = "Reset Default"
        Me.txtMin3.Location = New System.Drawing.Point(112, 40)
        Me.txtMin3.Name = "txtMin3"
        Me.txtMin3.TabIndex = 3
        Me.txtMin3.Text = "0"
        Me.txtMin3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(96, 16)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Y-Axis 3 Min."
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMax3.Location = New System.Drawing.Point(112, 16)
        Me.txtMax3.Name = "txtMax3"
        Me.txtMax3.TabIndex = 1
        Me.txtMax3.Text = "100"
        Me.txtMax3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(8, 16)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(96, 16)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "Y-Axis 3 Max. "
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Panel61.Controls.Add(Me.Label7)
        Me.Panel61.Controls.Add(Me.btnReset2)
        Me.Panel61.Controls.Add(Me.txtMin2)
        Me.Panel61.Controls.Add(Me.Label59)
        Me.Panel61.Controls.Add(Me.txtMax2)
        Me.Panel61.Controls.Add(Me.Label60)
        Me.Panel61.Location = New System.Drawing.Point(8, 120)
        Me.Panel61.Name = "Panel61"
        Me.Panel61.Size = New System.Drawing.Size(360, 96)
        Me.Panel61.TabIndex = 1
        Me.Label7.Location = New System.Drawing.Point(32, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 24)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "(Y axis at right side)"
        Me.btnReset2.Location = New System.Drawing.Point(240, 28)
        Me.btnReset2.Name = "btnReset2"
        Me.btnReset2.Size = New System.Drawing.Size(96, 23)
        Me.btnReset2.TabIndex = 4
        Me.btnReset2.Text = "Reset Default"
        Me.txtMin2.Location = New System.Drawing.Point(112, 40)
        Me.txtMin2.Name = "txtMin2"
        Me.txtMin2.TabIndex = 3
        Me.txtMin2.Text = "500"
        Me.txtMin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(8, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 16)
        Me.Label59.TabIndex = 2
        Me.Label59.Text = "Y-Axis 2 Min."
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMax2.Location = New System.Drawing.Point(112, 16)
        Me.txtMax2.Name = "txtMax2"
        Me.txtMax2.TabIndex = 1
        Me.txtMax2.Text = "800"
        Me.txtMax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(8, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 16)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Y-Axis 2 Max. "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Panel52.Controls.Add(Me.Label6)
        Me.Panel52.Controls.Add(Me.btnReset1)
        Me.Panel52.Controls.Add(Me.txtMin1)
        Me.Panel52.Controls.Add(Me.Label58)
        Me.Panel52.Controls.Add(Me.txtMax1)
        Me.Panel52.Controls.Add(Me.Label57)
        Me.Panel52.Location = New System.Drawing.Point(8, 24)
        Me.Panel52.Name = "Panel52"
        Me.Panel52.Size = New System.Drawing.Size(360, 96)
        Me.Panel52.TabIndex = 0
        Me.Label6.Location = New System.Drawing.Point(32, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "(Y axis at left side)"
        Me.btnReset1.Location = New System.Drawing.Point(240, 28)
        Me.btnReset1.Name = "btnReset1"
        Me.btnReset1.Size = New System.Drawing.Size(96, 23)
        Me.btnReset1.TabIndex = 4
        Me.btnReset1.Text = "Reset Default"
        Me.txtMin1.Location = New System.Drawing.Point(112, 40)
        Me.txtMin1.Name = "txtMin1"
        Me.txtMin1.TabIndex = 3
        Me.txtMin1.Text = "500"
        Me.txtMin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(8, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(96, 16)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Y-Axis 1 Min."
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.txtMax1.Location = New System.Drawing.Point(112, 16)
        Me.txtMax1.Name = "txtMax1"
        Me.txtMax1.TabIndex = 1
        Me.txtMax1.Text = "2700"
        Me.txtMax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(8, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(96, 16)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Y-Axis 1 Max. "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.Location = New System.Drawing.Point(376, 528)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.Label65.BackColor = System.Drawing.Color.Transparent
    End Sub

#End Region

End Class

End Namespace
