Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports GALDALOR.Instruments

Namespace EzPlot7._9
Partial Public Class TwinSim
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region 'Windows Form Designer generated code
End Class
End Namespace
