' Holds program-wide state shared by the forms as public module fields: folder paths, flight and
' engine details, selection flags and per-flight arrays. The title arrays give column labels for
' single-engine and twin-engine data. The S_IDX and T_IDX enums number those same labels in the
' same order, so an enum value indexes its title directly. setDataFolder fills ApplicationDir and
' DataFolderDir, which stay Nothing until something assigns them. VersionFormat turns an integer
' version string into a two-decimal one, and CompactDataBase rebuilds the Access database beside
' the executable.
Imports System.runtime.InteropServices
Imports System.IO

Namespace EzTrends
Module Module1


    ''' <summary>
    ''' Byte1 shares offset 0 with Word and Byte0 sits at offset 1. Assigning Word therefore exposes
    ''' its two bytes through these fields without any shifting or masking.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> _
    Public Structure TwoByteBlock
        <FieldOffset(0)> _
        Public Word As UShort
        <FieldOffset(1)> _
        Public Byte0 As Byte
        <FieldOffset(0)> _
        Public Byte1 As Byte
    End Structure

    Public DataFolderDir As String
    Public ApplicationDir As String
    Public frmMem1 As frmMem
    Public frmEzSave1 As frmEzSave
    Public frmArchives1 As frmArchives
    Public PlotCSV As Boolean
    Public callCmdline As Boolean = False
    Public NewDecomp As Decomp
    Public lowMemory As Boolean = False
    Public ModelNum As String
    Public SWVer As String
    Public AircraftID As String
    Public EngUnit As String
    Public CreatedWith As String
    Public BuildNum As String
    Public BetaNum As String
    Public Const INVALID_VAL As Double = 2.0E+200
    Public isEDM960 As Boolean = False
    Public isEDM950 As Boolean = False
    Public isTurbine As Boolean = False
    Public CRBFound As Boolean = False
    ''' <summary>
    ''' MAX_SINGLE is the index of MARK, the last entry in Single_Title and S_IDX (53 labels,
    ''' indices 0 to 52). MAX_TWIN is likewise 89 for the 90 labels of Twin_Title and T_IDX.
    ''' </summary>
    Public Const MAX_SINGLE As Integer = 52
    Public Const MAX_TWIN As Integer = 89
    ''' <summary>
    ''' The marker strings line up in order with the MARK enum values 0 to 5, so NONE maps to the
    ''' empty string and LEAN_END to "&gt;".
    ''' </summary>
    Public Const MARK_NONE As String = ""
    Public Const MARK_MARK As String = "X"
    Public Const MARK_RICH_START As String = "["
    Public Const MARK_RICH_END As String = "]"
    Public Const MARK_LEAN_START As String = "<"
    Public Const MARK_LEAN_END As String = ">"
    Public AddFlight As Boolean = False
    Public MDIFormOpened As Boolean = False
    Public ShowSeconds As Boolean = False
    Public total_select As Integer
    Public plotFileName() As String
    Public FltID() As Integer
    Public FltDate() As String
    Public FltTime() As String
    Public RecInterval() As String
    Public OATUnit() As String
    Public FFUnit() As String
    Public FltDuration() As String
    Public Flt_File_ID_Arr() As Integer
    Public MainForm As frmMain
    Public WithEvents RawData1 As DrawData
    ''' <summary>
    ''' Order must match S_IDX entry for entry. The label at S_IDX.TORQ is "TRQ", so look labels up
    ''' by index rather than by enum name.
    ''' </summary>
    Public Single_Title() As String = New String() {"E1", "E2", "E3", "E4", "E5", "E6", "E7", "E8", "E9", _
                                                  "C1", "C2", "C3", "C4", "C5", "C6", "C7", "C8", "C9", _
                                                  "T1", "T2", "CLD", "OILT", "OILP", "CDT", "OAT", "IAT", "USD", "FF", _
                                                   "HP", "RPM", "MAP", "DIF", "FP", "AMP", "AMP2", "LFL", "RFL", "BAT", "BAT1", "BAT2", _
                                                   "NG", "NP", "TRQ", "ITT", _
                                                   "VFQ1", "VFQ2", "OFQ1", "OFQ2", "HFQ1", "HFQ2", "LAUX", "RAUX", "MARK"}

    ''' <summary>
    ''' Left-engine labels fill indices 0 to 41 and right-engine labels 42 to 83 in the same order.
    ''' The shared channels BAT through MARK take 84 to 89, mirroring T_IDX.
    ''' </summary>
    Public Twin_Title() As String = New String() {"LE1", "LE2", "LE3", "LE4", "LE5", "LE6", "LE7", "LE8", "LE9", _
                                                  "LC1", "LC2", "LC3", "LC4", "LC5", "LC6", "LC7", "LC8", "LC9", _
                                                  "LT1", "LT2", "LCLD", "LOILT", "LCDT", "LFF", _
                                                   "LMAP", "LRPM", "LDIF", "LUSD", "LFF2", "LFL", "LFL2", "LFL3", "LOILP", _
                                                   "LIAT", "LFP", "LHP", "LNG", "LNP", "LTRQ", "LITT", "LHYD", "LHYD2", _
                                                      "RE1", "RE2", "RE3", "RE4", "RE5", "RE6", "RE7", "RE8", "RE9", _
                                                  "RC1", "RC2", "RC3", "RC4", "RC5", "RC6", "RC7", "RC8", "RC9", _
                                                  "RT1", "RT2", "RCLD", "ROILT", "RCDT", "RFF", _
                                                   "RMAP", "RRPM", "RDIF", "RUSD", "RFF2", "RFL", "RFL2", "RFL3", "ROILP", _
                                                   "RIAT", "RFP", "RHP", "RNG", "RNP", "RTRQ", "RITT", "RHYD", "RHYD2", _
                                                      "BAT", "OAT", "BAT2", "AMP", "AMP2", "MARK"}
    Public NoCHT As Boolean
    Public KF_ff As Double = 0.0
    Public RF_rpm As Double = 0.0
    Public updateSummary As Boolean = False

    Public Const EGTMAX_VAL As Integer = 2700
    Public Const EGTMIN_VAL As Integer = 500
    Public Const CHTMAX_VAL As Integer = 800
    Public Const CHTMIN_VAL As Integer = 500

    Public Const OPTIONMAX_VAL As Integer = 100
    Public Const OPTIONMIN_VAL As Integer = 0
    Public Const OPTMAX_VAL As Double = 50.0
    Public Const OPTMIN_VAL As Double = 0.0

    Public Enum MARK
        NONE = 0
        MARK
        RICH_START
        RICH_END
        LEAN_START
        LEAN_END
    End Enum

    Public Enum T_IDX
        LE1 = 0
        LE2
        LE3
        LE4
        LE5
        LE6
        LE7
        LE8
        LE9
        LC1
        LC2
        LC3
        LC4
        LC5
        LC6
        LC7
        LC8
        LC9
        LT1
        LT2
        LCLD
        LOILT
        LCDT
        LFF
        LMAP
        LRPM
        LDIF
        LUSD
        LFF2
        LFL
        LFL2
        LFL3
        LOILP
        LIAT
        LFP
        LHP
        LNG
        LNP
        LTRQ
        LITT
        LHYD
        LHYD2
        RE1
        RE2
        RE3
        RE4
        RE5
        RE6
        RE7
        RE8
        RE9
        RC1
        RC2
        RC3
        RC4
        RC5
        RC6
        RC7
        RC8
        RC9
        RT1
        RT2
        RCLD
        ROILT
        RCDT
        RFF
        RMAP
        RRPM
        RDIF
        RUSD
        RFF2
        RFL
        RFL2
        RFL3
        ROILP
        RIAT
        RFP
        RHP
        RNG
        RNP
        RTRQ
        RITT
        RHYD
        RHYD2
        BAT
        OAT
        BAT2
        AMP
        AMP2
        MARK
    End Enum

    Public Enum S_IDX
        E1 = 0
        E2
        E3
        E4
        E5
        E6
        E7
        E8
        E9
        C1
        C2
        C3
        C4
        C5
        C6
        C7
        C8
        C9
        T1
        T2
        CLD
        OILT
        OILP
        CDT
        OAT
        IAT
        USD
        FF
        HP
        RPM
        MAP
        DIF
        FP
        AMP
        AMP2
        LFL
        RFL
        BAT
        BAT1
        BAT2
        NG
        NP
        TORQ
        ITT
        VFQ1
        VFQ2
        OFQ1
        OFQ2
        HFQ1
        HFQ2
        LAUX
        RAUX
        MARK
    End Enum

    Public Enum FUELUNIT
        GALLON = 0
        POUND
        LITER
        KILOGRAM
    End Enum

    Public NoNIP As Boolean

    ''' <summary>
    ''' Resolves the data folder from DataFolder.CFG beside the executable. When the file is
    ''' missing, it writes the default Data\ path into it and creates that folder. Otherwise only
    ''' the first line is read, and the folder it names is neither checked nor created.
    ''' </summary>
    Public Sub setDataFolder()
        Dim FilePath As String
        Dim ff As Integer
        ApplicationDir = Application.StartupPath
        ' StartupPath may lack a trailing backslash; adding it lets file names be appended
        ' directly.
        If Not ApplicationDir.EndsWith("\") Then
            ApplicationDir &= "\"
        End If
        FilePath = ApplicationDir & "DataFolder.CFG"
        ' FreeFile returns an unused file number for the FileOpen, PrintLine and LineInput calls
        ' below.
        ff = FreeFile()
        If Not File.Exists(FilePath) Then
            FileOpen(ff, FilePath, OpenMode.Output)
            DataFolderDir = ApplicationDir & "Data\"
            PrintLine(ff, DataFolderDir)
            FileClose(ff)
            If Not Directory.Exists(DataFolderDir) Then Directory.CreateDirectory(DataFolderDir)
        Else
            FileOpen(ff, FilePath, OpenMode.Input)
            DataFolderDir = LineInput(ff)
            FileClose(ff)
            ' A hand-edited path without a trailing backslash is normalized the same way as
            ' ApplicationDir, so callers can append file names to either.
            If Not DataFolderDir.EndsWith("\") Then DataFolderDir &= "\"
        End If
    End Sub

    ''' <summary>
    ''' Treats the string as a version in hundredths: "123" gives 1.23, formatted "1.23", and "5"
    ''' gives "0.05". Val reads only leading numeric text and yields 0 for text that does not start
    ''' with a number, giving "0.00".
    ''' </summary>
    Public Function VersionFormat(ByVal ver_str As String) As String
        Dim ver_num As Double

        ver_num = Val(ver_str) * 0.01
        VersionFormat = Format(ver_num, "#0.00")
    End Function

    ''' <summary>
    ''' Compacts EzTrends.mdb through the JRO Jet engine into newEzTrends.mdb, then copies the
    ''' compacted file over the original. Both connection strings use the same provider and
    ''' password, so the compacted copy opens like the original.
    ''' </summary>
    Public Sub CompactDataBase()
        Dim dataBase As String
        Dim cmpDb As String
        Dim cmpDbFile As String
        Dim mydbfile As String
        Dim Jeng As JRO.JetEngine

        mydbfile = Path.Combine(Application.StartupPath, "EzTrends.mdb")

        cmpDbFile = Path.Combine(Application.StartupPath, "newEzTrends.mdb")

        dataBase = "Provider=Microsoft.Jet.OLEDB.4.0;" _
          & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Data Source=" & mydbfile

        cmpDb = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;Data Source=" & cmpDbFile

        ' CompactDatabase writes a new file, so a copy left from an earlier run is removed before
        ' compacting.
        If File.Exists(cmpDbFile) Then
            File.Delete(cmpDbFile)
        End If

        Try
            Jeng = New JRO.JetEngine
            Jeng.CompactDatabase(dataBase, cmpDb)
            ' Overwrite is allowed because the destination is the live database. This line runs
            ' only after compaction returns, since a throw jumps straight to the Catch.
            File.Copy(cmpDbFile, mydbfile, True)

            Jeng = Nothing

            MessageBox.Show("Finished compacting database!", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Any failure in the compaction or the copy is shown as the bare exception message,
            ' and nothing is retried.
            MessageBox.Show(ex.Message)
        End Try

    End Sub


End Module
End Namespace
