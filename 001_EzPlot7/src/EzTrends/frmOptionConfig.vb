' Declares the controls and working state of an options form in the EzTrends namespace. The
' controls are panels, NumericUpDown inputs whose names end in Axis, labels, a large set of check
' boxes and several buttons, all as Friend WithEvents fields, so handlers can bind to them with
' Handles clauses and any code in the same assembly can reach them. Next to the controls sit
' ArrayList collections for buttons, check boxes and axis inputs, a line width, two TraceCfg
' arrays and an AxisMaxMin array, which every member of the class shares. Because the class is
' Partial, all of these fields are visible to every other part of frmOptionConfig.
Namespace EzTrends
Partial Public Class frmOptionConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each NumericUpDown ending in Axis is declared beside a Panel. Because the fields are
    ''' WithEvents, assigning a new control to any of them moves Handles-bound handlers off the old
    ''' instance and onto the new one. Replacing a control this way does not lose its event wiring.
    ''' </summary>
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents nRFFAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Two NumericUpDown fields follow Panel28 with no panel of their own between them. A field's
    ''' place in this list therefore does not tell which panel holds the control.
    ''' </summary>
    Friend WithEvents nTOATAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents nTBATAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents nRUSDAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents nRDIFAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents nRRPMAxis As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents nRMAPAxis As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Panel3 and Panel4 each pair with a Label rather than a NumericUpDown, so they hold no
    ''' numeric axis input of their own.
    ''' </summary>
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here the controls follow a repeating Panel, NumericUpDown, Label pattern. Matching a
    ''' label to its input means following that order, because the label numbers and panel numbers
    ''' do not line up.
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
    ''' <summary>
    ''' Each check box is its own field with no array behind it. Code that must treat them as a
    ''' group has to list them by name or gather them into a collection such as chkboxArr.
    ''' </summary>
    Friend WithEvents cbC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbTORQ As System.Windows.Forms.CheckBox
    Friend WithEvents cbNP As System.Windows.Forms.CheckBox
    Friend WithEvents cbNG As System.Windows.Forms.CheckBox
    Friend WithEvents cbITT As System.Windows.Forms.CheckBox
    Friend WithEvents cbBAT2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBAT1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBAT As System.Windows.Forms.CheckBox
    Friend WithEvents cbRFL As System.Windows.Forms.CheckBox
    Friend WithEvents cbLFL As System.Windows.Forms.CheckBox
    Friend WithEvents cbAMP2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbAMP1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbDIF As System.Windows.Forms.CheckBox
    Friend WithEvents cbFP As System.Windows.Forms.CheckBox
    Friend WithEvents cbMAP As System.Windows.Forms.CheckBox
    Friend WithEvents cbRPM As System.Windows.Forms.CheckBox
    Friend WithEvents cbHP As System.Windows.Forms.CheckBox
    Friend WithEvents cbFF As System.Windows.Forms.CheckBox
    Friend WithEvents cbUSD As System.Windows.Forms.CheckBox
    Friend WithEvents cbIAT As System.Windows.Forms.CheckBox
    Friend WithEvents cbOAT As System.Windows.Forms.CheckBox
    Friend WithEvents cbCDT As System.Windows.Forms.CheckBox
    Friend WithEvents cbOILP As System.Windows.Forms.CheckBox
    Friend WithEvents cbOILT As System.Windows.Forms.CheckBox
    Friend WithEvents cbCLD As System.Windows.Forms.CheckBox
    Friend WithEvents cbT2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbT1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbE1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These buttons hold no state of their own. Whatever they do comes only from handlers attached
    ''' through their WithEvents declarations.
    ''' </summary>
    Friend WithEvents btnSEGTClear As System.Windows.Forms.Button
    Friend WithEvents btnSOClear As System.Windows.Forms.Button
    Friend WithEvents btnSSelAll As System.Windows.Forms.Button
    Friend WithEvents btnTLClear As System.Windows.Forms.Button
    Friend WithEvents btnTRClear As System.Windows.Forms.Button
    Friend WithEvents btnTOClear As System.Windows.Forms.Button
    Friend WithEvents btnTSelAll As System.Windows.Forms.Button
    ''' <summary>
    ''' Button45 and Button46 are each declared next to a check box, cbMARK and cbTMARK
    ''' respectively.
    ''' </summary>
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents cbMARK As System.Windows.Forms.CheckBox
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents cbTMARK As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The L and R buttons and check boxes come in E and C groups numbered 7 to 9. The declaration
    ''' order is not strictly button then check box for every number.
    ''' </summary>
    Friend WithEvents btnLE7 As System.Windows.Forms.Button
    Friend WithEvents cbLE7 As System.Windows.Forms.CheckBox
    Friend WithEvents btnLC7 As System.Windows.Forms.Button
    Friend WithEvents cbLC7 As System.Windows.Forms.CheckBox
    Friend WithEvents btnLE8 As System.Windows.Forms.Button
    Friend WithEvents cbLE8 As System.Windows.Forms.CheckBox
    Friend WithEvents btnLC8 As System.Windows.Forms.Button
    Friend WithEvents cbLC8 As System.Windows.Forms.CheckBox
    Friend WithEvents btnLE9 As System.Windows.Forms.Button
    Friend WithEvents btnLC9 As System.Windows.Forms.Button
    Friend WithEvents cbLE9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbLC9 As System.Windows.Forms.CheckBox
    Friend WithEvents btnRE7 As System.Windows.Forms.Button
    Friend WithEvents cbRE7 As System.Windows.Forms.CheckBox
    Friend WithEvents btnRC7 As System.Windows.Forms.Button
    Friend WithEvents cbRC7 As System.Windows.Forms.CheckBox
    Friend WithEvents btnRE8 As System.Windows.Forms.Button
    Friend WithEvents cbRE8 As System.Windows.Forms.CheckBox
    Friend WithEvents btnRC8 As System.Windows.Forms.Button
    Friend WithEvents cbRC8 As System.Windows.Forms.CheckBox
    Friend WithEvents btnRE9 As System.Windows.Forms.Button
    Friend WithEvents btnRC9 As System.Windows.Forms.Button
    Friend WithEvents cbRC9 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A Const declared in a class without an access modifier is Private. Its value is fixed when
    ''' the code is compiled, so it cannot change while the program runs.
    ''' </summary>
    Const NUM_AXIS As Integer = 4   ' Total available support Y-axis

    ''' <summary>
    ''' None of these ArrayList fields are created with New. Each stays Nothing until some member
    ''' assigns it, and using one before then throws a NullReferenceException. ArrayList stores its
    ''' items as Object, so an item read back must be cast to Button, CheckBox or NumericUpDown
    ''' before its members can be used.
    ''' </summary>
    Private btnArr As ArrayList
    Private chkboxArr As ArrayList
    Private axisArr As ArrayList
    ''' <summary>
    ''' The L and R suffixed lists are declared alongside axisArr as separate collections, so the
    ''' same control can be placed in more than one of them.
    ''' </summary>
    Private axisArrL As ArrayList
    Private axisArrR As ArrayList
    ''' <summary>
    ''' Being a Public Integer field with no initializer, it reads 0 until it is assigned. Code
    ''' outside the form can read or set it directly, with no property to check the value.
    ''' </summary>
    Public line_width As Integer
    ''' <summary>
    ''' Declared with empty parentheses, this array has no bounds and is Nothing until it is given
    ''' an instance or sized with ReDim. Indexing it before then throws an exception.
    ''' </summary>
    Public S_TraceCfg() As TraceCfg
    ''' <summary>
    ''' This follows the same rules as S_TraceCfg: it is Public, unbounded and Nothing until
    ''' assigned. The two arrays are separate fields, so sizing or replacing one leaves the other
    ''' unchanged.
    ''' </summary>
    Public T_TraceCfg() As TraceCfg
    ''' <summary>
    ''' This AxisMaxMin array is also declared without bounds and is Nothing until it is assigned or
    ''' sized with ReDim. Being Public, its contents can be changed from outside the form at any
    ''' time.
    ''' </summary>
    Public Axis() As AxisMaxMin
End Class

End Namespace
