Option Strict Off
Option Explicit On

Namespace EzPlot7._9
Partial Class TwinSim
	Inherits System.Windows.Forms.Form

	Private actionArr As ArrayList
	Private modeArr As ArrayList
	Private LdotArr As ArrayList
	Private RdotArr As ArrayList
	Private step_idx As Integer
	Public rec_idx As Long = 0
	Public total_rec As Long
	Private egt_step As Integer
	Private cht_step As Integer
	Private cyl_num As Integer
	Private LEGT_NRM(6) As Integer
	Private REGT_NRM(6) As Integer
	Private Const EGT_MAX As Integer = 1650
	Private Const EGT_MIN As Integer = 800
	Private Const CHT_MAX As Integer = 650
	Private Const CHT_MIN As Integer = 250
	Private Const BAR_NUM As Integer = 19

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
	Friend WithEvents lblSpeed As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents lblMode As System.Windows.Forms.Label
	Friend WithEvents lblL As System.Windows.Forms.Label
	Friend WithEvents lblR As System.Windows.Forms.Label
	Friend WithEvents plLeft As System.Windows.Forms.Panel
	Friend WithEvents plRight As System.Windows.Forms.Panel
	Friend WithEvents LCyl7 As System.Windows.Forms.Label
	Friend WithEvents LCyl6 As System.Windows.Forms.Label
	Friend WithEvents LCyl5 As System.Windows.Forms.Label
	Friend WithEvents LCyl4 As System.Windows.Forms.Label
	Friend WithEvents LCyl3 As System.Windows.Forms.Label
	Friend WithEvents LCyl2 As System.Windows.Forms.Label
	Friend WithEvents LCyl1 As System.Windows.Forms.Label
	Friend WithEvents Ldot6 As System.Windows.Forms.Label
	Friend WithEvents Ldot5 As System.Windows.Forms.Label
	Friend WithEvents Ldot4 As System.Windows.Forms.Label
	Friend WithEvents Ldot3 As System.Windows.Forms.Label
	Friend WithEvents LDot2 As System.Windows.Forms.Label
	Friend WithEvents Ldot1 As System.Windows.Forms.Label
	Friend WithEvents Ldot7 As System.Windows.Forms.Label
	Friend WithEvents RCyl7 As System.Windows.Forms.Label
	Friend WithEvents RCyl6 As System.Windows.Forms.Label
	Friend WithEvents RCyl5 As System.Windows.Forms.Label
	Friend WithEvents RCyl4 As System.Windows.Forms.Label
	Friend WithEvents RCyl3 As System.Windows.Forms.Label
	Friend WithEvents RCyl2 As System.Windows.Forms.Label
	Friend WithEvents RCyl1 As System.Windows.Forms.Label
	Friend WithEvents Rdot6 As System.Windows.Forms.Label
	Friend WithEvents Rdot5 As System.Windows.Forms.Label
	Friend WithEvents Rdot4 As System.Windows.Forms.Label
	Friend WithEvents Rdot3 As System.Windows.Forms.Label
	Friend WithEvents Rdot2 As System.Windows.Forms.Label
	Friend WithEvents Rdot1 As System.Windows.Forms.Label
	Friend WithEvents Rdot7 As System.Windows.Forms.Label
	Friend WithEvents lblEGT As System.Windows.Forms.Label
	Friend WithEvents lblCHT As System.Windows.Forms.Label
	Friend WithEvents LEGT As System.Windows.Forms.TextBox
	Friend WithEvents LCHT As System.Windows.Forms.TextBox
	Friend WithEvents RCHT As System.Windows.Forms.TextBox
	Friend WithEvents REGT As System.Windows.Forms.TextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents plLRMode As System.Windows.Forms.Panel
	Friend WithEvents plRdot As System.Windows.Forms.Panel
	Friend WithEvents plRCyl As System.Windows.Forms.Panel
	Friend WithEvents RLed7 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed6 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed5 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed4 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed3 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed2 As GALDALOR.Instruments.LED.LED
	Friend WithEvents RLed1 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed7 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed6 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed5 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed4 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed3 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed2 As GALDALOR.Instruments.LED.LED
	Friend WithEvents LLed1 As GALDALOR.Instruments.LED.LED
	Friend WithEvents gpSpeed As System.Windows.Forms.GroupBox
	Friend WithEvents gpAction As System.Windows.Forms.GroupBox
	Friend WithEvents gpMode As System.Windows.Forms.GroupBox
	Friend WithEvents btnBackward As System.Windows.Forms.Button
	Friend WithEvents btnForward As System.Windows.Forms.Button
	Friend WithEvents chkRun As System.Windows.Forms.CheckBox
	Friend WithEvents btStop As System.Windows.Forms.Button
	Friend WithEvents btP As System.Windows.Forms.Button
	Friend WithEvents btNRM As System.Windows.Forms.Button
	Friend WithEvents plLDot As System.Windows.Forms.Panel
	Friend WithEvents plLCyl As System.Windows.Forms.Panel
	Friend WithEvents ImageCollection1 As GALDALOR.Instruments.Common.ImageCollection
#End Region 
End Class
End Namespace
