' Declares a partial form's buttons, check boxes, group boxes, panels and labels as Friend
' WithEvents fields. Each field holds Nothing until a control is assigned to it. Because the
' fields are WithEvents, a method of the class that names one in a Handles clause is wired to the
' events of the control the field currently holds, and assigning a new control moves that wiring
' to it. Option Strict Off allows implicit narrowing conversions and late binding in this file.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System
Imports vb = Microsoft.VisualBasic
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Friend scope lets any code in the same assembly reach these controls directly, not just the
	''' form itself.
	''' </summary>
	Friend WithEvents Button84 As System.Windows.Forms.Button
	Friend WithEvents Button85 As System.Windows.Forms.Button
	Friend WithEvents Button86 As System.Windows.Forms.Button
	Friend WithEvents Button87 As System.Windows.Forms.Button
	Friend WithEvents Button88 As System.Windows.Forms.Button
	Friend WithEvents Button89 As System.Windows.Forms.Button
	''' <summary>
	''' Check boxes come in runs numbered one to six, declared from six down to one. The order of
	''' field declarations has no effect on tab order or on-screen layout.
	''' </summary>
	Friend WithEvents cbLC6 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLC5 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLC4 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLC3 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLC2 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLC1 As System.Windows.Forms.CheckBox
	Friend WithEvents cbLE6 As System.Windows.Forms.CheckBox
	''' <summary>
	''' From here on, most check boxes are declared alongside a button. That pairing exists only in
	''' the declarations and does not link the two controls.
	''' </summary>
	Friend WithEvents Button93 As System.Windows.Forms.Button
	Friend WithEvents cbLE5 As System.Windows.Forms.CheckBox
	Friend WithEvents Button94 As System.Windows.Forms.Button
	Friend WithEvents cbLE4 As System.Windows.Forms.CheckBox
	Friend WithEvents Button95 As System.Windows.Forms.Button
	Friend WithEvents cbLE3 As System.Windows.Forms.CheckBox
	Friend WithEvents Button96 As System.Windows.Forms.Button
	Friend WithEvents cbLE2 As System.Windows.Forms.CheckBox
	Friend WithEvents Button97 As System.Windows.Forms.Button
	Friend WithEvents cbLE1 As System.Windows.Forms.CheckBox
	Friend WithEvents Button98 As System.Windows.Forms.Button
	''' <summary>
	''' A group box or panel contains a control only once that control is added to its Controls
	''' collection. Declaring one field next to another does not make it a child.
	''' </summary>
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel6 As System.Windows.Forms.Panel
	''' <summary>
	''' The cbRC and cbRE runs follow the same six-to-one pattern as cbLC and cbLE. The button
	''' numbers beside them are not consecutive, so the names do not show where a control belongs.
	''' </summary>
	Friend WithEvents cbRC6 As System.Windows.Forms.CheckBox
	Friend WithEvents Button79 As System.Windows.Forms.Button
	Friend WithEvents cbRC5 As System.Windows.Forms.CheckBox
	Friend WithEvents Button80 As System.Windows.Forms.Button
	Friend WithEvents cbRC4 As System.Windows.Forms.CheckBox
	Friend WithEvents Button83 As System.Windows.Forms.Button
	Friend WithEvents cbRC3 As System.Windows.Forms.CheckBox
	Friend WithEvents Button90 As System.Windows.Forms.Button
	Friend WithEvents cbRC2 As System.Windows.Forms.CheckBox
	Friend WithEvents Button91 As System.Windows.Forms.Button
	Friend WithEvents cbRC1 As System.Windows.Forms.CheckBox
	Friend WithEvents Button92 As System.Windows.Forms.Button
	Friend WithEvents cbRE6 As System.Windows.Forms.CheckBox
	Friend WithEvents Button99 As System.Windows.Forms.Button
	Friend WithEvents cbRE5 As System.Windows.Forms.CheckBox
	Friend WithEvents Button100 As System.Windows.Forms.Button
	Friend WithEvents cbRE4 As System.Windows.Forms.CheckBox
	Friend WithEvents Button101 As System.Windows.Forms.Button
	Friend WithEvents cbRE3 As System.Windows.Forms.CheckBox
	Friend WithEvents Button102 As System.Windows.Forms.Button
	Friend WithEvents cbRE2 As System.Windows.Forms.CheckBox
	Friend WithEvents Button103 As System.Windows.Forms.Button
	Friend WithEvents cbRE1 As System.Windows.Forms.CheckBox
	Friend WithEvents Button104 As System.Windows.Forms.Button
	''' <summary>
	''' Each of these panels is declared together with one label.
	''' </summary>
	Friend WithEvents Panel7 As System.Windows.Forms.Panel
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Panel8 As System.Windows.Forms.Panel
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Panel9 As System.Windows.Forms.Panel
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Panel10 As System.Windows.Forms.Panel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	''' <summary>
	''' The last group starts here: four named check boxes, each declared with a button except the
	''' final one.
	''' </summary>
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel11 As System.Windows.Forms.Panel
	Friend WithEvents cbTOAT As System.Windows.Forms.CheckBox
	Friend WithEvents Button105 As System.Windows.Forms.Button
	Friend WithEvents cbTBAT As System.Windows.Forms.CheckBox
	Friend WithEvents Button106 As System.Windows.Forms.Button
	Friend WithEvents cbRDIF As System.Windows.Forms.CheckBox
	Friend WithEvents Button108 As System.Windows.Forms.Button
	Friend WithEvents cbRRPM As System.Windows.Forms.CheckBox
End Class
End Namespace
