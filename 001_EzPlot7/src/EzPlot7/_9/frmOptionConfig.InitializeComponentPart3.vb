Option Strict Off
Option Explicit On 
Imports System.Management
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Panel98.Controls.Add(Me.nOFQ2Axis)
        Me.Panel98.Controls.Add(Me.Label19)
        Me.Panel98.Location = New System.Drawing.Point(512, 88)
        Me.Panel98.Name = "Panel98"
        Me.Panel98.Size = New System.Drawing.Size(80, 28)
        Me.Panel98.TabIndex = 98
        '
        'nOFQ2Axis
        '
        Me.nOFQ2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nOFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOFQ2Axis.Name = "nOFQ2Axis"
        Me.nOFQ2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nOFQ2Axis.TabIndex = 1
        Me.nOFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(4, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Y-Axis:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbOFQ2
        '
        Me.cbOFQ2.Location = New System.Drawing.Point(624, 88)
        Me.cbOFQ2.Name = "cbOFQ2"
        Me.cbOFQ2.Size = New System.Drawing.Size(56, 24)
        Me.cbOFQ2.TabIndex = 97
        Me.cbOFQ2.Text = "OFQ2"
        '
        'btnOFQ2
        '
        Me.btnOFQ2.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnOFQ2.Location = New System.Drawing.Point(600, 94)
        Me.btnOFQ2.Name = "btnOFQ2"
        Me.btnOFQ2.Size = New System.Drawing.Size(14, 14)
        Me.btnOFQ2.TabIndex = 96
        '
        'Panel97
        '
        Me.Panel97.Controls.Add(Me.nOFQ1Axis)
        Me.Panel97.Controls.Add(Me.Label18)
        Me.Panel97.Location = New System.Drawing.Point(512, 56)
        Me.Panel97.Name = "Panel97"
        Me.Panel97.Size = New System.Drawing.Size(80, 28)
        Me.Panel97.TabIndex = 95
        '
        'nOFQ1Axis
        '
        Me.nOFQ1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nOFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOFQ1Axis.Name = "nOFQ1Axis"
        Me.nOFQ1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nOFQ1Axis.TabIndex = 1
        Me.nOFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(4, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 16)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Y-Axis:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbOFQ1
        '
        Me.cbOFQ1.Location = New System.Drawing.Point(624, 60)
        Me.cbOFQ1.Name = "cbOFQ1"
        Me.cbOFQ1.Size = New System.Drawing.Size(56, 24)
        Me.cbOFQ1.TabIndex = 94
        Me.cbOFQ1.Text = "OFQ1"
        '
        'btnOFQ1
        '
        Me.btnOFQ1.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnOFQ1.Location = New System.Drawing.Point(600, 64)
        Me.btnOFQ1.Name = "btnOFQ1"
        Me.btnOFQ1.Size = New System.Drawing.Size(14, 14)
        Me.btnOFQ1.TabIndex = 93
        '
        'Panel96
        '
        Me.Panel96.Controls.Add(Me.nVFQ2Axis)
        Me.Panel96.Controls.Add(Me.Label17)
        Me.Panel96.Location = New System.Drawing.Point(512, 32)
        Me.Panel96.Name = "Panel96"
        Me.Panel96.Size = New System.Drawing.Size(80, 28)
        Me.Panel96.TabIndex = 92
        '
        'nVFQ2Axis
        '
        Me.nVFQ2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nVFQ2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nVFQ2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nVFQ2Axis.Name = "nVFQ2Axis"
        Me.nVFQ2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nVFQ2Axis.TabIndex = 1
        Me.nVFQ2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(4, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Y-Axis:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbVFQ2
        '
        Me.cbVFQ2.Location = New System.Drawing.Point(624, 32)
        Me.cbVFQ2.Name = "cbVFQ2"
        Me.cbVFQ2.Size = New System.Drawing.Size(56, 24)
        Me.cbVFQ2.TabIndex = 91
        Me.cbVFQ2.Text = "VFQ2"
        '
        'btnVFQ2
        '
        Me.btnVFQ2.BackColor = System.Drawing.Color.Yellow
        Me.btnVFQ2.Location = New System.Drawing.Point(600, 38)
        Me.btnVFQ2.Name = "btnVFQ2"
        Me.btnVFQ2.Size = New System.Drawing.Size(14, 14)
        Me.btnVFQ2.TabIndex = 90
        '
        'Panel95
        '
        Me.Panel95.Controls.Add(Me.nVFQ1Axis)
        Me.Panel95.Controls.Add(Me.Label16)
        Me.Panel95.Location = New System.Drawing.Point(512, 0)
        Me.Panel95.Name = "Panel95"
        Me.Panel95.Size = New System.Drawing.Size(80, 28)
        Me.Panel95.TabIndex = 89
        '
        'nVFQ1Axis
        '
        Me.nVFQ1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nVFQ1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nVFQ1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nVFQ1Axis.Name = "nVFQ1Axis"
        Me.nVFQ1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nVFQ1Axis.TabIndex = 1
        Me.nVFQ1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Y-Axis:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbVFQ1
        '
        Me.cbVFQ1.Location = New System.Drawing.Point(624, 4)
        Me.cbVFQ1.Name = "cbVFQ1"
        Me.cbVFQ1.Size = New System.Drawing.Size(56, 24)
        Me.cbVFQ1.TabIndex = 88
        Me.cbVFQ1.Text = "VFQ1"
        '
        'btnVFQ1
        '
        Me.btnVFQ1.BackColor = System.Drawing.Color.Yellow
        Me.btnVFQ1.Location = New System.Drawing.Point(600, 8)
        Me.btnVFQ1.Name = "btnVFQ1"
        Me.btnVFQ1.Size = New System.Drawing.Size(14, 14)
        Me.btnVFQ1.TabIndex = 87
        '
        'cbMARK
        '
        Me.cbMARK.Location = New System.Drawing.Point(792, 60)
        Me.cbMARK.Name = "cbMARK"
        Me.cbMARK.Size = New System.Drawing.Size(56, 24)
        Me.cbMARK.TabIndex = 86
        Me.cbMARK.Text = "MARK"
        '
        'btnMark
        '
        Me.btnMark.BackColor = System.Drawing.Color.Yellow
        Me.btnMark.Location = New System.Drawing.Point(768, 64)
        Me.btnMark.Name = "btnMark"
        Me.btnMark.Size = New System.Drawing.Size(14, 14)
        Me.btnMark.TabIndex = 85
        '
        'btnSOClear
        '
        Me.btnSOClear.Location = New System.Drawing.Point(504, 260)
        Me.btnSOClear.Name = "btnSOClear"
        Me.btnSOClear.Size = New System.Drawing.Size(60, 20)
        Me.btnSOClear.TabIndex = 83
        Me.btnSOClear.Text = "Clear All"
        '
        'btnSOSel
        '
        Me.btnSOSel.Location = New System.Drawing.Point(440, 260)
        Me.btnSOSel.Name = "btnSOSel"
        Me.btnSOSel.Size = New System.Drawing.Size(60, 20)
        Me.btnSOSel.TabIndex = 82
        Me.btnSOSel.Text = "Select All"
        '
        'Panel53
        '
        Me.Panel53.Controls.Add(Me.nNPAxis)
        Me.Panel53.Controls.Add(Me.Label49)
        Me.Panel53.Location = New System.Drawing.Point(176, 198)
        Me.Panel53.Name = "Panel53"
        Me.Panel53.Size = New System.Drawing.Size(80, 28)
        Me.Panel53.TabIndex = 81
        '
        'nNPAxis
        '
        Me.nNPAxis.Location = New System.Drawing.Point(40, 4)
        Me.nNPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nNPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nNPAxis.Name = "nNPAxis"
        Me.nNPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nNPAxis.TabIndex = 1
        Me.nNPAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(4, 4)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 16)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Y-Axis:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel54
        '
        Me.Panel54.Controls.Add(Me.nNGAxis)
        Me.Panel54.Controls.Add(Me.Label50)
        Me.Panel54.Location = New System.Drawing.Point(176, 170)
        Me.Panel54.Name = "Panel54"
        Me.Panel54.Size = New System.Drawing.Size(80, 28)
        Me.Panel54.TabIndex = 80
        '
        'nNGAxis
        '
        Me.nNGAxis.Location = New System.Drawing.Point(40, 4)
        Me.nNGAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nNGAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nNGAxis.Name = "nNGAxis"
        Me.nNGAxis.Size = New System.Drawing.Size(35, 20)
        Me.nNGAxis.TabIndex = 1
        Me.nNGAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 8)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 16)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Y-Axis:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel55
        '
        Me.Panel55.Controls.Add(Me.nITTAxis)
        Me.Panel55.Controls.Add(Me.Label51)
        Me.Panel55.Location = New System.Drawing.Point(176, 86)
        Me.Panel55.Name = "Panel55"
        Me.Panel55.Size = New System.Drawing.Size(80, 28)
        Me.Panel55.TabIndex = 79
        '
        'nITTAxis
        '
        Me.nITTAxis.Location = New System.Drawing.Point(40, 4)
        Me.nITTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nITTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nITTAxis.Name = "nITTAxis"
        Me.nITTAxis.Size = New System.Drawing.Size(35, 20)
        Me.nITTAxis.TabIndex = 1
        Me.nITTAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(4, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(40, 16)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Y-Axis:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel56
        '
        Me.Panel56.Controls.Add(Me.nBAT2Axis)
        Me.Panel56.Controls.Add(Me.Label52)
        Me.Panel56.Location = New System.Drawing.Point(8, 114)
        Me.Panel56.Name = "Panel56"
        Me.Panel56.Size = New System.Drawing.Size(80, 28)
        Me.Panel56.TabIndex = 78
        '
        'nBAT2Axis
        '
        Me.nBAT2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nBAT2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nBAT2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nBAT2Axis.Name = "nBAT2Axis"
        Me.nBAT2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nBAT2Axis.TabIndex = 1
        Me.nBAT2Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(4, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 16)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Y-Axis:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel57
        '
        Me.Panel57.Controls.Add(Me.nBAT1Axis)
        Me.Panel57.Controls.Add(Me.Label53)
        Me.Panel57.Location = New System.Drawing.Point(8, 86)
        Me.Panel57.Name = "Panel57"
        Me.Panel57.Size = New System.Drawing.Size(80, 28)
        Me.Panel57.TabIndex = 77
        '
        'nBAT1Axis
        '
        Me.nBAT1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nBAT1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nBAT1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nBAT1Axis.Name = "nBAT1Axis"
        Me.nBAT1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nBAT1Axis.TabIndex = 1
        Me.nBAT1Axis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(4, 4)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 16)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Y-Axis:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel58
        '
        Me.Panel58.Controls.Add(Me.nBATAxis)
        Me.Panel58.Controls.Add(Me.Label54)
        Me.Panel58.Location = New System.Drawing.Point(8, 58)
        Me.Panel58.Name = "Panel58"
        Me.Panel58.Size = New System.Drawing.Size(80, 28)
        Me.Panel58.TabIndex = 75
        '
        'nBATAxis
        '
        Me.nBATAxis.Location = New System.Drawing.Point(40, 4)
        Me.nBATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nBATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nBATAxis.Name = "nBATAxis"
        Me.nBATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nBATAxis.TabIndex = 1
        Me.nBATAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(4, 4)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 16)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Y-Axis:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel59
        '
        Me.Panel59.Controls.Add(Me.nRFLAxis)
        Me.Panel59.Controls.Add(Me.Label55)
        Me.Panel59.Location = New System.Drawing.Point(344, 56)
        Me.Panel59.Name = "Panel59"
        Me.Panel59.Size = New System.Drawing.Size(80, 28)
        Me.Panel59.TabIndex = 74
        '
        'nRFLAxis
        '
        Me.nRFLAxis.Location = New System.Drawing.Point(40, 4)
        Me.nRFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRFLAxis.Name = "nRFLAxis"
        Me.nRFLAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRFLAxis.TabIndex = 1
        Me.nRFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(4, 4)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 16)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Y-Axis:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel60
        '
        Me.Panel60.Controls.Add(Me.nTORQAxis)
        Me.Panel60.Controls.Add(Me.Label56)
        Me.Panel60.Location = New System.Drawing.Point(344, 168)
        Me.Panel60.Name = "Panel60"
        Me.Panel60.Size = New System.Drawing.Size(80, 28)
        Me.Panel60.TabIndex = 76
        '
        'nTORQAxis
        '
        Me.nTORQAxis.Location = New System.Drawing.Point(40, 4)
        Me.nTORQAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nTORQAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nTORQAxis.Name = "nTORQAxis"
        Me.nTORQAxis.Size = New System.Drawing.Size(35, 20)
        Me.nTORQAxis.TabIndex = 1
        Me.nTORQAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(4, 4)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 16)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Y-Axis:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.nLFLAxis)
        Me.Panel43.Controls.Add(Me.Label39)
        Me.Panel43.Location = New System.Drawing.Point(176, 114)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(80, 28)
        Me.Panel43.TabIndex = 73
        '
        'nLFLAxis
        '
        Me.nLFLAxis.Location = New System.Drawing.Point(40, 4)
        Me.nLFLAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nLFLAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nLFLAxis.Name = "nLFLAxis"
        Me.nLFLAxis.Size = New System.Drawing.Size(35, 20)
        Me.nLFLAxis.TabIndex = 1
        Me.nLFLAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(4, 4)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 16)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Y-Axis:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.nAMP1Axis)
        Me.Panel44.Controls.Add(Me.Label40)
        Me.Panel44.Location = New System.Drawing.Point(8, 2)
        Me.Panel44.Name = "Panel44"
        Me.Panel44.Size = New System.Drawing.Size(80, 28)
        Me.Panel44.TabIndex = 72
        '
        'nAMP1Axis
        '
        Me.nAMP1Axis.Location = New System.Drawing.Point(40, 4)
        Me.nAMP1Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nAMP1Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nAMP1Axis.Name = "nAMP1Axis"
        Me.nAMP1Axis.Size = New System.Drawing.Size(35, 20)
        Me.nAMP1Axis.TabIndex = 1
        Me.nAMP1Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(4, 4)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 16)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Y-Axis:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.nFPAxis)
        Me.Panel45.Controls.Add(Me.Label41)
        Me.Panel45.Location = New System.Drawing.Point(176, 2)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(80, 28)
        Me.Panel45.TabIndex = 71
        '
        'nFPAxis
        '
        Me.nFPAxis.Location = New System.Drawing.Point(40, 4)
        Me.nFPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nFPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFPAxis.Name = "nFPAxis"
        Me.nFPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nFPAxis.TabIndex = 1
        Me.nFPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(4, 8)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 16)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Y-Axis:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel46
        '
        Me.Panel46.Controls.Add(Me.nDIFAxis)
        Me.Panel46.Controls.Add(Me.Label42)
        Me.Panel46.Location = New System.Drawing.Point(8, 198)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(80, 28)
        Me.Panel46.TabIndex = 70
        '
        'nDIFAxis
        '
        Me.nDIFAxis.Location = New System.Drawing.Point(40, 4)
        Me.nDIFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nDIFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nDIFAxis.Name = "nDIFAxis"
        Me.nDIFAxis.Size = New System.Drawing.Size(35, 20)
        Me.nDIFAxis.TabIndex = 1
        Me.nDIFAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(4, 4)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(40, 16)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Y-Axis:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel47
        '
        Me.Panel47.Controls.Add(Me.nMAPAxis)
        Me.Panel47.Controls.Add(Me.Label43)
        Me.Panel47.Location = New System.Drawing.Point(176, 142)
        Me.Panel47.Name = "Panel47"
        Me.Panel47.Size = New System.Drawing.Size(80, 28)
        Me.Panel47.TabIndex = 69
        '
        'nMAPAxis
        '
        Me.nMAPAxis.Location = New System.Drawing.Point(40, 4)
        Me.nMAPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nMAPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nMAPAxis.Name = "nMAPAxis"
        Me.nMAPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nMAPAxis.TabIndex = 1
        Me.nMAPAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(4, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(40, 16)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Y-Axis:"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel48
        '
        Me.Panel48.Controls.Add(Me.nRPMAxis)
        Me.Panel48.Controls.Add(Me.Label44)
        Me.Panel48.Location = New System.Drawing.Point(344, 86)
        Me.Panel48.Name = "Panel48"
        Me.Panel48.Size = New System.Drawing.Size(80, 28)
        Me.Panel48.TabIndex = 68
        '
        'nRPMAxis
        '
        Me.nRPMAxis.Location = New System.Drawing.Point(40, 4)
        Me.nRPMAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nRPMAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nRPMAxis.Name = "nRPMAxis"
        Me.nRPMAxis.Size = New System.Drawing.Size(35, 20)
        Me.nRPMAxis.TabIndex = 1
        Me.nRPMAxis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(4, 4)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 16)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Y-Axis:"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel49
        '
        Me.Panel49.Controls.Add(Me.nHPAxis)
        Me.Panel49.Controls.Add(Me.Label45)
        Me.Panel49.Location = New System.Drawing.Point(176, 30)
        Me.Panel49.Name = "Panel49"
        Me.Panel49.Size = New System.Drawing.Size(80, 28)
        Me.Panel49.TabIndex = 66
        '
        'nHPAxis
        '
        Me.nHPAxis.Location = New System.Drawing.Point(40, 4)
        Me.nHPAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nHPAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nHPAxis.Name = "nHPAxis"
        Me.nHPAxis.Size = New System.Drawing.Size(35, 20)
        Me.nHPAxis.TabIndex = 1
        Me.nHPAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(4, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 16)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Y-Axis:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel50
        '
        Me.Panel50.Controls.Add(Me.nFFAxis)
        Me.Panel50.Controls.Add(Me.Label46)
        Me.Panel50.Location = New System.Drawing.Point(8, 226)
        Me.Panel50.Name = "Panel50"
        Me.Panel50.Size = New System.Drawing.Size(80, 28)
        Me.Panel50.TabIndex = 65
        '
        'nFFAxis
        '
        Me.nFFAxis.Location = New System.Drawing.Point(40, 4)
        Me.nFFAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nFFAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nFFAxis.Name = "nFFAxis"
        Me.nFFAxis.Size = New System.Drawing.Size(35, 20)
        Me.nFFAxis.TabIndex = 1
        Me.nFFAxis.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(4, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 16)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Y-Axis:"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel51
        '
        Me.Panel51.Controls.Add(Me.nAMP2Axis)
        Me.Panel51.Controls.Add(Me.Label47)
        Me.Panel51.Location = New System.Drawing.Point(8, 30)
        Me.Panel51.Name = "Panel51"
        Me.Panel51.Size = New System.Drawing.Size(80, 28)
        Me.Panel51.TabIndex = 67
        '
        'nAMP2Axis
        '
        Me.nAMP2Axis.Location = New System.Drawing.Point(40, 4)
        Me.nAMP2Axis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nAMP2Axis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nAMP2Axis.Name = "nAMP2Axis"
        Me.nAMP2Axis.Size = New System.Drawing.Size(35, 20)
        Me.nAMP2Axis.TabIndex = 1
        Me.nAMP2Axis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(4, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(40, 16)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Y-Axis:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.nUSDAxis)
        Me.Panel42.Controls.Add(Me.Label38)
        Me.Panel42.Location = New System.Drawing.Point(344, 198)
        Me.Panel42.Name = "Panel42"
        Me.Panel42.Size = New System.Drawing.Size(80, 28)
        Me.Panel42.TabIndex = 64
        '
        'nUSDAxis
        '
        Me.nUSDAxis.Location = New System.Drawing.Point(40, 4)
        Me.nUSDAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nUSDAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nUSDAxis.Name = "nUSDAxis"
        Me.nUSDAxis.Size = New System.Drawing.Size(35, 20)
        Me.nUSDAxis.TabIndex = 1
        Me.nUSDAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(4, 4)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 16)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Y-Axis:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.nOATAxis)
        Me.Panel34.Controls.Add(Me.Label30)
        Me.Panel34.Location = New System.Drawing.Point(176, 226)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(80, 28)
        Me.Panel34.TabIndex = 63
        '
        'nOATAxis
        '
        Me.nOATAxis.Location = New System.Drawing.Point(40, 4)
        Me.nOATAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nOATAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nOATAxis.Name = "nOATAxis"
        Me.nOATAxis.Size = New System.Drawing.Size(35, 20)
        Me.nOATAxis.TabIndex = 1
        Me.nOATAxis.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(4, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 16)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Y-Axis:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.nCDTAxis)
        Me.Panel35.Controls.Add(Me.Label31)
        Me.Panel35.Location = New System.Drawing.Point(8, 142)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(80, 28)
        Me.Panel35.TabIndex = 62
        '
    End Sub
End Class
End Namespace
