Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml.Serialization

Namespace EzTrends
''' <summary>
''' The program's settings store: EZP.Prefs holds every preference, EZP.Save writes it to
''' Preferences.xml beside the exe and EZP.Load reads it back. The file is read on first use of
''' EZP; without a file every preference keeps the default below (the Config Option dialog's
''' designed values).
''' </summary>
Public Module EZP
    ''' <summary>
    ''' Prefs is filled the first time anything touches EZP. If there is no file, the values come
    ''' from the field initializers in Preferences. If the file cannot be read, that first access
    ''' fails.
    ''' </summary>
    Public Prefs As Preferences = ReadFile()

    ''' <summary>
    ''' The path is rebuilt from the startup folder on each call. Load and Save therefore always use
    ''' the same file beside the exe, whatever the current directory is.
    ''' </summary>
    Private Function FileName() As String
        Return Path.Combine(Application.StartupPath, "Preferences.xml")
    End Function

    ''' <summary>
    ''' XmlSerializer first builds a new Preferences and then sets only the elements the file
    ''' contains. A field missing from an older file keeps its initializer default.
    ''' </summary>
    Private Function ReadFile() As Preferences
        If Not File.Exists(FileName()) Then Return New Preferences
        ' Using closes the reader even when Deserialize throws.
        Using r As New StreamReader(FileName())
            Return CType(New XmlSerializer(GetType(Preferences)).Deserialize(r), Preferences)
        End Using
    End Function

    ''' <summary>
    ''' Load replaces Prefs with a new object. Code still holding the old Preferences instance will
    ''' not see the reloaded values.
    ''' </summary>
    Public Sub Load()
        Prefs = ReadFile()
    End Sub

    ''' <summary>
    ''' StreamWriter creates or overwrites the file, and every public field of Prefs is written. A
    ''' startup folder that cannot be written makes this throw, and nothing here catches it.
    ''' </summary>
    Public Sub Save()
        Using w As New StreamWriter(FileName())
            Dim ser As New XmlSerializer(GetType(Preferences))
            ser.Serialize(w, Prefs)
        End Using
    End Sub
End Module

''' <summary>
''' One public field per preference (the option dialog passes them ByRef).
''' </summary>
Public Class Preferences
    ' Start-up
    Public InitialRun As Boolean = True
    ''' <summary>
    ''' These start False because they have no initializer.
    ''' </summary>
    Public notShowSplash, notShowReadMe, AutoUpdate As Boolean
    ' Export folder, download port
    Public ExportDir As String = ""
    ''' <summary>
    ''' Port and baud rate are used only when nothing has been saved yet.
    ''' </summary>
    Public ComPort As String = "COM1"
    Public BaudRate As Integer = 19200
    ' Lean-find report customer fields (single, left and right engine)
    Public LF_ACType, LF_Engine, LF_Gross, LF_Name, LF_Phone, LF_TailNo As String
    ''' <summary>
    ''' String fields without an initializer stay Nothing. XmlSerializer leaves null strings out of
    ''' the file, so they are Nothing again after a reload.
    ''' </summary>
    Public LF_ACType_L, LF_Engine_L, LF_Gross_L, LF_Name_L, LF_Phone_L, LF_TailNo_L As String
    Public LF_ACType_R, LF_Engine_R, LF_Gross_R, LF_Name_R, LF_Phone_R, LF_TailNo_R As String
    ' Single engine graph: traces shown
    Public cbE1, cbE2, cbE3, cbE4, cbE5, cbE6, cbE7, cbE8, cbE9, cbC1 As Boolean
    ''' <summary>
    ''' Every trace flag defaults to False.
    ''' </summary>
    Public cbC2, cbC3, cbC4, cbC5, cbC6, cbC7, cbC8, cbC9, cbT1, cbT2 As Boolean
    Public cbCLD, cbOILT, cbOILP, cbCDT, cbOAT, cbIAT, cbUSD, cbFF, cbHP, cbRPM As Boolean
    Public cbMAP, cbDIF, cbFP, cbAMP1, cbAMP2, cbLFL, cbRFL, cbBAT, cbBAT1, cbBAT2 As Boolean
    Public cbITT, cbNG, cbNP, cbTORQ, cbVFQ1, cbVFQ2, cbOFQ1, cbOFQ2, cbHFQ1, cbHFQ2 As Boolean
    Public cbLAUX, cbRAUX, cbMARK As Boolean
    ' Single engine graph: axis of each trace, line width
    Public nT1Axis As Integer = 1, nT2Axis As Integer = 2, nCLDAxis As Integer = 3, nOILTAxis As Integer = 2, nOILPAxis As Integer = 3
    ''' <summary>
    ''' All axis defaults lie between 1 and 4, the range of the dialog's axis spinners. Assigning a
    ''' NumericUpDown a value outside its range throws, so stored values must stay within 1 to 4.
    ''' </summary>
    Public nCDTAxis As Integer = 2, nOATAxis As Integer = 3, nIATAxis As Integer = 2, nUSDAxis As Integer = 3, nFFAxis As Integer = 4
    Public nHPAxis As Integer = 3, nRPMAxis As Integer = 1, nMAPAxis As Integer = 4, nDIFAxis As Integer = 2, nFPAxis As Integer = 4
    Public nAMP1Axis As Integer = 3, nAMP2Axis As Integer = 3, nLFLAxis As Integer = 3, nRFLAxis As Integer = 3, nBATAxis As Integer = 4
    Public nBAT1Axis As Integer = 4, nBAT2Axis As Integer = 4, nITTAxis As Integer = 1, nNGAxis As Integer = 4, nNPAxis As Integer = 1
    Public nTORQAxis As Integer = 4, nVFQ1Axis As Integer = 3, nVFQ2Axis As Integer = 3, nOFQ1Axis As Integer = 3, nOFQ2Axis As Integer = 3
    Public nHFQ1Axis As Integer = 3, nHFQ2Axis As Integer = 3, nLAUXAxis As Integer = 3, nRAUXAxis As Integer = 3, sEGTAxis As Integer = 1
    ''' <summary>
    ''' Both line widths default to 1.
    ''' </summary>
    Public sCHTAxis As Integer = 2, SLineThickness As Integer = 1
    ' Twin engine graph: traces shown
    Public cbLE1, cbLE2, cbLE3, cbLE4, cbLE5, cbLE6, cbLC1, cbLC2, cbLC3, cbLC4 As Boolean
    Public cbLC5, cbLC6, cbLT1, cbLT2, cbLCLD, cbLOILT, cbLCDT, cbLFF, cbLMAP, cbLRPM As Boolean
    Public cbLDIF, cbLUSD, cbRE1, cbRE2, cbRE3, cbRE4, cbRE5, cbRE6, cbRC1, cbRC2 As Boolean
    Public cbRC3, cbRC4, cbRC5, cbRC6, cbRT1, cbRT2, cbRCLD, cbROILT, cbRCDT, cbRFF As Boolean
    Public cbRMAP, cbRRPM, cbRDIF, cbRUSD, cbTBAT, cbTOAT, cbTMARK, cbLE7, cbLE8, cbLE9 As Boolean
    Public cbLC7, cbLC8, cbLC9, cbLFF2, cbTLFL, cbLFL2, cbLFL3, cbLOILP, cbLIAT, cbLFP As Boolean
    Public cbLHP, cbLNG, cbLNP, cbLTRQ, cbLITT, cbLHYD, cbLHYD2, cbRE7, cbRE8, cbRE9 As Boolean
    Public cbRC7, cbRC8, cbRC9, cbRFF2, cbTRFL, cbRFL2, cbRFL3, cbROILP, cbRIAT, cbRFP As Boolean
    Public cbRHP, cbRNG, cbRNP, cbRTRQ, cbRITT, cbRHYD, cbRHYD2, cbTBAT2, cbAMP, cbTAMP2 As Boolean
    ' Twin engine graph: axis of each trace, line width
    Public nLT1Axis As Integer = 1, nLT2Axis As Integer = 1, nLCLDAxis As Integer = 3, nLOILTAxis As Integer = 2, nLCDTAxis As Integer = 3
    Public nLFFAxis As Integer = 4, nLMAPAxis As Integer = 4, nLRPMAxis As Integer = 1, nLDIFAxis As Integer = 3, nLUSDAxis As Integer = 3
    Public nRT1Axis As Integer = 1, nRT2Axis As Integer = 1, nRCLDAxis As Integer = 3, nROILTAxis As Integer = 2, nRCDTAxis As Integer = 3
    Public nRFFAxis As Integer = 4, nRMAPAxis As Integer = 4, nRRPMAxis As Integer = 1, nRDIFAxis As Integer = 3, nRUSDAxis As Integer = 3
    Public nTBATAxis As Integer = 4, nTOATAxis As Integer = 3, nLFF2Axis As Integer = 4, nTLFLAxis As Integer = 3, nLFL2Axis As Integer = 3
    Public nLFL3Axis As Integer = 3, nLOILPAxis As Integer = 3, nLIATAxis As Integer = 3, nLFPAxis As Integer = 3, nLHPAxis As Integer = 3
    Public nLNGAxis As Integer = 4, nLNPAxis As Integer = 1, nLTRQAxis As Integer = 4, nLITTAxis As Integer = 1, nLHYDAxis As Integer = 3
    Public nLHYD2Axis As Integer = 3, nRFF2Axis As Integer = 4, nTRFLAxis As Integer = 3, nRFL2Axis As Integer = 3, nRFL3Axis As Integer = 3
    Public nROILPAxis As Integer = 4, nRIATAxis As Integer = 3, nRFPAxis As Integer = 4, nRHPAxis As Integer = 3, nRNGAxis As Integer = 4
    Public nRNPAxis As Integer = 1, nRTRQAxis As Integer = 4, nRITTAxis As Integer = 1, nRHYDAxis As Integer = 3, nRHYD2Axis As Integer = 3
    Public nTBAT2Axis As Integer = 3, nAMPAxis As Integer = 3, nTAMP2Axis As Integer = 3, lEGTAxis As Integer = 1, lCHTAxis As Integer = 2
    Public rEGTAxis As Integer = 1, rCHTAxis As Integer = 2, TLineThickness As Integer = 1
    ' Y-axis limits (text of the option dialog's boxes)
    Public txtMax1 As String = "2700", txtMin1 As String = "500", txtMax2 As String = "800", txtMin2 As String = "500"
    ''' <summary>
    ''' The limits are kept as the boxes' text, not as numbers. Any code using them as numbers must
    ''' parse them, and a hand-edited file may hold text that does not parse.
    ''' </summary>
    Public txtMax3 As String = "100", txtMin3 As String = "0", txtMax4 As String = "50.0", txtMin4 As String = "0"
End Class
End Namespace
