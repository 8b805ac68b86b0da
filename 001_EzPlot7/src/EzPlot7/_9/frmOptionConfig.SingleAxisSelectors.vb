' Holds references, as fields of the partial frmOptionConfig class, to a set of panels,
' NumericUpDown boxes whose names end in Axis, and labels. These lines create, place and configure
' no controls, so each field is Nothing until it is assigned, and reading a property such as Value
' before that throws NullReferenceException. Because each field is WithEvents, a Handles clause in
' any part of the class can bind to its events, and assigning a new control to the field moves
' those handlers from the old control to the new one. Friend makes every field reachable from the
' whole assembly, not only from this form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace EzPlot7._9
Partial Public Class frmOptionConfig
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Panel32 and Panel33 each come with a NumericUpDown but no Label field, unlike the Panel,
	''' NumericUpDown, Label triples declared from Panel34 onward.
	''' </summary>
	Friend WithEvents Panel32 As System.Windows.Forms.Panel
	''' <summary>
	''' A NumericUpDown keeps its Value as a Decimal between Minimum and Maximum, which default to 0
	''' and 100, and setting Value outside that range throws ArgumentOutOfRangeException, so any
	''' stored setting loaded into these boxes must fit the configured range first.
	''' </summary>
	Friend WithEvents nRRPMAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Panel33 As System.Windows.Forms.Panel
	Friend WithEvents nRMAPAxis As System.Windows.Forms.NumericUpDown
	''' <summary>
	''' Panel3 and Panel4 are paired with Label28 and Label29 and have no NumericUpDown of their
	''' own.
	''' </summary>
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Panel4 As System.Windows.Forms.Panel
	Friend WithEvents Label29 As System.Windows.Forms.Label
	''' <summary>
	''' Each group from here is a Panel, then an n...Axis NumericUpDown, then a Label; that order
	''' only aids reading, since declaration order has no effect on layout or tab order.
	''' </summary>
	Friend WithEvents Panel34 As System.Windows.Forms.Panel
	Friend WithEvents nOATAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Panel35 As System.Windows.Forms.Panel
	Friend WithEvents nCDTAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Panel36 As System.Windows.Forms.Panel
	Friend WithEvents nOILPAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Panel37 As System.Windows.Forms.Panel
	Friend WithEvents nOILTAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Panel38 As System.Windows.Forms.Panel
	Friend WithEvents nCLDAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents Panel39 As System.Windows.Forms.Panel
	Friend WithEvents nT2Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents Panel40 As System.Windows.Forms.Panel
	Friend WithEvents nT1Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Panel41 As System.Windows.Forms.Panel
	Friend WithEvents nIATAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents Panel42 As System.Windows.Forms.Panel
	Friend WithEvents nUSDAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Panel43 As System.Windows.Forms.Panel
	Friend WithEvents nLFLAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Panel44 As System.Windows.Forms.Panel
	''' <summary>
	''' nAMP1Axis and nAMP2Axis are separate controls with separate Values, so changing one leaves
	''' the other as it was.
	''' </summary>
	Friend WithEvents nAMP1Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Panel45 As System.Windows.Forms.Panel
	Friend WithEvents nFPAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Panel46 As System.Windows.Forms.Panel
	Friend WithEvents nDIFAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Panel47 As System.Windows.Forms.Panel
	Friend WithEvents nMAPAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Panel48 As System.Windows.Forms.Panel
	Friend WithEvents nRPMAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents Panel49 As System.Windows.Forms.Panel
	Friend WithEvents nHPAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Panel50 As System.Windows.Forms.Panel
	Friend WithEvents nFFAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Panel51 As System.Windows.Forms.Panel
	Friend WithEvents nAMP2Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents Panel53 As System.Windows.Forms.Panel
	Friend WithEvents nNPAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents Panel54 As System.Windows.Forms.Panel
	Friend WithEvents nNGAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Panel55 As System.Windows.Forms.Panel
	Friend WithEvents nITTAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents Panel56 As System.Windows.Forms.Panel
	''' <summary>
	''' nBAT2Axis, nBAT1Axis and nBATAxis are three distinct fields; their similar names share no
	''' state between them.
	''' </summary>
	Friend WithEvents nBAT2Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Panel57 As System.Windows.Forms.Panel
	Friend WithEvents nBAT1Axis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Panel58 As System.Windows.Forms.Panel
	Friend WithEvents nBATAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label54 As System.Windows.Forms.Label
	''' <summary>
	''' Panel59, nRFLAxis and Label55 form the last group in this part of the class.
	''' </summary>
	Friend WithEvents Panel59 As System.Windows.Forms.Panel
	Friend WithEvents nRFLAxis As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label55 As System.Windows.Forms.Label
End Class
End Namespace
