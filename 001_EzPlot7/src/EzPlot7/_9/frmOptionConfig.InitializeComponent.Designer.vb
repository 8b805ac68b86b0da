Namespace EzPlot7._9
Partial Public Class frmOptionConfig
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.tabpage1 = New System.Windows.Forms.TabPage
		Me.btnSSelAll = New System.Windows.Forms.Button
		Me.btnClrAll = New System.Windows.Forms.Button
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.btnSEGTClear = New System.Windows.Forms.Button
		Me.btnSEGTSel = New System.Windows.Forms.Button
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.sCHTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label28 = New System.Windows.Forms.Label
		Me.Panel4 = New System.Windows.Forms.Panel
		Me.sEGTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label29 = New System.Windows.Forms.Label
		Me.Button36 = New System.Windows.Forms.Button
		Me.Button35 = New System.Windows.Forms.Button
		Me.Button34 = New System.Windows.Forms.Button
		Me.Button33 = New System.Windows.Forms.Button
		Me.Button32 = New System.Windows.Forms.Button
		Me.Button31 = New System.Windows.Forms.Button
		Me.Button30 = New System.Windows.Forms.Button
		Me.Button29 = New System.Windows.Forms.Button
		Me.Button28 = New System.Windows.Forms.Button
		Me.cbC9 = New System.Windows.Forms.CheckBox
		Me.cbC8 = New System.Windows.Forms.CheckBox
		Me.cbC7 = New System.Windows.Forms.CheckBox
		Me.cbC6 = New System.Windows.Forms.CheckBox
		Me.cbC5 = New System.Windows.Forms.CheckBox
		Me.cbC4 = New System.Windows.Forms.CheckBox
		Me.cbC3 = New System.Windows.Forms.CheckBox
		Me.cbC2 = New System.Windows.Forms.CheckBox
		Me.cbC1 = New System.Windows.Forms.CheckBox
		Me.cbE9 = New System.Windows.Forms.CheckBox
		Me.Button27 = New System.Windows.Forms.Button
		Me.cbE8 = New System.Windows.Forms.CheckBox
		Me.Button26 = New System.Windows.Forms.Button
		Me.cbE7 = New System.Windows.Forms.CheckBox
		Me.Button25 = New System.Windows.Forms.Button
		Me.cbE6 = New System.Windows.Forms.CheckBox
		Me.Button24 = New System.Windows.Forms.Button
		Me.cbE5 = New System.Windows.Forms.CheckBox
		Me.Button23 = New System.Windows.Forms.Button
		Me.cbE4 = New System.Windows.Forms.CheckBox
		Me.Button22 = New System.Windows.Forms.Button
		Me.cbE3 = New System.Windows.Forms.CheckBox
		Me.Button21 = New System.Windows.Forms.Button
		Me.cbE2 = New System.Windows.Forms.CheckBox
		Me.Button20 = New System.Windows.Forms.Button
		Me.cbE1 = New System.Windows.Forms.CheckBox
		Me.Button19 = New System.Windows.Forms.Button
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.Panel106 = New System.Windows.Forms.Panel
		Me.nHYD2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label77 = New System.Windows.Forms.Label
		Me.cbHYD2 = New System.Windows.Forms.CheckBox
		Me.btnHYD2 = New System.Windows.Forms.Button
		Me.nHDY1Axis = New System.Windows.Forms.Panel
		Me.nHYD1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label76 = New System.Windows.Forms.Label
		Me.cbHYD1 = New System.Windows.Forms.CheckBox
		Me.btnHYD1 = New System.Windows.Forms.Button
		Me.Panel104 = New System.Windows.Forms.Panel
		Me.nUSD2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label27 = New System.Windows.Forms.Label
		Me.cbUSD2 = New System.Windows.Forms.CheckBox
		Me.btnUSD2 = New System.Windows.Forms.Button
		Me.Panel103 = New System.Windows.Forms.Panel
		Me.nFF2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label26 = New System.Windows.Forms.Label
		Me.cbFF2 = New System.Windows.Forms.CheckBox
		Me.btnFF2 = New System.Windows.Forms.Button
		Me.Panel102 = New System.Windows.Forms.Panel
		Me.nRAUXAxis = New System.Windows.Forms.NumericUpDown
		Me.Label25 = New System.Windows.Forms.Label
		Me.cbRAUX = New System.Windows.Forms.CheckBox
		Me.btnRAUX = New System.Windows.Forms.Button
		Me.Panel101 = New System.Windows.Forms.Panel
		Me.nLAUXAxis = New System.Windows.Forms.NumericUpDown
		Me.Label24 = New System.Windows.Forms.Label
		Me.cbLAUX = New System.Windows.Forms.CheckBox
		Me.btnLAUX = New System.Windows.Forms.Button
		Me.Panel100 = New System.Windows.Forms.Panel
		Me.nHFQ2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label22 = New System.Windows.Forms.Label
		Me.cbHFQ2 = New System.Windows.Forms.CheckBox
		Me.btnHFQ2 = New System.Windows.Forms.Button
		Me.Panel99 = New System.Windows.Forms.Panel
		Me.nHFQ1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label21 = New System.Windows.Forms.Label
		Me.cbHFQ1 = New System.Windows.Forms.CheckBox
		Me.btnHFQ1 = New System.Windows.Forms.Button
		Me.Panel98 = New System.Windows.Forms.Panel
		Me.nOFQ2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label19 = New System.Windows.Forms.Label
		Me.cbOFQ2 = New System.Windows.Forms.CheckBox
		Me.btnOFQ2 = New System.Windows.Forms.Button
		Me.Panel97 = New System.Windows.Forms.Panel
		Me.nOFQ1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label18 = New System.Windows.Forms.Label
		Me.cbOFQ1 = New System.Windows.Forms.CheckBox
		Me.btnOFQ1 = New System.Windows.Forms.Button
		Me.Panel96 = New System.Windows.Forms.Panel
		Me.nVFQ2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label17 = New System.Windows.Forms.Label
		Me.cbVFQ2 = New System.Windows.Forms.CheckBox
		Me.btnVFQ2 = New System.Windows.Forms.Button
		Me.Panel95 = New System.Windows.Forms.Panel
		Me.nVFQ1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label16 = New System.Windows.Forms.Label
		Me.cbVFQ1 = New System.Windows.Forms.CheckBox
		Me.btnVFQ1 = New System.Windows.Forms.Button
		Me.cbMARK = New System.Windows.Forms.CheckBox
		Me.btnMark = New System.Windows.Forms.Button
		Me.btnSOClear = New System.Windows.Forms.Button
		Me.btnSOSel = New System.Windows.Forms.Button
		Me.Panel53 = New System.Windows.Forms.Panel
		Me.nNPAxis = New System.Windows.Forms.NumericUpDown
		Me.Label49 = New System.Windows.Forms.Label
		Me.Panel54 = New System.Windows.Forms.Panel
		Me.nNGAxis = New System.Windows.Forms.NumericUpDown
		Me.Label50 = New System.Windows.Forms.Label
		Me.Panel55 = New System.Windows.Forms.Panel
		Me.nITTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label51 = New System.Windows.Forms.Label
		Me.Panel56 = New System.Windows.Forms.Panel
		Me.nBAT2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label52 = New System.Windows.Forms.Label
		Me.Panel57 = New System.Windows.Forms.Panel
		Me.nBAT1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label53 = New System.Windows.Forms.Label
		Me.Panel58 = New System.Windows.Forms.Panel
		Me.nBATAxis = New System.Windows.Forms.NumericUpDown
		Me.Label54 = New System.Windows.Forms.Label
		Me.Panel59 = New System.Windows.Forms.Panel
		Me.nRFLAxis = New System.Windows.Forms.NumericUpDown
		Me.Label55 = New System.Windows.Forms.Label
		Me.Panel60 = New System.Windows.Forms.Panel
		Me.nTORQAxis = New System.Windows.Forms.NumericUpDown
		Me.Label56 = New System.Windows.Forms.Label
		Me.Panel43 = New System.Windows.Forms.Panel
		Me.nLFLAxis = New System.Windows.Forms.NumericUpDown
		Me.Label39 = New System.Windows.Forms.Label
		Me.Panel44 = New System.Windows.Forms.Panel
		Me.nAMP1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label40 = New System.Windows.Forms.Label
		Me.Panel45 = New System.Windows.Forms.Panel
		Me.nFPAxis = New System.Windows.Forms.NumericUpDown
		Me.Label41 = New System.Windows.Forms.Label
		Me.Panel46 = New System.Windows.Forms.Panel
		Me.nDIFAxis = New System.Windows.Forms.NumericUpDown
		Me.Label42 = New System.Windows.Forms.Label
		Me.Panel47 = New System.Windows.Forms.Panel
		Me.nMAPAxis = New System.Windows.Forms.NumericUpDown
		Me.Label43 = New System.Windows.Forms.Label
		Me.Panel48 = New System.Windows.Forms.Panel
		Me.nRPMAxis = New System.Windows.Forms.NumericUpDown
		Me.Label44 = New System.Windows.Forms.Label
		Me.Panel49 = New System.Windows.Forms.Panel
		Me.nHPAxis = New System.Windows.Forms.NumericUpDown
		Me.Label45 = New System.Windows.Forms.Label
		Me.Panel50 = New System.Windows.Forms.Panel
		Me.nFFAxis = New System.Windows.Forms.NumericUpDown
		Me.Label46 = New System.Windows.Forms.Label
		Me.Panel51 = New System.Windows.Forms.Panel
		Me.nAMP2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label47 = New System.Windows.Forms.Label
		Me.Panel42 = New System.Windows.Forms.Panel
		Me.nUSDAxis = New System.Windows.Forms.NumericUpDown
		Me.Label38 = New System.Windows.Forms.Label
		Me.Panel34 = New System.Windows.Forms.Panel
		Me.nOATAxis = New System.Windows.Forms.NumericUpDown
		Me.Label30 = New System.Windows.Forms.Label
		Me.Panel35 = New System.Windows.Forms.Panel
		Me.nCDTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label31 = New System.Windows.Forms.Label
		Me.Panel36 = New System.Windows.Forms.Panel
		Me.nOILPAxis = New System.Windows.Forms.NumericUpDown
		Me.Label32 = New System.Windows.Forms.Label
		Me.Panel37 = New System.Windows.Forms.Panel
		Me.nOILTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label33 = New System.Windows.Forms.Label
		Me.Panel38 = New System.Windows.Forms.Panel
		Me.nCLDAxis = New System.Windows.Forms.NumericUpDown
		Me.Label34 = New System.Windows.Forms.Label
		Me.Panel39 = New System.Windows.Forms.Panel
		Me.nT2Axis = New System.Windows.Forms.NumericUpDown
		Me.Label35 = New System.Windows.Forms.Label
		Me.Panel40 = New System.Windows.Forms.Panel
		Me.nT1Axis = New System.Windows.Forms.NumericUpDown
		Me.Label36 = New System.Windows.Forms.Label
		Me.Panel41 = New System.Windows.Forms.Panel
		Me.nIATAxis = New System.Windows.Forms.NumericUpDown
		Me.Label37 = New System.Windows.Forms.Label
		Me.cbTORQ = New System.Windows.Forms.CheckBox
		Me.Button44 = New System.Windows.Forms.Button
		Me.cbNP = New System.Windows.Forms.CheckBox
		Me.Button43 = New System.Windows.Forms.Button
		Me.cbNG = New System.Windows.Forms.CheckBox
		Me.Button42 = New System.Windows.Forms.Button
		Me.cbITT = New System.Windows.Forms.CheckBox
		Me.Button41 = New System.Windows.Forms.Button
		Me.cbBAT2 = New System.Windows.Forms.CheckBox
		Me.Button40 = New System.Windows.Forms.Button
		Me.cbBAT1 = New System.Windows.Forms.CheckBox
		Me.Button39 = New System.Windows.Forms.Button
		Me.cbBAT = New System.Windows.Forms.CheckBox
		Me.Button38 = New System.Windows.Forms.Button
		Me.cbRFL = New System.Windows.Forms.CheckBox
		Me.Button37 = New System.Windows.Forms.Button
		Me.cbLFL = New System.Windows.Forms.CheckBox
		Me.Button18 = New System.Windows.Forms.Button
		Me.cbAMP2 = New System.Windows.Forms.CheckBox
		Me.Button17 = New System.Windows.Forms.Button
		Me.cbAMP1 = New System.Windows.Forms.CheckBox
		Me.Button16 = New System.Windows.Forms.Button
		Me.cbDIF = New System.Windows.Forms.CheckBox
		Me.Button14 = New System.Windows.Forms.Button
		Me.cbFP = New System.Windows.Forms.CheckBox
		Me.Button15 = New System.Windows.Forms.Button
		Me.cbMAP = New System.Windows.Forms.CheckBox
		Me.Button13 = New System.Windows.Forms.Button
		Me.cbRPM = New System.Windows.Forms.CheckBox
		Me.Button12 = New System.Windows.Forms.Button
		Me.cbHP = New System.Windows.Forms.CheckBox
		Me.Button11 = New System.Windows.Forms.Button
		Me.cbFF = New System.Windows.Forms.CheckBox
		Me.Button10 = New System.Windows.Forms.Button
		Me.cbUSD = New System.Windows.Forms.CheckBox
		Me.Button9 = New System.Windows.Forms.Button
		Me.cbIAT = New System.Windows.Forms.CheckBox
		Me.Button8 = New System.Windows.Forms.Button
		Me.cbOAT = New System.Windows.Forms.CheckBox
		Me.Button7 = New System.Windows.Forms.Button
		Me.cbCDT = New System.Windows.Forms.CheckBox
		Me.Button6 = New System.Windows.Forms.Button
		Me.cbOILP = New System.Windows.Forms.CheckBox
		Me.Button5 = New System.Windows.Forms.Button
		Me.cbOILT = New System.Windows.Forms.CheckBox
		Me.Button4 = New System.Windows.Forms.Button
		Me.cbCLD = New System.Windows.Forms.CheckBox
		Me.Button3 = New System.Windows.Forms.Button
		Me.cbT2 = New System.Windows.Forms.CheckBox
		Me.Button2 = New System.Windows.Forms.Button
		Me.cbT1 = New System.Windows.Forms.CheckBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.sLineWidth = New System.Windows.Forms.NumericUpDown
		Me.Label1 = New System.Windows.Forms.Label
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.btnTSelAll = New System.Windows.Forms.Button
		Me.btnClearAllT = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.tLineWidth = New System.Windows.Forms.NumericUpDown
		Me.Label48 = New System.Windows.Forms.Label
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.Label70 = New System.Windows.Forms.Label
		Me.Label71 = New System.Windows.Forms.Label
		Me.Label72 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label68 = New System.Windows.Forms.Label
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label66 = New System.Windows.Forms.Label
		Me.Panel11 = New System.Windows.Forms.Panel
		Me.Panel94 = New System.Windows.Forms.Panel
		Me.nTAMP2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbTAMP2 = New System.Windows.Forms.CheckBox
		Me.btnTAMP2 = New System.Windows.Forms.Button
		Me.Panel93 = New System.Windows.Forms.Panel
		Me.nAMPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbAMP = New System.Windows.Forms.CheckBox
		Me.btnAMP = New System.Windows.Forms.Button
		Me.Panel92 = New System.Windows.Forms.Panel
		Me.nTBAT2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbTBAT2 = New System.Windows.Forms.CheckBox
		Me.btnTBAT2 = New System.Windows.Forms.Button
		Me.Panel82 = New System.Windows.Forms.Panel
		Me.nRHYD2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbRHYD2 = New System.Windows.Forms.CheckBox
		Me.btnRHYD2 = New System.Windows.Forms.Button
		Me.Panel90 = New System.Windows.Forms.Panel
		Me.nRNGAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel83 = New System.Windows.Forms.Panel
		Me.nRHYDAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRHYD = New System.Windows.Forms.CheckBox
		Me.btnRHYD = New System.Windows.Forms.Button
		Me.Panel84 = New System.Windows.Forms.Panel
		Me.nRITTAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRITT = New System.Windows.Forms.CheckBox
		Me.btnRITT = New System.Windows.Forms.Button
		Me.cbRTRQ = New System.Windows.Forms.CheckBox
		Me.btnRTRQ = New System.Windows.Forms.Button
		Me.Panel85 = New System.Windows.Forms.Panel
		Me.nRNPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRNP = New System.Windows.Forms.CheckBox
		Me.btnRNP = New System.Windows.Forms.Button
		Me.cbRNG = New System.Windows.Forms.CheckBox
		Me.btnRNG = New System.Windows.Forms.Button
		Me.Panel86 = New System.Windows.Forms.Panel
		Me.nRHPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRHP = New System.Windows.Forms.CheckBox
		Me.btnRHP = New System.Windows.Forms.Button
		Me.Panel87 = New System.Windows.Forms.Panel
		Me.nRFPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRFP = New System.Windows.Forms.CheckBox
		Me.btnRFP = New System.Windows.Forms.Button
		Me.Panel88 = New System.Windows.Forms.Panel
		Me.nRIATAxis = New System.Windows.Forms.NumericUpDown
		Me.cbRIAT = New System.Windows.Forms.CheckBox
		Me.btnRIAT = New System.Windows.Forms.Button
		Me.Panel89 = New System.Windows.Forms.Panel
		Me.nROILPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbROILP = New System.Windows.Forms.CheckBox
		Me.btnROILP = New System.Windows.Forms.Button
		Me.Panel81 = New System.Windows.Forms.Panel
		Me.nRFL3Axis = New System.Windows.Forms.NumericUpDown
		Me.cbRFL3 = New System.Windows.Forms.CheckBox
		Me.btnRFL3 = New System.Windows.Forms.Button
		Me.Panel80 = New System.Windows.Forms.Panel
		Me.nRFL2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbRFL2 = New System.Windows.Forms.CheckBox
		Me.btnRFL2 = New System.Windows.Forms.Button
		Me.Panel79 = New System.Windows.Forms.Panel
		Me.nTRFLAxis = New System.Windows.Forms.NumericUpDown
		Me.cbTRFL = New System.Windows.Forms.CheckBox
		Me.btnTRFL = New System.Windows.Forms.Button
		Me.Panel78 = New System.Windows.Forms.Panel
		Me.nRFF2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbRFF2 = New System.Windows.Forms.CheckBox
		Me.btnRFF2 = New System.Windows.Forms.Button
		Me.Panel77 = New System.Windows.Forms.Panel
		Me.nLHYD2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbLHYD2 = New System.Windows.Forms.CheckBox
		Me.btnLHYD2 = New System.Windows.Forms.Button
		Me.Panel76 = New System.Windows.Forms.Panel
		Me.nLHYDAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLHYD = New System.Windows.Forms.CheckBox
		Me.btnLHYD = New System.Windows.Forms.Button
		Me.Panel75 = New System.Windows.Forms.Panel
		Me.nLITTAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLITT = New System.Windows.Forms.CheckBox
		Me.btnLITT = New System.Windows.Forms.Button
		Me.Panel74 = New System.Windows.Forms.Panel
		Me.nLTRQAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLTRQ = New System.Windows.Forms.CheckBox
		Me.btnLTRQ = New System.Windows.Forms.Button
		Me.Panel73 = New System.Windows.Forms.Panel
		Me.nLNPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLNP = New System.Windows.Forms.CheckBox
		Me.btnLNP = New System.Windows.Forms.Button
		Me.Panel72 = New System.Windows.Forms.Panel
		Me.nLNGAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLNG = New System.Windows.Forms.CheckBox
		Me.btnLNG = New System.Windows.Forms.Button
		Me.Panel71 = New System.Windows.Forms.Panel
		Me.nLFL3Axis = New System.Windows.Forms.NumericUpDown
		Me.cbLFL3 = New System.Windows.Forms.CheckBox
		Me.btnLFL3 = New System.Windows.Forms.Button
		Me.Panel70 = New System.Windows.Forms.Panel
		Me.nTLFLAxis = New System.Windows.Forms.NumericUpDown
		Me.cbTLFL = New System.Windows.Forms.CheckBox
		Me.btnTLFL = New System.Windows.Forms.Button
		Me.Panel69 = New System.Windows.Forms.Panel
		Me.nLFF2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbLFF2 = New System.Windows.Forms.CheckBox
		Me.btnLFF2 = New System.Windows.Forms.Button
		Me.Panel68 = New System.Windows.Forms.Panel
		Me.nLFL2Axis = New System.Windows.Forms.NumericUpDown
		Me.cbLFL2 = New System.Windows.Forms.CheckBox
		Me.btnLFL2 = New System.Windows.Forms.Button
		Me.Panel67 = New System.Windows.Forms.Panel
		Me.nLHPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLHP = New System.Windows.Forms.CheckBox
		Me.btnLHP = New System.Windows.Forms.Button
		Me.Panel66 = New System.Windows.Forms.Panel
		Me.nLFPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLFP = New System.Windows.Forms.CheckBox
		Me.btnLFP = New System.Windows.Forms.Button
		Me.Panel65 = New System.Windows.Forms.Panel
		Me.nLIATAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLIAT = New System.Windows.Forms.CheckBox
		Me.btnLIAT = New System.Windows.Forms.Button
		Me.Panel64 = New System.Windows.Forms.Panel
		Me.nLOILPAxis = New System.Windows.Forms.NumericUpDown
		Me.cbLOILP = New System.Windows.Forms.CheckBox
		Me.btnLOILP = New System.Windows.Forms.Button
		Me.cbTMARK = New System.Windows.Forms.CheckBox
		Me.Button46 = New System.Windows.Forms.Button
		Me.btnTOClear = New System.Windows.Forms.Button
		Me.btTOSel = New System.Windows.Forms.Button
		Me.Panel28 = New System.Windows.Forms.Panel
		Me.nTOATAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel29 = New System.Windows.Forms.Panel
		Me.nTBATAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel30 = New System.Windows.Forms.Panel
		Me.nRUSDAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel31 = New System.Windows.Forms.Panel
		Me.nRDIFAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel32 = New System.Windows.Forms.Panel
		Me.nRRPMAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel33 = New System.Windows.Forms.Panel
		Me.nRMAPAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel20 = New System.Windows.Forms.Panel
		Me.nRCDTAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel21 = New System.Windows.Forms.Panel
		Me.nROILTAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel22 = New System.Windows.Forms.Panel
		Me.nRCLDAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel23 = New System.Windows.Forms.Panel
		Me.nRT2Axis = New System.Windows.Forms.NumericUpDown
		Me.Panel24 = New System.Windows.Forms.Panel
		Me.nRT1Axis = New System.Windows.Forms.NumericUpDown
		Me.Panel25 = New System.Windows.Forms.Panel
		Me.nLUSDAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel26 = New System.Windows.Forms.Panel
		Me.nLDIFAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel27 = New System.Windows.Forms.Panel
		Me.nRFFAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel18 = New System.Windows.Forms.Panel
		Me.nLMAPAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel17 = New System.Windows.Forms.Panel
		Me.nLFFAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel16 = New System.Windows.Forms.Panel
		Me.nLCDTAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel15 = New System.Windows.Forms.Panel
		Me.nLOILTAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel14 = New System.Windows.Forms.Panel
		Me.nLCLDAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel13 = New System.Windows.Forms.Panel
		Me.nLT2Axis = New System.Windows.Forms.NumericUpDown
		Me.Panel12 = New System.Windows.Forms.Panel
		Me.nLT1Axis = New System.Windows.Forms.NumericUpDown
		Me.cbTOAT = New System.Windows.Forms.CheckBox
		Me.Button105 = New System.Windows.Forms.Button
		Me.cbTBAT = New System.Windows.Forms.CheckBox
		Me.Button106 = New System.Windows.Forms.Button
		Me.cbRUSD = New System.Windows.Forms.CheckBox
		Me.Button107 = New System.Windows.Forms.Button
		Me.cbRDIF = New System.Windows.Forms.CheckBox
		Me.Button108 = New System.Windows.Forms.Button
		Me.cbRRPM = New System.Windows.Forms.CheckBox
		Me.Button109 = New System.Windows.Forms.Button
		Me.cbRMAP = New System.Windows.Forms.CheckBox
		Me.Button110 = New System.Windows.Forms.Button
		Me.cbRFF = New System.Windows.Forms.CheckBox
		Me.Button111 = New System.Windows.Forms.Button
		Me.cbROILT = New System.Windows.Forms.CheckBox
		Me.Button113 = New System.Windows.Forms.Button
		Me.cbRCDT = New System.Windows.Forms.CheckBox
		Me.Button112 = New System.Windows.Forms.Button
		Me.cbRCLD = New System.Windows.Forms.CheckBox
		Me.Button114 = New System.Windows.Forms.Button
		Me.cbRT2 = New System.Windows.Forms.CheckBox
		Me.Button115 = New System.Windows.Forms.Button
		Me.cbRT1 = New System.Windows.Forms.CheckBox
		Me.Button116 = New System.Windows.Forms.Button
		Me.cbLUSD = New System.Windows.Forms.CheckBox
		Me.Button117 = New System.Windows.Forms.Button
		Me.cbLDIF = New System.Windows.Forms.CheckBox
		Me.Button118 = New System.Windows.Forms.Button
		Me.cbLRPM = New System.Windows.Forms.CheckBox
		Me.Button119 = New System.Windows.Forms.Button
		Me.cbLMAP = New System.Windows.Forms.CheckBox
		Me.Button120 = New System.Windows.Forms.Button
		Me.cbLFF = New System.Windows.Forms.CheckBox
		Me.Button121 = New System.Windows.Forms.Button
		Me.cbLCDT = New System.Windows.Forms.CheckBox
		Me.Button122 = New System.Windows.Forms.Button
		Me.cbLOILT = New System.Windows.Forms.CheckBox
		Me.Button123 = New System.Windows.Forms.Button
		Me.cbLCLD = New System.Windows.Forms.CheckBox
		Me.Button124 = New System.Windows.Forms.Button
		Me.cbLT2 = New System.Windows.Forms.CheckBox
		Me.Button125 = New System.Windows.Forms.Button
		Me.cbLT1 = New System.Windows.Forms.CheckBox
		Me.Button126 = New System.Windows.Forms.Button
		Me.Panel19 = New System.Windows.Forms.Panel
		Me.nLRPMAxis = New System.Windows.Forms.NumericUpDown
		Me.Panel91 = New System.Windows.Forms.Panel
		Me.nRTRQAxis = New System.Windows.Forms.NumericUpDown
		Me.Label74 = New System.Windows.Forms.Label
		Me.Label75 = New System.Windows.Forms.Label
		Me.Label73 = New System.Windows.Forms.Label
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.btnTRClear = New System.Windows.Forms.Button
		Me.btnTRSel = New System.Windows.Forms.Button
		Me.Panel9 = New System.Windows.Forms.Panel
		Me.rCHTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label4 = New System.Windows.Forms.Label
		Me.Panel10 = New System.Windows.Forms.Panel
		Me.rEGTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label5 = New System.Windows.Forms.Label
		Me.Panel6 = New System.Windows.Forms.Panel
		Me.cbRC9 = New System.Windows.Forms.CheckBox
		Me.cbRE9 = New System.Windows.Forms.CheckBox
		Me.btnRC9 = New System.Windows.Forms.Button
		Me.btnRE9 = New System.Windows.Forms.Button
		Me.cbRC8 = New System.Windows.Forms.CheckBox
		Me.btnRC8 = New System.Windows.Forms.Button
		Me.cbRE8 = New System.Windows.Forms.CheckBox
		Me.btnRE8 = New System.Windows.Forms.Button
		Me.cbRC7 = New System.Windows.Forms.CheckBox
		Me.btnRC7 = New System.Windows.Forms.Button
		Me.cbRE7 = New System.Windows.Forms.CheckBox
		Me.btnRE7 = New System.Windows.Forms.Button
		Me.cbRC6 = New System.Windows.Forms.CheckBox
		Me.Button79 = New System.Windows.Forms.Button
		Me.cbRC5 = New System.Windows.Forms.CheckBox
		Me.Button80 = New System.Windows.Forms.Button
		Me.cbRC4 = New System.Windows.Forms.CheckBox
		Me.Button83 = New System.Windows.Forms.Button
		Me.cbRC3 = New System.Windows.Forms.CheckBox
		Me.Button90 = New System.Windows.Forms.Button
		Me.cbRC2 = New System.Windows.Forms.CheckBox
		Me.Button91 = New System.Windows.Forms.Button
		Me.cbRC1 = New System.Windows.Forms.CheckBox
		Me.Button92 = New System.Windows.Forms.Button
		Me.cbRE6 = New System.Windows.Forms.CheckBox
		Me.Button99 = New System.Windows.Forms.Button
		Me.cbRE5 = New System.Windows.Forms.CheckBox
		Me.Button100 = New System.Windows.Forms.Button
		Me.cbRE4 = New System.Windows.Forms.CheckBox
		Me.Button101 = New System.Windows.Forms.Button
		Me.cbRE3 = New System.Windows.Forms.CheckBox
		Me.Button102 = New System.Windows.Forms.Button
		Me.cbRE2 = New System.Windows.Forms.CheckBox
		Me.Button103 = New System.Windows.Forms.Button
		Me.cbRE1 = New System.Windows.Forms.CheckBox
		Me.Button104 = New System.Windows.Forms.Button
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.btnTLClear = New System.Windows.Forms.Button
		Me.btnTLSel = New System.Windows.Forms.Button
		Me.Panel8 = New System.Windows.Forms.Panel
		Me.lCHTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label3 = New System.Windows.Forms.Label
		Me.Panel7 = New System.Windows.Forms.Panel
		Me.lEGTAxis = New System.Windows.Forms.NumericUpDown
		Me.Label2 = New System.Windows.Forms.Label
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.cbLC9 = New System.Windows.Forms.CheckBox
		Me.cbLE9 = New System.Windows.Forms.CheckBox
		Me.btnLC9 = New System.Windows.Forms.Button
		Me.btnLE9 = New System.Windows.Forms.Button
		Me.cbLC8 = New System.Windows.Forms.CheckBox
		Me.btnLC8 = New System.Windows.Forms.Button
		Me.cbLE8 = New System.Windows.Forms.CheckBox
		Me.btnLE8 = New System.Windows.Forms.Button
		Me.cbLC7 = New System.Windows.Forms.CheckBox
		Me.btnLC7 = New System.Windows.Forms.Button
		Me.cbLE7 = New System.Windows.Forms.CheckBox
		Me.btnLE7 = New System.Windows.Forms.Button
		Me.Button84 = New System.Windows.Forms.Button
		Me.Button85 = New System.Windows.Forms.Button
		Me.Button86 = New System.Windows.Forms.Button
		Me.Button87 = New System.Windows.Forms.Button
		Me.Button88 = New System.Windows.Forms.Button
		Me.Button89 = New System.Windows.Forms.Button
		Me.cbLC6 = New System.Windows.Forms.CheckBox
		Me.cbLC5 = New System.Windows.Forms.CheckBox
		Me.cbLC4 = New System.Windows.Forms.CheckBox
		Me.cbLC3 = New System.Windows.Forms.CheckBox
		Me.cbLC2 = New System.Windows.Forms.CheckBox
		Me.cbLC1 = New System.Windows.Forms.CheckBox
		Me.cbLE6 = New System.Windows.Forms.CheckBox
		Me.Button93 = New System.Windows.Forms.Button
		Me.cbLE5 = New System.Windows.Forms.CheckBox
		Me.Button94 = New System.Windows.Forms.Button
		Me.cbLE4 = New System.Windows.Forms.CheckBox
		Me.Button95 = New System.Windows.Forms.Button
		Me.cbLE3 = New System.Windows.Forms.CheckBox
		Me.Button96 = New System.Windows.Forms.Button
		Me.cbLE2 = New System.Windows.Forms.CheckBox
		Me.Button97 = New System.Windows.Forms.Button
		Me.cbLE1 = New System.Windows.Forms.CheckBox
		Me.Button98 = New System.Windows.Forms.Button
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Panel63 = New System.Windows.Forms.Panel
		Me.Label15 = New System.Windows.Forms.Label
		Me.btnReset4 = New System.Windows.Forms.Button
		Me.txtMin4 = New System.Windows.Forms.TextBox
		Me.Label63 = New System.Windows.Forms.Label
		Me.txtMax4 = New System.Windows.Forms.TextBox
		Me.Label64 = New System.Windows.Forms.Label
		Me.Panel62 = New System.Windows.Forms.Panel
		Me.Label14 = New System.Windows.Forms.Label
		Me.btnReset3 = New System.Windows.Forms.Button
		Me.txtMin3 = New System.Windows.Forms.TextBox
		Me.Label61 = New System.Windows.Forms.Label
		Me.txtMax3 = New System.Windows.Forms.TextBox
		Me.Label62 = New System.Windows.Forms.Label
		Me.Panel61 = New System.Windows.Forms.Panel
		Me.Label7 = New System.Windows.Forms.Label
		Me.btnReset2 = New System.Windows.Forms.Button
		Me.txtMin2 = New System.Windows.Forms.TextBox
		Me.Label59 = New System.Windows.Forms.Label
		Me.txtMax2 = New System.Windows.Forms.TextBox
		Me.Label60 = New System.Windows.Forms.Label
		Me.Panel52 = New System.Windows.Forms.Panel
		Me.Label6 = New System.Windows.Forms.Label
		Me.btnReset1 = New System.Windows.Forms.Button
		Me.txtMin1 = New System.Windows.Forms.TextBox
		Me.Label58 = New System.Windows.Forms.Label
		Me.txtMax1 = New System.Windows.Forms.TextBox
		Me.Label57 = New System.Windows.Forms.Label
		Me.btnOK = New System.Windows.Forms.Button
		Me.Label65 = New System.Windows.Forms.Label
		Me.TabControl1.SuspendLayout()
		Me.tabpage1.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panel3.SuspendLayout()
		CType(Me.sCHTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel4.SuspendLayout()
		CType(Me.sEGTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox2.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel106.SuspendLayout()
		CType(Me.nHYD2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.nHDY1Axis.SuspendLayout()
		CType(Me.nHYD1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel104.SuspendLayout()
		CType(Me.nUSD2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel103.SuspendLayout()
		CType(Me.nFF2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel102.SuspendLayout()
		CType(Me.nRAUXAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel101.SuspendLayout()
		CType(Me.nLAUXAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel100.SuspendLayout()
		CType(Me.nHFQ2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel99.SuspendLayout()
		CType(Me.nHFQ1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel98.SuspendLayout()
		CType(Me.nOFQ2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel97.SuspendLayout()
		CType(Me.nOFQ1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel96.SuspendLayout()
		CType(Me.nVFQ2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel95.SuspendLayout()
		CType(Me.nVFQ1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel53.SuspendLayout()
		CType(Me.nNPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel54.SuspendLayout()
		CType(Me.nNGAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel55.SuspendLayout()
		CType(Me.nITTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel56.SuspendLayout()
		CType(Me.nBAT2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel57.SuspendLayout()
		CType(Me.nBAT1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel58.SuspendLayout()
		CType(Me.nBATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel59.SuspendLayout()
		CType(Me.nRFLAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel60.SuspendLayout()
		CType(Me.nTORQAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel43.SuspendLayout()
		CType(Me.nLFLAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel44.SuspendLayout()
		CType(Me.nAMP1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel45.SuspendLayout()
		CType(Me.nFPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel46.SuspendLayout()
		CType(Me.nDIFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel47.SuspendLayout()
		CType(Me.nMAPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel48.SuspendLayout()
		CType(Me.nRPMAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel49.SuspendLayout()
		CType(Me.nHPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel50.SuspendLayout()
		CType(Me.nFFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel51.SuspendLayout()
		CType(Me.nAMP2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel42.SuspendLayout()
		CType(Me.nUSDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel34.SuspendLayout()
		CType(Me.nOATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel35.SuspendLayout()
		CType(Me.nCDTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel36.SuspendLayout()
		CType(Me.nOILPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel37.SuspendLayout()
		CType(Me.nOILTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel38.SuspendLayout()
		CType(Me.nCLDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel39.SuspendLayout()
		CType(Me.nT2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel40.SuspendLayout()
		CType(Me.nT1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel41.SuspendLayout()
		CType(Me.nIATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox5.SuspendLayout()
		CType(Me.sLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.tLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox8.SuspendLayout()
		Me.Panel11.SuspendLayout()
		Me.Panel94.SuspendLayout()
		CType(Me.nTAMP2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel93.SuspendLayout()
		CType(Me.nAMPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel92.SuspendLayout()
		CType(Me.nTBAT2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel82.SuspendLayout()
		CType(Me.nRHYD2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel90.SuspendLayout()
		CType(Me.nRNGAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel83.SuspendLayout()
		CType(Me.nRHYDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel84.SuspendLayout()
		CType(Me.nRITTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel85.SuspendLayout()
		CType(Me.nRNPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel86.SuspendLayout()
		CType(Me.nRHPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel87.SuspendLayout()
		CType(Me.nRFPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel88.SuspendLayout()
		CType(Me.nRIATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel89.SuspendLayout()
		CType(Me.nROILPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel81.SuspendLayout()
		CType(Me.nRFL3Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel80.SuspendLayout()
		CType(Me.nRFL2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel79.SuspendLayout()
		CType(Me.nTRFLAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel78.SuspendLayout()
		CType(Me.nRFF2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel77.SuspendLayout()
		CType(Me.nLHYD2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel76.SuspendLayout()
		CType(Me.nLHYDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel75.SuspendLayout()
		CType(Me.nLITTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel74.SuspendLayout()
		CType(Me.nLTRQAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel73.SuspendLayout()
		CType(Me.nLNPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel72.SuspendLayout()
		CType(Me.nLNGAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel71.SuspendLayout()
		CType(Me.nLFL3Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel70.SuspendLayout()
		CType(Me.nTLFLAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel69.SuspendLayout()
		CType(Me.nLFF2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel68.SuspendLayout()
		CType(Me.nLFL2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel67.SuspendLayout()
		CType(Me.nLHPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel66.SuspendLayout()
		CType(Me.nLFPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel65.SuspendLayout()
		CType(Me.nLIATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel64.SuspendLayout()
		CType(Me.nLOILPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel28.SuspendLayout()
		CType(Me.nTOATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel29.SuspendLayout()
		CType(Me.nTBATAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel30.SuspendLayout()
		CType(Me.nRUSDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel31.SuspendLayout()
		CType(Me.nRDIFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel32.SuspendLayout()
		CType(Me.nRRPMAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel33.SuspendLayout()
		CType(Me.nRMAPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel20.SuspendLayout()
		CType(Me.nRCDTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel21.SuspendLayout()
		CType(Me.nROILTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel22.SuspendLayout()
		CType(Me.nRCLDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel23.SuspendLayout()
		CType(Me.nRT2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel24.SuspendLayout()
		CType(Me.nRT1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel25.SuspendLayout()
		CType(Me.nLUSDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel26.SuspendLayout()
		CType(Me.nLDIFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel27.SuspendLayout()
		CType(Me.nRFFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel18.SuspendLayout()
		CType(Me.nLMAPAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel17.SuspendLayout()
		CType(Me.nLFFAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel16.SuspendLayout()
		CType(Me.nLCDTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel15.SuspendLayout()
		CType(Me.nLOILTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel14.SuspendLayout()
		CType(Me.nLCLDAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel13.SuspendLayout()
		CType(Me.nLT2Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel12.SuspendLayout()
		CType(Me.nLT1Axis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel19.SuspendLayout()
		CType(Me.nLRPMAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel91.SuspendLayout()
		CType(Me.nRTRQAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox7.SuspendLayout()
		Me.Panel9.SuspendLayout()
		CType(Me.rCHTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel10.SuspendLayout()
		CType(Me.rEGTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel6.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.Panel8.SuspendLayout()
		CType(Me.lCHTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel7.SuspendLayout()
		CType(Me.lEGTAxis, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel5.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.Panel63.SuspendLayout()
		Me.Panel62.SuspendLayout()
		Me.Panel61.SuspendLayout()
		Me.Panel52.SuspendLayout()
		Me.SuspendLayout()
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.tabpage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Location = New System.Drawing.Point(8, 0)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(896, 520)
		Me.TabControl1.TabIndex = 0
		'
		'tabpage1
		'
		Me.tabpage1.Controls.Add(Me.btnSSelAll)
		Me.tabpage1.Controls.Add(Me.btnClrAll)
		Me.tabpage1.Controls.Add(Me.GroupBox3)
		Me.tabpage1.Controls.Add(Me.GroupBox2)
		Me.tabpage1.Controls.Add(Me.GroupBox5)
		Me.tabpage1.Location = New System.Drawing.Point(4, 22)
		Me.tabpage1.Name = "tabpage1"
		Me.tabpage1.Size = New System.Drawing.Size(888, 494)
		Me.tabpage1.TabIndex = 0
		Me.tabpage1.Text = "Single Engine"
		'
		'btnSSelAll
		'
		Me.btnSSelAll.Location = New System.Drawing.Point(464, 464)
		Me.btnSSelAll.Name = "btnSSelAll"
		Me.btnSSelAll.Size = New System.Drawing.Size(60, 20)
		Me.btnSSelAll.TabIndex = 10
		Me.btnSSelAll.Text = "Select All"
		'
		'btnClrAll
		'
		Me.btnClrAll.Location = New System.Drawing.Point(528, 464)
		Me.btnClrAll.Name = "btnClrAll"
		Me.btnClrAll.Size = New System.Drawing.Size(60, 20)
		Me.btnClrAll.TabIndex = 8
		Me.btnClrAll.Text = "Clear All"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.btnSEGTClear)
		Me.GroupBox3.Controls.Add(Me.btnSEGTSel)
		Me.GroupBox3.Controls.Add(Me.Panel1)
		Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(584, 145)
		Me.GroupBox3.TabIndex = 2
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "View EGTs and CHTs "
		'
		'btnSEGTClear
		'
		Me.btnSEGTClear.Location = New System.Drawing.Point(480, 112)
		Me.btnSEGTClear.Name = "btnSEGTClear"
		Me.btnSEGTClear.Size = New System.Drawing.Size(60, 20)
		Me.btnSEGTClear.TabIndex = 2
		Me.btnSEGTClear.Text = "Clear All"
		'
		'btnSEGTSel
		'
		Me.btnSEGTSel.Location = New System.Drawing.Point(480, 88)
		Me.btnSEGTSel.Name = "btnSEGTSel"
		Me.btnSEGTSel.Size = New System.Drawing.Size(60, 20)
		Me.btnSEGTSel.TabIndex = 1
		Me.btnSEGTSel.Text = "Select All"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Panel3)
		Me.Panel1.Controls.Add(Me.Panel4)
		Me.Panel1.Controls.Add(Me.Button36)
		Me.Panel1.Controls.Add(Me.Button35)
		Me.Panel1.Controls.Add(Me.Button34)
		Me.Panel1.Controls.Add(Me.Button33)
		Me.Panel1.Controls.Add(Me.Button32)
		Me.Panel1.Controls.Add(Me.Button31)
		Me.Panel1.Controls.Add(Me.Button30)
		Me.Panel1.Controls.Add(Me.Button29)
		Me.Panel1.Controls.Add(Me.Button28)
		Me.Panel1.Controls.Add(Me.cbC9)
		Me.Panel1.Controls.Add(Me.cbC8)
		Me.Panel1.Controls.Add(Me.cbC7)
		Me.Panel1.Controls.Add(Me.cbC6)
		Me.Panel1.Controls.Add(Me.cbC5)
		Me.Panel1.Controls.Add(Me.cbC4)
		Me.Panel1.Controls.Add(Me.cbC3)
		Me.Panel1.Controls.Add(Me.cbC2)
		Me.Panel1.Controls.Add(Me.cbC1)
		Me.Panel1.Controls.Add(Me.cbE9)
		Me.Panel1.Controls.Add(Me.Button27)
		Me.Panel1.Controls.Add(Me.cbE8)
		Me.Panel1.Controls.Add(Me.Button26)
		Me.Panel1.Controls.Add(Me.cbE7)
		Me.Panel1.Controls.Add(Me.Button25)
		Me.Panel1.Controls.Add(Me.cbE6)
		Me.Panel1.Controls.Add(Me.Button24)
		Me.Panel1.Controls.Add(Me.cbE5)
		Me.Panel1.Controls.Add(Me.Button23)
		Me.Panel1.Controls.Add(Me.cbE4)
		Me.Panel1.Controls.Add(Me.Button22)
		Me.Panel1.Controls.Add(Me.cbE3)
		Me.Panel1.Controls.Add(Me.Button21)
		Me.Panel1.Controls.Add(Me.cbE2)
		Me.Panel1.Controls.Add(Me.Button20)
		Me.Panel1.Controls.Add(Me.cbE1)
		Me.Panel1.Controls.Add(Me.Button19)
		Me.Panel1.Location = New System.Drawing.Point(40, 16)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(408, 124)
		Me.Panel1.TabIndex = 0
		'
		'Panel3
		'
		Me.Panel3.Controls.Add(Me.sCHTAxis)
		Me.Panel3.Controls.Add(Me.Label28)
		Me.Panel3.Location = New System.Drawing.Point(320, 72)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(64, 48)
		Me.Panel3.TabIndex = 48
		'
		'sCHTAxis
		'
		Me.sCHTAxis.Location = New System.Drawing.Point(8, 24)
		Me.sCHTAxis.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
		Me.sCHTAxis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.sCHTAxis.Name = "sCHTAxis"
		Me.sCHTAxis.Size = New System.Drawing.Size(48, 20)
		Me.sCHTAxis.TabIndex = 1
		Me.sCHTAxis.Value = New Decimal(New Integer() {2, 0, 0, 0})
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(4, 4)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(60, 16)
		Me.Label28.TabIndex = 0
		Me.Label28.Text = "CHT-Axis:"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
		InitializeComponentPart7()
		InitializeComponentPart8()
		InitializeComponentPart9()
	End Sub
End Class
End Namespace
