' Decodes a binary flight-log download held fully in memory and turns it into summary lines and
' comma-separated data rows. SelectFile loads the bytes, first unwrapping a .PDB container into a
' .JPI file. parse_dollar_records then reads the ASCII "$" header records for model, firmware
' numbers, limits, units and the flight table, and CheckFlights confirms or relocates each
' flight's start. ScanFile walks every flight's header and data records to build one summary line
' per flight; OpenFlight decodes one flight's header and picks a column table, after which each
' ReadRecord call returns the column header once and then one delta-decoded row. All byte readers
' share the cursor Fptr, and Flt_State enforces the call order: 1 after a complete header, 2 after
' ScanFile, 3 after OpenFlight, 4 or 5 while rows are read, and -1 with Error_Msg on failure.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars
Imports System.IO
Imports System.Threading
Namespace EzTrends
''' <summary>
''' One instance holds one file: Binfile, Fptr, the Header table and the row clock are shared by
''' every reader, so a new SelectFile or OpenFlight call replaces the state that ReadRecord depends
''' on.
''' </summary>
Public Class Decomp

    ''' <summary>
    ''' Two-character flag string from the $H record: bit 8 of its value first, then bit 7, each
    ''' written as "1" or "0".
    ''' </summary>
    Private Fvl_Bit As String
    ''' <summary>
    ''' Fuel unit code from the first field of $F; when it is 0 the column tables show the fuel
    ''' columns divided by 10.
    ''' </summary>
    Private fUnit As Integer
    ''' <summary>
    ''' True when the file name contains ".PDB" or ".pdb" after its first character; readFile then
    ''' unwraps the container before loading.
    ''' </summary>
    Private Palm_Flag As Boolean
    ''' <summary>
    ''' Copy of HMS, the "hh:mm" download time taken from $T.
    ''' </summary>
    Private dnTime As String
    Private cfgBitOnCRB As Boolean = False
    ''' <summary>
    ''' True only when the $C model field is exactly "930".
    ''' </summary>
    Private isEDM930 As Boolean = False
    ''' <summary>
    ''' Byte length of Binfile; get_byte and SkipBytes compare Fptr against it.
    ''' </summary>
    Private Binsize As Long
    ''' <summary>
    ''' Whole file content; the offsets in Flights, Data_Start and Fptr all index into it from 0.
    ''' </summary>
    Private Binfile() As Byte
    ''' <summary>
    ''' Shared read cursor: get_byte, GetWord(), GetLong and SkipBytes advance it, and
    ''' scan_flight_header, scan_flight_data and ReadRecord each leave it on the next unread byte.
    ''' </summary>
    Private Fptr As Long
    ''' <summary>
    ''' Number of $D records read, which is also the number of filled entries at the front of
    ''' Flights.
    ''' </summary>
    Private Flt_Cnt As Long
    ''' <summary>
    ''' Offset just past the $L record and its five trailing bytes; flight data begin here and
    ''' SearchByFirstConfigWord starts scanning here.
    ''' </summary>
    Private Data_Start As Long
    ''' <summary>
    ''' Exclusive end offset of the flight being read; the record readers stop once fewer than 5
    ''' bytes remain before it.
    ''' </summary>
    Private End_Of_Flight As Long
    ''' <summary>
    ''' Record counter: scan_flight_data adds each record's repeat count plus one, while ReadRecord
    ''' resets it when the header line is handed out and adds one per later call.
    ''' </summary>
    Private Rec_Cnt As Long
    ''' <summary>
    ''' Index into Flights (not the flight id) of the flight opened by OpenFlight, or -1 when none
    ''' is open.
    ''' </summary>
    Private Curr_Fltid As Integer
    ''' <summary>
    ''' Trimmed model field of $C; compared both as a string ("760", "930") and as a number (900 and
    ''' above).
    ''' </summary>
    Private Model As String
    ''' <summary>
    ''' From $C: the third-from-last field when $C has 9 or 10 fields, otherwise its last field.
    ''' </summary>
    Private SW_Version As Integer
    ''' <summary>
    ''' Last field of a 9- or 10-field $C record; otherwise assigned -1, which becomes the string
    ''' "-1".
    ''' </summary>
    Private Beta_Num As String
    ''' <summary>
    ''' Second-to-last field of a 9- or 10-field $C record, or "-1"; scan_flight_header,
    ''' init_strings_for_107 and checkCRB convert it to an integer.
    ''' </summary>
    Private Build_Num As String
    ''' <summary>
    ''' Trimmed first field of $U, exposed as Get_AircraftID.
    ''' </summary>
    Private user_name As String
    ''' <summary>
    ''' Download date from $T as a current-culture short date string, or today's date when the
    ''' fields do not form a valid date.
    ''' </summary>
    Private MDY As String
    Private HMS As String
    ''' <summary>
    ''' "F" when bit 12 (value 4096) of the third $C field is set, else "C".
    ''' </summary>
    Private eng_deg_str As String
    ''' <summary>
    ''' "F" when bit 13 (value 8192) of the fifth $C field is set, else "C".
    ''' </summary>
    Private oat_deg_str As String
    ''' <summary>
    ''' True when the model is "760", "790" or "960"; it selects the twin column tables in
    ''' init_arrays and the twin DIF ranges in ReadRecord.
    ''' </summary>
    Private Twin_Flg As Boolean
    ''' <summary>
    ''' From $P; when Edm_Typ_actual is set, a value of 2 makes calc_chksum use an 8-bit sum instead
    ''' of XOR.
    ''' </summary>
    Private Protocol_Id As Integer
    ''' <summary>
    ''' Protocol chosen from the file header: NEW_EDM when the model number is 900 or more or a $P
    ''' record appears, else OLD_EDM.
    ''' </summary>
    Private Edm_Typ As Boolean
    ''' <summary>
    ''' Per-flight protocol, copied from Edm_Typ in scan_flight_header and possibly lowered to
    ''' OLD_EDM there; it decides whether record flag fields are read as bytes or as words.
    ''' </summary>
    Private Edm_Typ_actual As Boolean
    ''' <summary>
    ''' OLD_EDM and NEW_EDM name the two Boolean values stored in Edm_Typ and Edm_Typ_actual.
    ''' </summary>
    Private Const OLD_EDM As Boolean = False
    Private Const NEW_EDM As Boolean = True
    ''' <summary>
    ''' Limits taken from the $A fields and exposed through the Get_*Limit properties.
    ''' </summary>
    Private Egt_Limit As Integer
    Private Cht_Limit As Integer
    Private Cht_Low As Integer
    ''' <summary>
    ''' $A field 1 multiplied by 0.1, so "145" gives 14.5.
    ''' </summary>
    Private Bat_Limit As Double
    Private Oil_Limit As Integer
    ''' <summary>
    ''' Text following "Created With" in a "$V" record near the end of the file, or "N/A" when none
    ''' is found.
    ''' </summary>
    Private created_with As String

    ''' <summary>
    ''' Starting coordinates read by GetLong from the flight header; init_arrays seeds the LAT and
    ''' LNG running totals with them.
    ''' </summary>
    Private Latitude_Start As Integer
    Private Longitude_Start As Integer

    ''' <summary>
    ''' Configuration words from the flight header; entries 0 to 4 are filled, and each Header
    ''' entry's cfg_byt_idx and cfg_bit_idx pick the bit here that enables its column.
    ''' </summary>
    Private Cfg_Word(6) As Long
    ''' <summary>
    ''' Seconds added per row by increment_time; MARK values 2 and 4 set it to 1, while 3 and 5 put
    ''' back Original_Interval.
    ''' </summary>
    Private Record_Interval As Integer
    ''' <summary>
    ''' Interval word exactly as read from the flight header, before the override to 6 applied for
    ''' older firmware.
    ''' </summary>
    Private Original_Interval As Integer
    ''' <summary>
    ''' FltHH through FltDD form the clock of the next row: scan_flight_header sets them, OpenFlight
    ''' re-derives hour, minute and second, and increment_time advances them.
    ''' </summary>
    Private FltHH As Integer
    Private FltMM As Integer
    Private FltSS As Integer
    Private FltYY As Integer
    Private FltMN As Integer
    Private FltDD As Integer
    ''' <summary>
    ''' True after a record whose group 2, bit 0 data byte is 2 or 4 without its sign bit; records
    ''' lacking that byte keep the value. ScanFile then counts 1 second per record instead of the
    ''' interval.
    ''' </summary>
    Private lean_find_state As Boolean = False
    ''' <summary>
    ''' High and low byte of the second $C field; SearchByFirstConfigWord looks for this byte pair
    ''' to locate a flight header.
    ''' </summary>
    Private Cfg_High_Byt As Byte
    Private Cfg_Low_Byt As Byte

    ''' <summary>
    ''' Message for the last failure; successful operations clear it to "".
    ''' </summary>
    Private Error_Msg As String

    ''' <summary>
    ''' Highest valid index of Flights; grows by MAX_FLIGHTS when $D records outnumber it.
    ''' </summary>
    Private max_flight_cnt As Integer
    ''' <summary>
    ''' Flight table built from $D records and corrected by CheckFlights; unused trailing entries
    ''' keep default values.
    ''' </summary>
    Private Flights() As flight_record_struct

#Region "BB Logging"
    ''' <summary>
    ''' Set by the caller; when true, a signed HRS low byte makes ReadRecord negate the sum of the
    ''' two HRS parts.
    ''' </summary>
    Public firstHOBRec As Boolean
#End Region

    ''' <summary>
    ''' Call-order state; its values match the flt_states enum.
    ''' </summary>
    Private Flt_State As Integer

    Public ReadOnly Property Get_FltState() As Integer
        Get
            Return Flt_State
        End Get
    End Property

    Public ReadOnly Property Get_Err() As String
        Get
            Return Error_Msg
        End Get
    End Property
    Public ReadOnly Property Get_TwinFlg() As Boolean
        Get
            Return Twin_Flg
        End Get
    End Property
    Public ReadOnly Property Get_Model() As String
        Get
            Return Model
        End Get
    End Property
    ''' <summary>
    ''' SW_Version is an Integer and is returned as its decimal string through the Option Strict Off
    ''' conversion.
    ''' </summary>
    Public ReadOnly Property Get_SW_Version() As String
        Get
            Return SW_Version
        End Get
    End Property
    Public ReadOnly Property Get_BuildNum() As String
        Get
            Return Build_Num
        End Get
    End Property
    Public ReadOnly Property Get_BetaNum() As String
        Get
            Return Beta_Num
        End Get
    End Property
    Public ReadOnly Property Get_AircraftID() As String
        Get
            Return user_name
        End Get
    End Property

    Public ReadOnly Property Get_MDY() As String
        Get
            Return MDY
        End Get
    End Property
    Public ReadOnly Property Get_HMS() As String
        Get
            Return HMS
        End Get
    End Property

    Public ReadOnly Property Get_EngDeg() As String
        Get
            Return eng_deg_str
        End Get
    End Property
    Public ReadOnly Property Get_OATDeg() As String
        Get
            Return oat_deg_str
        End Get
    End Property


    ''' <summary>
    ''' Default property; idx is an array position from 0 to max_flight_cnt, not a flight id, and
    ''' only positions below the flight count hold $D data.
    ''' </summary>
    Default Public ReadOnly Property Get_Flights(ByVal idx As Integer) As flight_record_struct
        Get
            Return Flights(idx)
        End Get
    End Property

    ''' <summary>
    ''' Declared without an As clause, so it returns Object holding the Integer limit; the next four
    ''' properties do the same.
    ''' </summary>
    Public ReadOnly Property Get_EgtLimit()
        Get
            Return Egt_Limit
        End Get
    End Property
    Public ReadOnly Property Get_ChtLimit()
        Get
            Return Cht_Limit
        End Get
    End Property
    Public ReadOnly Property Get_BatLimit()
        Get
            Return Bat_Limit
        End Get
    End Property
    Public ReadOnly Property Get_OilLimit()
        Get
            Return Oil_Limit
        End Get
    End Property
    Public ReadOnly Property Get_ChtLow()
        Get
            Return Cht_Low
        End Get
    End Property

    Public ReadOnly Property get_dnTime() As String
        Get
            Return dnTime
        End Get
    End Property

    ''' <summary>
    ''' Returns the "$V" text found by FindDollarV, or "N/A".
    ''' </summary>
    Public ReadOnly Property get_v() As String
        Get
            Return created_with
        End Get
    End Property

    Public ReadOnly Property GetFUnit() As Integer
        Get
            Return fUnit
        End Get
    End Property
    Public ReadOnly Property GetFuelLevelBit() As String
        Get
            Return Fvl_Bit
        End Get
    End Property

    ''' <summary>
    ''' Advances Fptr by cnt bytes but stops incrementing once Fptr exceeds Binsize. The header
    ''' parser calls it with 5 while Fptr rests on the "*" that ends a record, so the star and the
    ''' four bytes after it are stepped over.
    ''' </summary>
    Private Sub SkipBytes(ByVal cnt As Integer)
        Dim i As Byte
        For i = 1 To cnt
            If (Fptr > Binsize) Then
                Exit Sub
            End If
            Fptr += 1
        Next i
    End Sub

    ''' <summary>
    ''' Trims the value and left-pads it with padchr to at least padcnt characters; longer values
    ''' are not cut. Example: pad(7, 2, "0") gives "07", and pad(" 123", 2, "0") gives "123".
    ''' </summary>
    Private Function pad(ByVal str, ByVal padcnt, ByVal padchr) As String
        Dim rtrnstr As String

        rtrnstr = Trim(str)
        Do While Len(rtrnstr) < padcnt
            rtrnstr = padchr & rtrnstr
        Loop

        Return rtrnstr
    End Function

    ''' <summary>
    ''' Returns the offset of the first "$U" byte pair, or the file length when none exists; that
    ''' length leaves the header loop with nothing to read, so the missing-header error follows.
    ''' </summary>
    Private Function CheckStartPoint() As Long
        Dim a1 As String
        Dim b2 As String
        Dim fileLen As Long = Binfile.Length
        Dim i As Long

        CheckStartPoint = fileLen

        ' Stops at length minus 2 so that Binfile(i + 1) stays in range.
        For i = 0 To fileLen - 2
            a1 = Chr(Binfile(i))
            b2 = Chr(Binfile(i + 1))

            If (a1 = "$" And b2 = "U") Then
                CheckStartPoint = i
                Exit For
            End If
        Next
    End Function
    '-----------------------------------------,
    ' Sub: parse_dollar_records              ,
    ' Read the $ records and get the file     ,
    ' header information.                     ,
    '----------------------------------------'
    Private Sub parse_dollar_records()
        ' Collects one bit per required record type (A, C, D, F, L, T, U); all seven together give
        ' 127, the value tested at $L and after the loop.
        Dim rec_mask As Integer
        Dim i As Integer
        ' Bytes skipped after each record's text: the "*" and four more.
        Dim charNum As Integer = 5
        Dim hdrarray(8) As String
        Dim dcs_ch As String = " "
        Dim tmp_str As String
        Dim fuel_unit As Integer
        Dim code As String
        Dim fuel_lvl_str As String
        Dim fuel_hdrarray(5) As String
        Dim time_hdrarray(6) As String
        Dim hp_str As String
        Dim padcnt As Integer
        Dim found_flag As Boolean
        Dim malib_code As String
        Dim twin_malib_code As String
        Dim edm960_malib_code As String
        Dim edm950_malib_code As String
        Dim edm930_malib_code As String
        Dim Dcmlib_Code As String
        Dim kfactor As frmInputKFactor
        Dim filepath As String

        ' Model strings compared with field 1 of $C to set Twin_Flg and the per-model flags.
        malib_code = "760"
        twin_malib_code = "790"
        edm960_malib_code = "960"
        edm950_malib_code = "950"
        edm930_malib_code = "930"

        Dcmlib_Code = ""

        Fptr = 0
        Flt_Cnt = 0

        ' Parsing begins at the first "$U" record; any bytes before it are ignored.
        Fptr = CheckStartPoint()

        ' Each pass reads one record: the text up to "*", split at commas and dispatched on the
        ' code in arr(0).
        Do While Fptr < Binsize

            tmp_str = ""
            Try
                ' Running past the end of Binfile throws, which ends the header loop and leads to
                ' the rec_mask check below.
                Do While Chr(Binfile(Fptr)) <> "*"
                    tmp_str = tmp_str & Chr(Binfile(Fptr))
                    Fptr = Fptr + 1
                Loop
            Catch ex As Exception
                Exit Do
            End Try
            'Split the string at comma
            Dim arr() As String = Split(tmp_str, ",")

            'arr(0) is the Header for each dollar Record
            code = arr(0)

            ' A conversion or index error inside any record also ends the loop; values assigned
            ' before the error stay in place.
            Try
                Select Case code
                    Case "$A"
                        rec_mask = rec_mask Or Record_Mask_Bits.A_mask
                        ' Fields 1 to 8 must exist; a shorter record throws and stops parsing.
                        For i = 1 To 8
                            hdrarray(i) = arr(i)
                            Select Case i
                                Case 6
                                    Egt_Limit = Convert.ToInt32(hdrarray(i))
                                Case 4
                                    Cht_Limit = Convert.ToInt32(hdrarray(i))
                                Case 1
                                    Bat_Limit = Convert.ToInt32(hdrarray(i)) * 0.1
                                Case 7
                                    Oil_Limit = Convert.ToInt32(hdrarray(i))
                                Case 5
                                    Cht_Low = Convert.ToInt32(hdrarray(i))
                            End Select
                        Next i

                        Call SkipBytes(charNum)

                    Case "$C"
                        rec_mask = rec_mask Or Record_Mask_Bits.C_mask
                        ' padcnt is the last field index: 8 or 9 means the record carries trailing
                        ' version, build and beta fields.
                        padcnt = UBound(arr)
                        If padcnt = 8 Or padcnt = 9 Then

                            Build_Num = Trim(arr(padcnt - 1))
                            Beta_Num = Trim(arr(padcnt))
                            SW_Version = CInt(Trim(arr(padcnt - 2)))
                        Else
                            SW_Version = CInt(Trim(arr(padcnt)))
                            Build_Num = -1
                            Beta_Num = -1
                        End If
                        Model = Trim(arr(1))
                        ' A model of 900 or more selects the new protocol; a non-numeric model
                        ' throws here and ends parsing.
                        If CDbl(Model) >= 900 Then
                            Edm_Typ = NEW_EDM
                        Else
                            Edm_Typ = OLD_EDM
                        End If


                        If Model = malib_code Then
                            Twin_Flg = True
                        ElseIf Model = twin_malib_code Then
                            Twin_Flg = True
                        Else
                            Twin_Flg = False
                        End If

                        ' Model "960" also counts as twin, overriding the test above.
                        If Model = edm960_malib_code Then
                            isEDM960 = True
                            Twin_Flg = True
                        Else
                            isEDM960 = False
                        End If

                        If Model = edm950_malib_code Then
                            isEDM950 = True
                            ' A modal dialog is shown and parsing waits for it to close.
                            kfactor = New frmInputKFactor
                            kfactor.ShowDialog()
                        Else
                            isEDM950 = False
                        End If

                        If Model = edm930_malib_code Then
                            isEDM930 = True
                        Else
                            isEDM930 = False
                        End If

                        Dim config1stbyte, config2ndbyte As Integer
                        ' Val reads the field as a decimal number and Hex splits it into bytes.
                        ' Example: 6716 is hex "1A3C", giving low byte &H3C (60) and high byte
                        ' &H1A (26).
                        config1stbyte = Val(arr(2))

                        Dim tmp2 As String = "&H" & Microsoft.VisualBasic.Right(Hex(config1stbyte), 2)
                        Dim tmp1 As String

                        ' With a one-digit hex value Left gets a negative length and throws, so
                        ' the high byte becomes 0; with two digits it yields "&H", which Val also
                        ' reads as 0.
                        Try
                            tmp1 = "&H" & Microsoft.VisualBasic.Left(Hex(config1stbyte), Len(Hex(config1stbyte)) - 2)
                        Catch ex As Exception
                            tmp1 = "&H0"
                        End Try

                        ' A value above &HFFFF leaves more than two hex digits for the high part;
                        ' CByte then throws and the outer handler ends header parsing.
                        Cfg_High_Byt = CByte(Val(tmp1))
                        Cfg_Low_Byt = CByte(Val(tmp2))

                        ' Third $C field, bit 12, selects the engine temperature unit.
                        If (CLng(Val(arr(3))) And 4096) <> 0 Then
                            eng_deg_str = "F"
                        Else
                            eng_deg_str = "C"
                        End If

                        If (CLng(Val(arr(5))) And 8192) <> 0 Then 'F
                            oat_deg_str = "F"
                        Else
                            oat_deg_str = "C"
                        End If

                        Call SkipBytes(charNum)
                    Case "$D"
                        rec_mask = rec_mask Or Record_Mask_Bits.D_mask
                        ' Each $D carries a flight id and a size in 16-bit words, stored here in
                        ' bytes. Example: a size field of 250 gives 500 bytes.
                        Flights(Flt_Cnt).id = Val(arr(1))
                        Flights(Flt_Cnt).size = Val(arr(2)) * 2
                        Flt_Cnt = Flt_Cnt + 1
                        ' Flights holds max_flight_cnt + 1 entries, so growing once the count
                        ' exceeds that bound keeps index Flt_Cnt valid for the next $D.
                        If (Flt_Cnt > max_flight_cnt) Then
                            max_flight_cnt = max_flight_cnt + MAX_FLIGHTS
                            ReDim Preserve Flights(max_flight_cnt)
                        End If

                        Call SkipBytes(charNum)

                    Case "$E"
                        ' "$E" ends the loop without the flight-start computation that $L
                        ' performs; the rec_mask check below then decides the state.
                        Exit Do

                    Case "$F"
                        rec_mask = rec_mask Or Record_Mask_Bits.F_mask
                        For i = 1 To 5
                            fuel_hdrarray(i) = arr(i)
                        Next i
                        ' The first $F field is the fuel unit code read by the column tables.
                        fuel_unit = CInt(fuel_hdrarray(1))
                        fUnit = fuel_unit

                        Call SkipBytes(charNum)
                    Case "$H"
                        fuel_lvl_str = arr(1)
                        Dim bit0Result As String
                        Dim bit1Result As String

                        Dim num_fuelLvl As Integer
                        ' Bit_Mask(7) is 128 and Bit_Mask(8) is 256. Example: 384 gives Fvl_Bit
                        ' "11", 128 gives "01" and 256 gives "10".
                        num_fuelLvl = Convert.ToInt32(fuel_lvl_str)

                        If (num_fuelLvl And Bit_Mask(7)) Then
                            bit0Result = "1"
                        Else
                            bit0Result = "0"
                        End If

                        If (num_fuelLvl And Bit_Mask(8)) Then
                            bit1Result = "1"
                        Else
                            bit1Result = "0"
                        End If

                        Fvl_Bit = bit1Result & bit0Result

                        Call SkipBytes(charNum)

                    Case "$I"
                        ' Acts only for isEDM930 with SW_Version 107 and build 859 or later, so $C
                        ' must come before $I; when field 1 is 96, bit 10 (1024) of field 2 sets
                        ' cfgBitOnCRB.
                        If isEDM930 And SW_Version = 107 And Convert.ToInt32(Build_Num) >= 859 Then
                            For i = 1 To 9
                                If CType(arr(1), Double) = 96 Then
                                    Dim tmpval As Integer
                                    tmpval = arr(2)
                                    If ((tmpval And Bit_Mask(10)) <> 0) Then
                                        cfgBitOnCRB = True
                                    Else
                                        cfgBitOnCRB = False
                                    End If
                                    Exit For
                                End If
                            Next
                        End If

                        Call SkipBytes(charNum)

                    Case "$L"
                        rec_mask = rec_mask Or Record_Mask_Bits.L_mask
                        tmp_str = arr(1)

                        Call SkipBytes(charNum)

                        ' Flight data follow the $L record directly, and each flight starts where
                        ' the previous one ends by its $D size. Example: Data_Start 900 with sizes
                        ' 500 and 300 gives starts 900 and 1400.
                        Data_Start = Fptr
                        Dim Data_len As Long = Fptr
                        Dim Local_Flight_Size As Long = 0
                        For i = 0 To Flt_Cnt - 1
                            Flights(i).start = Fptr
                            Fptr = Fptr + Flights(i).size
                            Local_Flight_Size += Flights(i).size
                        Next i
                        ' Fptr goes back to the data start once the sizes have been summed.
                        Fptr = Data_Start

                        ' 127 means all seven required record types were seen; only then does the
                        ' state become 1, which ScanFile requires.
                        If (rec_mask <> 127) Then
                            Flt_State = -1
                            Error_Msg = MissingHdrErr_Msg
                        Else
                            Flt_State = 1
                            Error_Msg = ""
                        End If
                        ' Reads the "$V" text from the file tail, then returns without reaching
                        ' the mask check after the loop.
                        Call FindDollarV(Binfile)
                        Exit Sub
                    Case "$P"
                        ' A $P record forces the new protocol whatever the model.
                        Protocol_Id = CInt(Val(arr(1)))
                        Edm_Typ = NEW_EDM
                        Call SkipBytes(charNum)
                    Case "$T"
                        rec_mask = rec_mask Or Record_Mask_Bits.T_mask
                        For i = 1 To 6
                            time_hdrarray(i) = Trim(arr(i))
                        Next i

                        Call SkipBytes(charNum)

                        'date stamp is a 2-digit year.  2 digit years < 75  are 2000 years
                        If Val(time_hdrarray(3)) >= 75 Then
                            tmp_str = "19" & time_hdrarray(3)
                        Else
                            tmp_str = "20" & time_hdrarray(3)
                        End If
                        Try
                            ' Fields are month, day and two-digit year; if they do not form a
                            ' valid date a warning box is shown and today's date is used.
                            MDY = New Date(CInt(tmp_str), CInt(time_hdrarray(1)), CInt(time_hdrarray(2))).ToString
                        Catch ex As Exception
                            MessageBox.Show("Download Date is not correct. EzTrends will replace the date with the current date.", "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            MDY = Date.Today
                        End Try
                        ' The date is converted back into a short date string in the current
                        ' culture.
                        MDY = CDate(MDY).ToShortDateString
                        ' Hours and minutes are zero-padded to two digits; "9" and "5" give
                        ' "09:05".
                        HMS = pad(time_hdrarray(4), 2, "0") & ":" & pad(time_hdrarray(5), 2, "0")

                        dnTime = HMS
                    Case "$U"
                        rec_mask = rec_mask Or Record_Mask_Bits.U_mask
                        user_name = Trim(arr(1))

                        Call SkipBytes(charNum)
                    Case "$W"
                        Call SkipBytes(charNum)
                    Case Else
                        ' Any other code marks the header as invalid and parsing stops at once.
                        Flt_State = -1
                        Error_Msg = InvalidHdr_Err_Msg
                        Exit Sub
                End Select
            Catch ex As Exception
                Exit Do
            End Try
        Loop
        '-----------------'
        If (rec_mask <> 127) Then
            Flt_State = -1
            Error_Msg = MissingHdrErr_Msg
        End If
    End Sub

    ''' <summary>
    ''' Searches the last 100 bytes of the file for "$V" and keeps the text after "Created With" up
    ''' to the next "*". Example: tail text "$V,Created With abc*12" leaves created_with as "abc".
    ''' </summary>
    Private Sub FindDollarV(ByVal binFile() As Byte)
        ' MAX_FLIGHTS (100) also sets the tail size here; the copy loop takes exactly 100 bytes.
        Dim lastBytes(MAX_FLIGHTS - 1) As Byte
        Dim curIdx As Integer = 0
        Dim i As Long
        created_with = "N/A"

        For i = 0 To 99
            lastBytes(i) = binFile(binFile.Length - MAX_FLIGHTS + i)
        Next i

        ' Stops one short of the end so that curIdx + 1 stays in range.
        Do Until curIdx >= lastBytes.Length - 1

            If Chr(lastBytes(curIdx)) = "$" And Chr(lastBytes(curIdx + 1)) = "V" Then
                created_with = ""
                ' Skips "$V" and the byte after it, then takes every remaining tail byte.
                curIdx += 3
                Do Until curIdx >= lastBytes.Length
                    created_with &= Chr(lastBytes(curIdx))
                    curIdx += 1
                Loop
                created_with = Trim(created_with)
                Exit Do
            End If
            curIdx += 1

        Loop

        If created_with <> "N/A" Then
            Dim lenBytes As Integer = Len("Created With")
            Dim vStartPos As Integer

            Dim tLen As Integer = created_with.Length
            ' Drops the first Len("Created With"), that is 12, characters.
            created_with = Trim(Microsoft.VisualBasic.Right(created_with, tLen - lenBytes))
            vStartPos = created_with.IndexOf("*")
            ' Without a "*", IndexOf returns -1, Substring throws, and the text is kept as it is.
            Try
                created_with = created_with.Substring(0, vStartPos)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Sub SelectFile(ByVal filename As String)
        'Goal:    App SelectFile handler
        '           Reset big flt header struct to empty, clear file
        '           selected flag, attempt to open the selected file and check the
        '           file header to make sure we have a good file, if so scan the file
        '           to see if there are any flights.  Set state flags according to the
        '           ugly reality of the selected file.

        Error_Msg = ""
        ' Flights is recreated with MAX_FLIGHTS + 1 empty entries for every new file.
        max_flight_cnt = MAX_FLIGHTS
        ReDim Flights(max_flight_cnt)

        If Not (File.Exists(filename)) Then
            Flt_State = -1
            Error_Msg = FileNotFound_Err_Msg & " - '" & filename & "'"
            Exit Sub
        End If

        ' InStr returns a 1-based position, so a result above 1 means the extension text appears
        ' after the first character, in either letter case.
        If InStr(filename, ".PDB") > 1 Or InStr(filename, ".pdb") > 1 Then
            Palm_Flag = True
        Else
            Palm_Flag = False
        End If

        Call readFile(filename)

        ' A read failure stops here; otherwise the header parse sets Flt_State to 1 or -1, and
        ' CheckFlights runs in both cases.
        If Flt_State = -1 Then Exit Sub
        Call parse_dollar_records()
        Call CheckFlights()
    End Sub
    ''' <summary>
    ''' Confirms each flight by reading the 16-bit word at its computed start and comparing it with
    ''' the $D id; a mismatch starts a search by configuration bytes. Sizes are then rebuilt from
    ''' the gap between consecutive found starts, so a $D size that disagrees with the data is
    ''' replaced. Example: starts 1000 and 1500 with a $D size of 480 give a size of 500.
    ''' </summary>
    Private Sub CheckFlights()
        Dim tot_flts As Integer
        Dim fltId As Integer
        Dim fltPtr As Long
        Dim nextfltstart As Long
        Dim id As Integer
        Dim progress As Integer
        Dim i As Integer
        Dim size As Long

        tot_flts = Flt_Cnt

        For i = 0 To tot_flts - 1
            fltPtr = Flights(i).start
            ' The ByRef overload advances only the local fltPtr and leaves Fptr untouched.
            id = GetWord(Binfile, fltPtr)
            If (id = Flights(i).id) Then
                Flights(i).found = True
            Else
                Flights(i).found = False
                Call SearchByFirstConfigWord(i, Flights(i).id)
            End If
        Next i
        For i = 0 To tot_flts - 1
            ' The last flight keeps its $D size because no later start exists to measure against.
            If (i < tot_flts - 1) Then
                If (Flights(i).found And Flights(i + 1).found) Then
                    size = Flights(i + 1).start - Flights(i).start
                    ' A zero or negative gap means the next start is not after this one, so this
                    ' flight is marked not found and empty.
                    If (size > 0) Then
                        If (size = Flights(i).size) Then
                        Else
                            Flights(i).size = size
                        End If
                    Else
                        Flights(i).found = False
                        Flights(i).size = 0
                    End If
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Scans from Data_Start for the high and low configuration byte pair taken from $C. A flight
    ''' header holds the id word followed by the first configuration word, so the two bytes before a
    ''' match are read as an id; the first match whose id equals fltID sets the flight start two
    ''' bytes before the pair. Without such a match the flight stays not found.
    ''' </summary>
    Private Sub SearchByFirstConfigWord(ByVal fltIdx As Integer, ByVal fltID As Integer)
        Dim bytes1, bytes2 As Byte
        Dim lowbyte As Byte
        Dim fndptr As Long
        Dim highbyt As Byte
        Dim j As Long
        Dim id As TwoByteBlock
        Dim endptr As Long
        highbyt = Cfg_High_Byt
        lowbyte = Cfg_Low_Byt
        fndptr = Data_Start
        endptr = Binfile.Length - 1
        For j = fndptr To endptr - 1
            bytes1 = (Binfile(j))
            bytes2 = (Binfile(j + 1))
            If (bytes1 = highbyt And bytes2 = lowbyte) Then
                id.Byte0 = Binfile(j - 2)
                id.Byte1 = Binfile(j - 1)
                ' id.Word is the TwoByteBlock value of the two bytes just before the matched pair.
                If (Convert.ToInt32(id.Word) = fltID) Then
                    Flights(fltIdx).found = True
                    Flights(fltIdx).start = j - 2
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the file into Binfile and sets Binsize. For a .PDB name it first copies everything
    ''' from the "$U," marker into a .JPI file beside it, leaving out 8 bytes after every 4096, and
    ''' then loads that file instead. A zero-length file sets the error state.
    ''' </summary>
    Private Sub readFile(ByVal fname As String)
        Dim realFname As String
        Dim fname1 As String
        Dim fn As Integer
        Dim i As Long
        Dim j As Integer
        Dim tempArr() As Integer
        If (Palm_Flag) Then
            fn = FreeFile()
            ' The whole container is read at once so the header start can be found.
            FileOpen(fn, fname, OpenMode.Binary, OpenAccess.Read)
            Binsize = LOF(fn)
            ReDim Binfile(Binsize - 1)
            FileGet(fn, Binfile)
            ReDim tempArr(0)
            tempArr(0) = fn
            FileClose(tempArr)
            Fptr = 0
            ' Searches for "$U,"; reaching Binsize means the container holds no header.
            While (Fptr < Binsize)
                If ((Binfile(Fptr) = Asc("$")) AndAlso _
                    (Binfile(Fptr + 1) = Asc("U")) AndAlso _
                    (Binfile(Fptr + 2) = Asc(","))) Then
                    Exit While
                Else
                    Fptr = Fptr + 1
                End If
            End While
            If (Fptr = Binsize) Then
                Flt_State = -1
                Error_Msg = InvalidPalmFile_Err_Msg
                Exit Sub
            Else
                ' Replaces the last four characters of the name (".PDB") with ".JPI".
                realFname = Microsoft.VisualBasic.Left(fname, Len(fname) - Len(".PDB")) & ".JPI"
                FileOpen(fn, realFname, OpenMode.Binary, OpenAccess.Write)
                ' i is the 1-based byte position that FilePut uses in binary mode.
                i = 1
                While (Fptr < Binsize)
                    ' Copies 4096 bytes, then steps over 8. Example: counting from the marker,
                    ' bytes 0-4095 are copied, 4096-4103 skipped and 4104-8199 copied.
                    For j = 1 To 4096
                        FilePut(fn, Binfile(Fptr), i)
                        i = i + 1
                        Fptr = Fptr + 1
                        If (Fptr = Binsize) Then Exit For
                    Next j
                    If (Fptr = Binsize) Then Exit While
                    '   Palm will insert a 0x0000 object id for every 4k of memory
                    Fptr = Fptr + 8
                End While
                ReDim tempArr(0)
                tempArr(0) = fn
                FileClose(tempArr)
                ' The converted file is then read by the common path below.
                fname = realFname
            End If
        End If
        ' FileLen gives the size used to allocate Binfile, and FileGet fills the whole array.
        Binsize = FileLen(fname)
        If (Binsize = 0) Then
            Flt_State = -1
            Error_Msg = NoDataInFile_Err_Msg
            Exit Sub
        Else
            ReDim Binfile(Binsize - 1)
            fn = FreeFile()
            FileOpen(fn, fname, OpenMode.Binary, OpenAccess.Read)
            FileGet(fn, Binfile)
            ReDim tempArr(0)
            tempArr(0) = fn
            FileClose(tempArr)
        End If
    End Sub
    '------------------------------------------------,
    ' Combine two bytes that represent an integer   ,
    'byte1 * 256 + byte2                            ,
    '------------------------------------------------'
    Private Function GetWord(ByVal binFile() As Byte, ByRef cur_ptr As Long) As Long
        Dim byt1, byt2 As Byte
        Dim value As Long
        ' Big-endian, so bytes &H01 &H2C give 300. An out-of-range index is caught and the
        ' function returns 0, its default, with cur_ptr already moved by one if only the second
        ' byte was missing.
        Try
            byt1 = binFile(cur_ptr)
            cur_ptr = cur_ptr + 1   'Get ptr to second word
            byt2 = binFile(cur_ptr)
            value = byt1
            value *= 256
            value += byt2
            cur_ptr = cur_ptr + 1   'Get ptr to next word
            GetWord = value
        Catch e As Exception
        End Try
    End Function

    '------------------------------------------------,
    'Get 4bytes 00-->FF and return an integer       ,
    'By convertion from Hex to Decimal              ,
    'Note: Last byte is the Least Significant Byte ,
    '       First byte is the Most Significant Byte ,
    '------------------------------------------------'
    Private Function GetLong() As Integer
        Dim tmp1 As Byte
        Dim tmp2 As Byte
        Dim tmp3 As Byte
        Dim tmp4 As Byte
        Dim tmp_neg As Integer
        Dim tmp_pos As UInteger
        Try
            tmp1 = Binfile(Fptr)
            tmp2 = Binfile(Fptr + 1)
            tmp3 = Binfile(Fptr + 2)
            tmp4 = Binfile(Fptr + 3)
            ' Fptr moves only after all four bytes were read, so a short read leaves it in place.
            Fptr += 4
            ' A set top bit means a negative two's-complement value: inverting the bytes and
            ' adding 1 gives the magnitude. Example: FF FF FF FE inverts to 00 00 00 01, plus 1 is
            ' 2, so the result is -2.
            If (tmp1 And &H80) Then
                tmp1 = Not tmp1
                tmp2 = Not tmp2
                tmp3 = Not tmp3
                tmp4 = Not tmp4
                tmp_pos = CType(tmp1, UInteger) * 16777216 + _
                    CType(tmp2, UInteger) * 65536 + _
                    CType(tmp3, UInteger) * 256 + _
                    CType(tmp4, UInteger)

                tmp_pos = tmp_pos + 1
                tmp_neg = CType(tmp_pos, Integer)
                tmp_neg = -tmp_neg
                GetLong = tmp_neg
            Else
                tmp_pos = CType(tmp1, UInteger) * 16777216 + _
                    CType(tmp2, UInteger) * 65536 + _
                    CType(tmp3, UInteger) * 256 + _
                    CType(tmp4, UInteger)
                GetLong = CType(tmp_pos, Integer)

            End If
        Catch e As Exception
            ' Reading past the end returns 999999999 and sets the end-of-file message.
            Error_Msg = Eof_Err_Msg
            GetLong = 999999999
        End Try
    End Function
    '------------------------------------------------,
    'Combine two successive bytes and return a word ,
    'byte1 * 256 + byte2                            
    '------------------------------------------------'
    Private Function GetWord() As Long
        Dim tmp1 As Byte
        Dim tmp2 As Byte
        Dim value As Long

        ' Returns -1 and leaves Fptr unchanged when fewer than two bytes remain; ReadRecord and
        ' scan_flight_data test for that -1.
        Try
            tmp1 = Binfile(Fptr)
            tmp2 = Binfile(Fptr + 1)
            value = tmp1
            value = value * 256
            value = value + tmp2
            Fptr += 2
            GetWord = value
        Catch e As Exception
            Error_Msg = Eof_Err_Msg
            GetWord = -1
        End Try

    End Function
    '--------------------------'
    Private Function get_byte() As Integer
        Dim tmp As Object

        If (Fptr >= Binsize) Then
            Error_Msg = Eof_Err_Msg
            get_byte = -1
        Else
            tmp = Binfile(Fptr)
            Fptr = Fptr + 1
            get_byte = tmp
        End If
    End Function
    '--------------------------------------------' 
    'loop thru last data record and compute the ,
    'chksum for the record. Return 0 if the      ,
    'record chksum matches.                     ,
    '-------------------------------------------'
    Private Function calc_chksum(ByVal length As Long) As Integer
        Dim i, j, k As Long
        Dim chksum As Integer
        chksum = 0
        ' The range is the length bytes ending just before Fptr, so callers read the trailing
        ' checksum byte first and pass Fptr minus the record start, which puts the checksum byte
        ' inside the range.
        k = Fptr - length
        j = Fptr - 1

        ' An 8-bit sum is used for model 760 from version 144, 700 from 296, 800 from 300, or the
        ' new protocol with Protocol_Id 2; all others use XOR. Either way a valid record totals 0.
        ' Example: XOR of &H12, &H34 and checksum &H26 is 0; the sum of &H10, &H20 and &HD0 is
        ' &H100, masked to 0.
        For i = k To j
            If ((Val(Model) = 760) And (SW_Version >= 144)) Then
                chksum = chksum + Binfile(i)
                chksum = chksum And &HFF
            ElseIf ((Val(Model) = 700) And (SW_Version >= 296)) Then
                chksum = chksum + Binfile(i)
                chksum = chksum And &HFF
            ElseIf (CDbl(Model) = 800 And SW_Version >= 300) Then
                chksum = chksum + Binfile(i)
                chksum = chksum And &HFF
            ElseIf (Edm_Typ_actual And Protocol_Id = 2) Then
                chksum = chksum + Binfile(i)
                chksum = chksum And &HFF
            Else
                chksum = chksum Xor Binfile(i)
            End If
        Next i

        Return chksum

    End Function

    ''' <summary>
    ''' Sets the shared isTurbine flag, which OpenFlight uses to drop DIF, CLD and HP columns and
    ''' ReadRecord uses for the twin EGT ranges. Example: &amp;H0004 (bit 2) gives a piston;
    ''' &amp;H0800 (only bit 11) gives a turbine.
    ''' </summary>
    Private Sub CheckTurbine(ByVal firstCfgWrd As Long)
        'Bit 2 to 10 is used to detected if engine is turbine or piston 
        Dim isPiston As Boolean = False
        Dim k As Integer = 2

        Do
            If ((firstCfgWrd And Bit_Mask(k)) <> 0) Then
                isPiston = True
                Exit Do
            End If
            k = k + 1
        Loop While k <= 10

        If (isPiston) Then
            isTurbine = False
        Else
            isTurbine = True
        End If

    End Sub

    ''' <summary>
    ''' Decodes the flight header at Flights(fltid).start and returns "" on success or an error
    ''' message. It sets the shared Cfg_Word, Record_Interval, start coordinates and flight clock
    ''' that init_arrays, OpenFlight and ReadRecord use later, and on success records horsepower,
    ''' fuel unit, interval, date, time and the first record offset in the flight entry. The whole
    ''' header is verified at once by calc_chksum.
    ''' </summary>
    Private Function scan_flight_header(ByVal fltid As Integer) As String
        Dim chksum As Integer
        Dim fuel_unit As Integer
        Dim horsepower As Integer
        Dim flight_ss As Integer
        Dim flight_hh As Integer
        Dim date_word As Long
        Dim tmp_date As String
        Dim time_word As Long
        Dim tmp_time As String
        Dim tmp_min As String
        Dim tmp_hh As String
        Dim flight_id As Long
        Dim beg_ptr As Long
        Dim tmp_yyyy As String
        Dim tmp_mm As String
        Dim tmp_dd As String

        Fptr = Flights(fltid).start

        beg_ptr = Fptr
        flight_id = GetWord()
        ' The first word must equal the $D id; otherwise the header is rejected with the
        ' header-record message.
        If (flight_id <> Flights(fltid).id) Then
            scan_flight_header = FltHdrRecChkSumErr_Msg
            Exit Function
        End If
        ' flight record size starts after flightID
        Cfg_Word(0) = GetWord()

        Call CheckTurbine(Cfg_Word(0))

        Cfg_Word(1) = GetWord()


        ' CRBFound comes from checkCRB applied to the second configuration word.
        CRBFound = checkCRB(Cfg_Word(1))


        If (Edm_Typ) Then
            Dim Local_Model As Integer
            Local_Model = Convert.ToInt32(Model)
            Dim Local_Build_Num As Integer
            ' Build_Num is "-1" when $C lacked build fields, so every build test below fails for
            ' such files.
            Local_Build_Num = Convert.ToInt32(Build_Num)

            ' code for identify 3 byte protocol for 730 TWA0 flt
            Edm_Typ_actual = Edm_Typ   ' set initially protocol from edm id record

            ' An old-layout header is 15 bytes: id, two configuration words, fuel and horsepower
            ' bytes, interval, date and time words, and a checksum byte (2+4+1+1+2+2+2+1). For
            ' models 730 and 830 a zero XOR over the first 15 bytes marks a flight written in that
            ' layout even though the file declares the new protocol.
            If (Local_Model = 730 Or Local_Model = 830) Then
                If ((Binfile(Fptr + 9) = Binfile(Fptr + 10)) And (Binfile(Fptr + 11) = 0)) Then
                    chksum = 0
                    For i As Long = 0 To 14
                        chksum = chksum Xor Binfile(beg_ptr + i)
                    Next

                    If (chksum = 0) Then Edm_Typ_actual = OLD_EDM  'if new protocol chk fail, then it has old protocol
                End If
            End If
            '----------------------------------------------

            If (Edm_Typ_actual = NEW_EDM) Then

                Cfg_Word(2) = GetWord()
                Cfg_Word(3) = GetWord()

                ' And binds tighter than Or here: build 880 or later, any model 790, model 900
                ' with build 100-599 or 1000 and up, or model 930 or 960 with build 466-599.
                If (Local_Build_Num >= 880 Or Local_Model = 790 Or _
                    Local_Model = 900 And (Local_Build_Num >= 100 And Local_Build_Num < 600) Or _
                    Local_Model = 900 And Local_Build_Num >= 1000 Or _
                    (Local_Model = 930 Or Local_Model = 960) And Local_Build_Num >= 466 And _
                    Local_Build_Num < 600) Then
                    Cfg_Word(4) = GetWord()
                    ' Coordinates follow the fifth configuration word when any of its bits 3-6
                    ' (&H78) is set for the listed models, and always for model 790.
                    If ((Local_Model = 930 Or Local_Model = 960) And Local_Build_Num >= 472 And Local_Build_Num < 600 And (Cfg_Word(4) And &H78) <> 0) Then
                        Latitude_Start = GetLong()
                        Longitude_Start = GetLong()
                    ElseIf (Local_Model = 900 And Local_Build_Num >= 1000 And (Cfg_Word(4) And &H78) <> 0) Then
                        Latitude_Start = GetLong()
                        Longitude_Start = GetLong()
                    ElseIf (Local_Model = 790) Then
                        Latitude_Start = GetLong()
                        Longitude_Start = GetLong()
                    End If
                Else
                    ' Headers without this word keep Cfg_Word(4) at 0, so no column enabled by it
                    ' appears.
                    Cfg_Word(4) = 0
                End If
            Else
                Cfg_Word(2) = 0
                Cfg_Word(3) = 0
                Cfg_Word(4) = 0
            End If
        Else
            Cfg_Word(2) = 0
            Cfg_Word(3) = 0
            Cfg_Word(4) = 0
        End If

        fuel_unit = get_byte()
        horsepower = get_byte()

        Record_Interval = GetWord()
        Original_Interval = Record_Interval
        ' For models below 900 with older firmware (single engine at version 282 or lower, twin at
        ' 132 or lower) the interval is replaced by 6 seconds.
        If (Val(Model) < 900) Then
            If (Twin_Flg = False And SW_Version <= 282) Then
                Record_Interval = 6
            End If
            If (Twin_Flg = True And SW_Version <= 132) Then
                Record_Interval = 6
            End If
        End If

        date_word = GetWord()
        ' Date word layout: bits 0-4 day, bits 5-8 month, bit 9 and up year. Example: 10959 gives
        ' day 15, month 6 and year field 21.
        tmp_dd = pad(date_word And &H1FS, 2, "0")
        date_word \= 32
        tmp_mm = pad(date_word And &HFS, 2, "0")
        date_word \= 16
        tmp_yyyy = pad(date_word, 2, "0")
        'date stamp is a 2-digit year.  2 digit years < 75  are 2000 years
        If (Val(tmp_yyyy) >= 75) Then
            tmp_date = "19" & tmp_yyyy
        Else
            tmp_date = "20" & tmp_yyyy
        End If

        ' A month or day of 0 rejects the header before Date is built.
        If ((tmp_mm = "00") Or (tmp_dd = "00")) Then
            scan_flight_header = InvalidFlightDate_Err_Msg
            Exit Function
        End If
        Try
            ' The round trip through Date yields the short date string shown in the summaries.
            tmp_date = New Date(CInt(tmp_date), CInt(tmp_mm), CInt(tmp_dd)).ToString
            tmp_date = CDate(tmp_date).ToShortDateString
        Catch ex As Exception
            MessageBox.Show("Date format is not correct. Year= " & tmp_yyyy & ", Month=" & tmp_mm & ", Day=" & tmp_dd, "EzTrends", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return InvalidFlightDate_Err_Msg
        End Try
        FltYY = CInt(tmp_yyyy)
        FltMN = CInt(tmp_mm)
        FltDD = CInt(tmp_dd)


        time_word = GetWord()
        ' Time word layout: bits 0-4 seconds halved, bits 5-10 minutes, bit 11 and up hours.
        ' Example: 29642 gives 10 * 2 = 20 seconds, 30 minutes and hour 14, so "14:30:20". tmp_mm
        ' is reused here for minutes.
        tmp_min = pad((time_word And &H1FS) * 2, 2, "0")
        time_word \= 32
        tmp_mm = pad(time_word And &H3FS, 2, "0")
        time_word \= 64
        tmp_hh = pad(time_word, 2, "0")
        tmp_time = tmp_hh & ":" & tmp_mm & ":" & tmp_min

        Try
            ' Stored in the current culture's long time format; OpenFlight later splits this
            ' string to rebuild the clock.
            tmp_time = CDate(tmp_time).ToLongTimeString
        Catch ex As Exception
            MessageBox.Show("Time data is not correct.", "EzTrends", MessageBoxButtons.OK)
            Return InvalidFligthTime_Err_Msg
        End Try

        FltHH = CInt(tmp_hh)
        FltMM = CInt(tmp_mm)
        FltSS = CInt(tmp_min)
        'Read end of flight header marker
        chksum = get_byte()

        ' The byte just read is inside the checksum range, which runs from beg_ptr to the current
        ' position.
        chksum = calc_chksum(Fptr - beg_ptr)

        ' A nonzero result fails the header and leaves the flight entry unchanged.
        If (chksum) Then
            scan_flight_header = FltHdrRecChkSumErr_Msg
            Exit Function
        Else
            Flights(fltid).horsepower = horsepower
            Flights(fltid).fuelunit = fuel_unit
            Flights(fltid).interval = Record_Interval
            Flights(fltid).dat_e = tmp_date
            Flights(fltid).time = tmp_time
            ' rec_start is where data records begin, right after the header's checksum byte.
            Flights(fltid).rec_start = Fptr
            Return ""
        End If

    End Function
    '--------------------------------------------' 
    '--------------------------------------------'
    Private Function scan_flight_data() As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim diff_byte As Integer
        Dim chksum As Integer
        Dim tmp1 As Long
        Dim tmp2 As Long
        Dim ctl_byt As Long
        Dim begin_ptr As Long
        Dim ptcl As Integer

        begin_ptr = Fptr

        ' Fewer than 5 remaining bytes cannot hold a record.
        If ((End_Of_Flight - Fptr) < 5) Then
            Error_Msg = Eof_Err_Msg
            scan_flight_data = ""
            Exit Function
        End If

        If Not (Edm_Typ_actual) Then
            tmp1 = get_byte()
            tmp2 = get_byte()
        Else
            tmp1 = GetWord()
            tmp2 = GetWord()
        End If

        ' Both flag copies must agree; a mismatch rejects the record after both were consumed, so
        ' the caller's loop still advances.
        If tmp1 = tmp2 Then
        Else
            Error_Msg = DataRecChkSum_Err_Msg
            scan_flight_data = ""
            Exit Function
        End If

        ' Tested after equality because two -1 values are equal; this catches both reads hitting
        ' the end.
        If ((tmp1 = -1) Or (tmp2 = -1)) Then
            Error_Msg = Eof_Err_Msg
            scan_flight_data = ""
            Exit Function
        End If

        ptcl = get_byte()
        ' A nonzero repeat count stands for that many extra rows in ReadRecord, so it is added to
        ' the record count.
        Rec_Cnt = Rec_Cnt + ptcl

        ctl_byt = 1
        ' Example: a flag value of &H0005 (bits 0 and 2) means control bytes for groups 0 and 2
        ' follow, then sign bytes for the same two groups.
        For i = 0 To 15
            Ctrl_Byte(i).exist = False
            If ((tmp1 And ctl_byt)) Then
                'ctl byte follow?
                Ctrl_Byte(i).exist = True  '(yes)
                Ctrl_Byte(i).ctl_byt_idx = get_byte()
            End If
            ctl_byt = ctl_byt * 2
        Next i

        ctl_byt = 1
        For i = 0 To 15
            ' Groups 6 and 7 carry no sign byte of their own; ReadRecord borrows those of groups 0
            ' and 3.
            If (i < 6 Or i > 7) Then
                If ((tmp1 And ctl_byt)) Then   'is there a sign_byte for this ctl_byt?
                    Ctrl_Byte(i).sgn_byt_idx = get_byte()
                End If
            End If
            ctl_byt = ctl_byt * 2
        Next i

        For i = 0 To 15
            If (Ctrl_Byte(i).exist) Then 'is there a control byte for data byte in this record?
                diff_byte = Ctrl_Byte(i).ctl_byt_idx
                ctl_byt = 1
                For j = 0 To 7
                    ' Every set bit in a control byte has one data byte; only group 2, bit 0 is
                    ' inspected, for the lean-find values.
                    If ((diff_byte And ctl_byt)) Then
                        tmp2 = get_byte()
                        If (i = 2 And ctl_byt = 1) Then
                            If (Ctrl_Byte(i).sgn_byt_idx And ctl_byt) Then
                                GoTo nextbit0
                            Else
                                If (tmp2 = 2 Or tmp2 = 4) Then
                                    lean_find_state = True
                                Else
                                    lean_find_state = False
                                End If
                            End If
                        End If
nextbit0:
                    End If
                    ctl_byt = ctl_byt * 2
                Next j
Nextrec:
            End If
        Next i

        ' The trailing checksum byte is read first so that calc_chksum covers it.
        k = get_byte()                           'get a chksum

        chksum = calc_chksum(Fptr - begin_ptr) 'calcule a chksum on the data record					
        If (chksum) Then
            scan_flight_data = DataRecChkSum_Err_Msg
            Error_Msg = scan_flight_data
            Exit Function
        End If

        Error_Msg = ""
        Rec_Cnt = Rec_Cnt + 1
        scan_flight_data = ""

    End Function
    '--------------------------------------
    'Goal: App ScanFile handler
    '  Loop thru all flights in the system
    '     check flt start and jump to next flt if start=0
    '     check flt_hdr: if bad flt_hdr then jump to next flt and display error
    '     Loop scanning thru flt data to the end of flt and gather stat info.
    '     return a summary line for each flight processed
    Public Function ScanFile() As String
        Dim flight_time As Single
        Dim array_ptr As Integer
        Dim rslt_str As String
        Dim record_len As Integer
        Dim scan_rslt As String

        ' Requires Flt_State 1, a complete header; on success it moves to 2, which OpenFlight
        ' requires.
        If (Flt_State <> 1) Then
            Flt_State = -1
            Error_Msg = FileNotSelected_Err_Msg
            Return ""
        End If

        Flt_State = 2

        rslt_str = ""
        For array_ptr = 0 To Flt_Cnt - 1

            lean_find_state = False

            If (Flights(array_ptr).found = True) Then
                Fptr = Flights(array_ptr).start
                ' A start beyond the data ends the scan and returns the lines built so far; the
                ' error text is set only when none were built.
                If (Fptr > Binsize) Then
                    If (rslt_str = "") Then
                        Error_Msg = "Premature End of File! Flt#" & CStr(Flights(array_ptr).id)
                    End If
                    Return rslt_str
                End If
                scan_rslt = scan_flight_header(array_ptr)


                ' A rejected header gives an "EMPTY" line for a zero-size flight and a "BAD" line
                ' otherwise.
                If (scan_rslt <> "") Then
                    If Flights(array_ptr).size = 0 Then
                        rslt_str = rslt_str & "Flt#" & CStr(Flights(array_ptr).id) & " - EMPTY." & CR & LF
                    Else
                        Dim dash3 As String
                        dash3 = " - - - - - - - - - - - - - - - - - - - - - - - - - "
                        rslt_str = rslt_str & "BAD Flt#" & CStr(Flights(array_ptr).id) & _
                           dash3 & CR & LF
                    End If
                Else
                    ' The flight ends at start plus size, clamped to the buffer length.
                    End_Of_Flight = Flights(array_ptr).start + Flights(array_ptr).size
                    If (End_Of_Flight > Binsize) Then
                        End_Of_Flight = Binsize
                    End If

                    Rec_Cnt = 0


                    flight_time = 0.0
                    ' Time is added before each record, so each record, the first included, counts
                    ' one step, using the lean state left by the previous record. Each
                    ' scan_flight_data call consumes at least the flag fields, so the loop always
                    ' advances.
                    Do
                        If (lean_find_state) Then
                            flight_time = flight_time + 1.0
                        Else
                            flight_time = flight_time + Flights(array_ptr).interval
                        End If
                        scan_rslt = scan_flight_data()
                    Loop While ((End_Of_Flight - Fptr) >= 5)

                    Flights(array_ptr).rec_cont = Rec_Cnt

                    ' Seconds to hours. Example: 600 records at 6 seconds are 3600 seconds, shown
                    ' as "1.00".
                    flight_time = flight_time / 3600

                    Flights(array_ptr).duration = Format$(flight_time, "##0.00")
                    ' Line format: "Flt#<id>- <hours> Hours <interval> sec <date> <time>".
                    rslt_str = rslt_str & "Flt#" & CStr(Flights(array_ptr).id) & "-"
                    rslt_str = rslt_str & " " & Flights(array_ptr).duration & " Hours"
                    rslt_str = rslt_str & " " & CStr(Flights(array_ptr).interval) & " sec"
                    rslt_str = rslt_str & " " & Flights(array_ptr).dat_e
                    ' Lines are joined with CR LF; the last flight index gets none.
                    If array_ptr <> (Flt_Cnt - 1) Then
                        rslt_str = rslt_str & " " & Flights(array_ptr).time & CR & LF
                    Else
                        rslt_str = rslt_str & " " & Flights(array_ptr).time
                    End If

                End If
            End If
        Next

        ' Success clears any message left behind by the per-record scan.
        Error_Msg = ""
        Return rslt_str
    End Function
    '///////////////////////////////////////////////////////////////////////////////',
    'Goal: Create  and set the header strings and control masks for each selected ',
    '      dataset for this flight.  Used to create the column hdr strings and     ',
    '      by the flt data reading code to return a row of flt data values.       ',
    'Inputs:  cfg_byt_idx/cfg_bit_idx = byte and bit in the Cfg word holding the   ',
    '         enable flag for this data,                                          ',
    '      m_lo_byt_idx/m_lo_bit_idx = data byte and bit of the low part,         ',
    '      m_hi_byt_idx/m_hi_bit_idx = data byte and bit of the high part,        ',
    '      (-1 if not present)                                                     ',
    '///////////////////////////////////////////////////////////////////////////////'

    Private Sub init_header(ByVal idx As Integer, ByVal cfg_byt_idx As Integer, _
                ByVal cfg_bit_idx As Integer, ByVal hdr_str As String, _
                Optional ByVal scale_val As Single = 1.0, _
                Optional ByVal m_lo_byt_idx As Integer = -1, _
                Optional ByVal m_lo_bit_idx As Integer = -1, _
                Optional ByVal m_hi_byt_idx As Integer = -1, _
                Optional ByVal m_hi_bit_idx As Integer = -1)
        With Header(idx)
            .cfg_byt_idx = cfg_byt_idx
            .cfg_bit_idx = cfg_bit_idx
            .hdr_str = hdr_str
            .scale_val = scale_val
            .m_lo_byt_idx = m_lo_byt_idx
            .m_lo_bit_idx = m_lo_bit_idx
            .m_hi_byt_idx = m_hi_byt_idx
            .m_hi_bit_idx = m_hi_bit_idx
            ' Every running total starts at 240; init_arrays then sets HP to 0 for single engines
            ' and LAT and LNG to the header coordinates.
            .running_total = 240
        End With
    End Sub

    '---Initialize string arrays for single Engine Print Routine---'
    Private Sub init_strings_for_single()
        ' Column table for single-engine files read with the old protocol, indices 0 to 33. The
        ' arguments after the name are scale, low data group and bit, and high data group and bit;
        ' scale 10 shows tenths. Example: E1 takes its low part from group 0 bit 0 and its high
        ' part from group 6 bit 0.
        init_header(0, 0, 2, "E1", , 0, 0, 6, 0)
        init_header(1, 0, 3, "E2", , 0, 1, 6, 1)
        init_header(2, 0, 4, "E3", , 0, 2, 6, 2)
        init_header(3, 0, 5, "E4", , 0, 3, 6, 3)
        init_header(4, 0, 6, "E5", , 0, 4, 6, 4)
        init_header(5, 0, 7, "E6", , 0, 5, 6, 5)
        init_header(6, 0, 8, "E7", , 3, 0, 7, 0)
        init_header(7, 0, 9, "E8", , 3, 1, 7, 1)
        init_header(8, 0, 10, "E9", , 3, 2, 7, 2)
        init_header(9, 0, 11, "C1", , 1, 0)
        init_header(10, 0, 12, "C2", , 1, 1)
        init_header(11, 0, 13, "C3", , 1, 2)
        init_header(12, 0, 14, "C4", , 1, 3)
        init_header(13, 0, 15, "C5", , 1, 4)
        init_header(14, 1, 0, "C6", , 1, 5)
        init_header(15, 1, 1, "C7", , 3, 3)
        init_header(16, 1, 2, "C8", , 3, 4)
        init_header(17, 1, 3, "C9", , 3, 5)
        init_header(18, 1, 5, "T1", , 0, 6, 6, 6)
        init_header(19, 1, 6, "T2", , 0, 7, 6, 7)
        init_header(20, 1, 4, "OILT", , 1, 7)
        ' DIF has no data byte (-1), so ReadRecord computes it from the EGT columns instead of a
        ' running total.
        init_header(21, 0, 0, "DIF", , -1, -1)
        init_header(22, 0, 0, "CLD", , 1, 6)
        init_header(23, 1, 9, "OAT", , 2, 5)
        init_header(24, 1, 7, "CDT", , 2, 2)
        init_header(25, 1, 8, "IAT", , 2, 3)
        init_header(26, 0, 0, "BAT", 10, 2, 4)
        ' With fuel unit code 0 the fuel columns are shown in tenths; other codes show whole
        ' numbers.
        If (fUnit = 0) Then
            init_header(27, 1, 11, "FF", 10, 2, 7)
            init_header(28, 1, 11, "USD", 10, 2, 6)
        Else
            init_header(27, 1, 11, "FF", , 2, 7)
            init_header(28, 1, 11, "USD", , 2, 6)
        End If
        init_header(29, 1, 10, "RPM", , 5, 1, 5, 2)
        init_header(30, 1, 14, "MAP", 10, 5, 0)
        init_header(31, 1, 10, "HP", , 3, 6)
        init_header(32, 1, 13, "OILP", , 2, 1)
        init_header(33, 0, 0, "MARK", , 2, 0)
        ' MAX_HDR is the last valid Header index, looped over inclusively.
        MAX_HDR = 33

    End Sub
    '-----Initialize string arrays for Twin Engine Print Routine---'
    Private Sub init_strings_for_twin()
        ' Column table for twin files below model 900: left-engine columns at 0-21, right-engine
        ' columns at 22-43, then shared OAT, BAT and MARK up to index 46. Right-engine values come
        ' from groups 3, 4, 5, 7 and 11.
        init_header(0, 0, 2, "LE1", , 0, 0, 6, 0)
        init_header(1, 0, 3, "LE2", , 0, 1, 6, 1)
        init_header(2, 0, 4, "LE3", , 0, 2, 6, 2)
        init_header(3, 0, 5, "LE4", , 0, 3, 6, 3)
        init_header(4, 0, 6, "LE5", , 0, 4, 6, 4)
        init_header(5, 0, 7, "LE6", , 0, 5, 6, 5)
        init_header(6, 0, 11, "LC1", , 1, 0)
        init_header(7, 0, 12, "LC2", , 1, 1)
        init_header(8, 0, 13, "LC3", , 1, 2)
        init_header(9, 0, 14, "LC4", , 1, 3)
        init_header(10, 0, 15, "LC5", , 1, 4)
        init_header(11, 1, 0, "LC6", , 1, 5)
        init_header(12, 1, 5, "LT1", , 0, 6, 6, 6)
        init_header(13, 1, 6, "LT2", , 0, 7, 6, 7)
        init_header(14, 1, 4, "LOILT", , 1, 7)
        init_header(15, 1, 7, "LCDT", , 2, 2)
        init_header(16, 0, 0, "LDIF", , -1, -1)
        init_header(17, 0, 0, "LCLD", , 1, 6)

        If (fUnit = 0) Then
            init_header(18, 1, 11, "LFF", 10, 2, 7)
            init_header(19, 1, 11, "LUSD", 10, 2, 6)
        Else
            init_header(18, 1, 11, "LFF", , 2, 7)
            init_header(19, 1, 11, "LUSD", , 2, 6)
        End If
        init_header(20, 1, 10, "LRPM", , 5, 1, 5, 2)
        init_header(21, 1, 14, "LMAP", 10, 5, 0)
        'right stuff
        init_header(22, 0, 2, "RE1", , 3, 0, 7, 0)
        init_header(23, 0, 3, "RE2", , 3, 1, 7, 1)
        init_header(24, 0, 4, "RE3", , 3, 2, 7, 2)
        init_header(25, 0, 5, "RE4", , 3, 3, 7, 3)
        init_header(26, 0, 6, "RE5", , 3, 4, 7, 4)
        init_header(27, 0, 7, "RE6", , 3, 5, 7, 5)
        init_header(28, 0, 11, "RC1", , 4, 0)
        init_header(29, 0, 12, "RC2", , 4, 1)
        init_header(30, 0, 13, "RC3", , 4, 2)
        init_header(31, 0, 14, "RC4", , 4, 3)
        init_header(32, 0, 15, "RC5", , 4, 4)
        init_header(33, 1, 0, "RC6", , 4, 5)
        init_header(34, 1, 5, "RT1", , 3, 6, 7, 6)
        init_header(35, 1, 6, "RT2", , 3, 7, 7, 7)
        init_header(36, 1, 4, "ROILT", , 4, 7)
        init_header(37, 1, 7, "RCDT", , 5, 5)
        init_header(38, 0, 0, "RDIF", , -1, -1)
        init_header(39, 0, 0, "RCLD", , 4, 6)
        If (fUnit = 0) Then
            init_header(40, 1, 11, "RFF", 10, 5, 7)
            init_header(41, 1, 11, "RUSD", 10, 5, 6)
        Else
            init_header(40, 1, 11, "RFF", , 5, 7)
            init_header(41, 1, 11, "RUSD", , 5, 6)
        End If
        init_header(42, 1, 10, "RRPM", , 5, 3, 5, 4)
        init_header(43, 1, 14, "RMAP", 10, 11, 0)

        init_header(44, 1, 9, "OAT", , 2, 5)
        init_header(45, 0, 0, "BAT", 10, 2, 4)

        init_header(46, 0, 0, "MARK", , 2, 0)
        MAX_HDR = 46
    End Sub
    '-----Initialize string arrays for EDM900 series, SW version < 107---'
    Private Sub init_strings_for_105()
        ' Table for single-engine files of model 900 and up with SW_Version below 107: the single
        ' table plus FP, AMP, BAT2, AMP2, RFL and LFL from data group 8, indices 0 to 39.
        init_header(0, 0, 2, "E1", , 0, 0, 6, 0)
        init_header(1, 0, 3, "E2", , 0, 1, 6, 1)
        init_header(2, 0, 4, "E3", , 0, 2, 6, 2)
        init_header(3, 0, 5, "E4", , 0, 3, 6, 3)
        init_header(4, 0, 6, "E5", , 0, 4, 6, 4)
        init_header(5, 0, 7, "E6", , 0, 5, 6, 5)
        init_header(6, 0, 8, "E7", , 3, 0, 7, 0)
        init_header(7, 0, 9, "E8", , 3, 1, 7, 1)
        init_header(8, 0, 10, "E9", , 3, 2, 7, 2)
        init_header(9, 0, 11, "C1", , 1, 0)
        init_header(10, 0, 12, "C2", , 1, 1)
        init_header(11, 0, 13, "C3", , 1, 2)
        init_header(12, 0, 14, "C4", , 1, 3)
        init_header(13, 0, 15, "C5", , 1, 4)
        init_header(14, 1, 0, "C6", , 1, 5)
        init_header(15, 1, 1, "C7", , 3, 3)
        init_header(16, 1, 2, "C8", , 3, 4)
        init_header(17, 1, 3, "C9", , 3, 5)
        init_header(18, 1, 5, "T1", , 0, 6, 6, 6)
        init_header(19, 1, 6, "T2", , 0, 7, 6, 7)
        init_header(20, 1, 4, "OILT", , 1, 7)
        init_header(21, 0, 0, "DIF", , -1, -1)
        init_header(22, 0, 0, "CLD", , 1, 6)
        init_header(23, 1, 9, "OAT", , 2, 5)
        init_header(24, 1, 7, "CDT", , 2, 2)
        init_header(25, 1, 8, "IAT", , 2, 3)
        init_header(26, 0, 0, "BAT", 10, 2, 4)
        If (fUnit = 0) Then
            init_header(27, 1, 11, "FF", 10, 2, 7)
            init_header(28, 1, 11, "USD", 10, 2, 6)
        Else
            init_header(27, 1, 11, "FF", , 2, 7)
            init_header(28, 1, 11, "USD", , 2, 6)
        End If
        init_header(29, 1, 10, "RPM", , 5, 1, 5, 2)
        init_header(30, 1, 14, "MAP", 10, 5, 0)
        init_header(31, 1, 10, "HP", , 3, 6)
        init_header(32, 1, 13, "OILP", , 2, 1)
        init_header(33, 1, 15, "FP", 10, 8, 5)
        init_header(34, 0, 1, "AMP", , 8, 0)
        init_header(35, 2, 6, "BAT2", 10, 8, 1)
        init_header(36, 2, 5, "AMP2", , 8, 2)
        If (fUnit = 0) Then
            init_header(37, 2, 3, "RFL", 10, 8, 3)
            init_header(38, 2, 4, "LFL", 10, 8, 4)
        Else
            init_header(37, 2, 3, "RFL", , 8, 3)
            init_header(38, 2, 4, "LFL", , 8, 4)
        End If
        init_header(39, 0, 0, "MARK", , 2, 0)
        MAX_HDR = 39

    End Sub


    '----------------------------------------'
    Private Sub init_strings_for_107()
        ' Used by init_arrays for new-protocol single-engine files below model 900 and for singles
        ' of model 900 and up with SW_Version 107 or later. It extends the 105 table with columns
        ' from groups 9 and 10 enabled by configuration words 3 and 4, up to index 54.
        init_header(0, 0, 2, "E1", , 0, 0, 6, 0)
        init_header(1, 0, 3, "E2", , 0, 1, 6, 1)
        init_header(2, 0, 4, "E3", , 0, 2, 6, 2)
        init_header(3, 0, 5, "E4", , 0, 3, 6, 3)
        init_header(4, 0, 6, "E5", , 0, 4, 6, 4)
        init_header(5, 0, 7, "E6", , 0, 5, 6, 5)
        init_header(6, 0, 8, "E7", , 3, 0, 7, 0)
        init_header(7, 0, 9, "E8", , 3, 1, 7, 1)
        init_header(8, 0, 10, "E9", , 3, 2, 7, 2)
        init_header(9, 0, 11, "C1", , 1, 0)
        init_header(10, 0, 12, "C2", , 1, 1)
        init_header(11, 0, 13, "C3", , 1, 2)
        init_header(12, 0, 14, "C4", , 1, 3)
        init_header(13, 0, 15, "C5", , 1, 4)
        init_header(14, 1, 0, "C6", , 1, 5)
        init_header(15, 1, 1, "C7", , 3, 3)
        init_header(16, 1, 2, "C8", , 3, 4)
        init_header(17, 1, 3, "C9", , 3, 5)
        init_header(18, 1, 5, "T1", , 0, 6, 6, 6)
        init_header(19, 1, 6, "T2", , 0, 7, 6, 7)
        init_header(20, 1, 4, "OILT", , 1, 7)
        init_header(21, 0, 0, "DIF", , -1, -1)
        init_header(22, 0, 0, "CLD", , 1, 6)
        init_header(23, 1, 9, "OAT", , 2, 5)
        init_header(24, 1, 7, "CDT", , 2, 2)
        init_header(25, 1, 8, "IAT", , 2, 3)
        init_header(26, 0, 0, "BAT", 10, 2, 4)
        If (fUnit = 0) Then
            init_header(27, 1, 11, "FF", 10, 2, 7)
            init_header(28, 1, 11, "USD", 10, 2, 6)
        Else
            init_header(27, 1, 11, "FF", , 2, 7)
            init_header(28, 1, 11, "USD", , 2, 6)
        End If
        init_header(29, 1, 10, "RPM", , 5, 1, 5, 2)
        init_header(30, 1, 14, "MAP", 10, 5, 0)
        init_header(31, 1, 10, "HP", , 3, 6)
        init_header(32, 1, 13, "OILP", , 2, 1)
        init_header(33, 1, 15, "FP", 10, 8, 5)
        init_header(34, 0, 1, "AMP", , 8, 0)
        init_header(35, 2, 6, "BAT2", 10, 8, 1)
        init_header(36, 2, 5, "AMP2", , 8, 2)
        If (fUnit = 0) Then
            init_header(37, 2, 3, "RFL", 10, 8, 3)
            init_header(38, 2, 4, "LFL", 10, 8, 4)
        Else
            init_header(37, 2, 3, "RFL", , 8, 3)
            init_header(38, 2, 4, "LFL", , 8, 4)
        End If
        ' From build 874 the configuration bits enabling NG and NP are exchanged, while their data
        ' bytes stay the same.
        If Convert.ToInt32(Build_Num) >= 874 Then
            init_header(39, 2, 1, "NG", 10, 9, 0, 9, 4)
            init_header(40, 2, 0, "NP", , 9, 1, 9, 5)
        Else
            init_header(39, 2, 0, "NG", 10, 9, 0, 9, 4)
            init_header(40, 2, 1, "NP", , 9, 1, 9, 5)
        End If
        init_header(41, 3, 8, "TRQ", , 9, 2)
        init_header(42, 3, 12, "ITT", , 9, 3)
        init_header(43, 0, 0, "HRS", 10, 9, 6, 9, 7)

        If (fUnit = 0) Then
            init_header(44, 4, 0, "LAUX", 10, 8, 7)
            init_header(45, 4, 1, "RAUX", 10, 10, 4)
            init_header(46, 3, 5, "FF2", 10, 5, 6)
            init_header(47, 3, 5, "USD2", 10, 5, 7)
        Else
            init_header(44, 4, 0, "LAUX", , 8, 7)
            init_header(45, 4, 1, "RAUX", , 10, 4)
            init_header(46, 3, 5, "FF2", , 5, 6)
            init_header(47, 3, 5, "USD2", , 5, 7)
        End If
        init_header(48, 3, 15, "HYD", , 5, 5)
        init_header(49, 4, 2, "HYD2", , 5, 4)
        init_header(50, 4, 6, "ALT", , 10, 3)
        init_header(51, 4, 5, "SPD", , 10, 5)
        ' LAT and LNG join a low and a high byte from group 10; ReadRecord formats their totals as
        ' degrees, minutes and hundredths.
        init_header(52, 4, 3, "LAT", , 10, 7, 10, 2)
        init_header(53, 4, 4, "LNG", , 10, 6, 10, 1)
        init_header(54, 0, 0, "MARK", , 2, 0)
        MAX_HDR = 54

    End Sub

    Private Sub init_strings_for_EDM960()
        ' Table for model "960", a twin of model 900 and up: left engine at indices 0-42, right
        ' engine at 43-85 and shared columns at 86-95. Right-engine values come mostly from groups
        ' 3, 4, 5, 7, 11, 12, 14 and 15.
        init_header(0, 0, 2, "LE1", , 0, 0, 6, 0)
        init_header(1, 0, 3, "LE2", , 0, 1, 6, 1)
        init_header(2, 0, 4, "LE3", , 0, 2, 6, 2)
        init_header(3, 0, 5, "LE4", , 0, 3, 6, 3)
        init_header(4, 0, 6, "LE5", , 0, 4, 6, 4)
        init_header(5, 0, 7, "LE6", , 0, 5, 6, 5)
        init_header(6, 0, 8, "LE7", , 13, 0, 13, 4)
        init_header(7, 0, 9, "LE8", , 13, 1, 13, 5)
        init_header(8, 0, 10, "LE9", , 13, 2, 13, 6)
        init_header(9, 0, 11, "LC1", , 1, 0)
        init_header(10, 0, 12, "LC2", , 1, 1)
        init_header(11, 0, 13, "LC3", , 1, 2)
        init_header(12, 0, 14, "LC4", , 1, 3)
        init_header(13, 0, 15, "LC5", , 1, 4)
        init_header(14, 1, 0, "LC6", , 1, 5)
        init_header(15, 1, 1, "LC7", , 15, 0)
        init_header(16, 1, 2, "LC8", , 15, 1)
        init_header(17, 1, 3, "LC9", , 15, 2)
        init_header(18, 1, 5, "LT1", , 0, 6, 6, 6)
        init_header(19, 1, 6, "LT2", , 0, 7, 6, 7)
        init_header(20, 1, 4, "LOILT", , 1, 7)
        init_header(21, 1, 7, "LCDT", , 2, 2)
        init_header(22, 0, 0, "LDIF", , -1, -1)
        init_header(23, 0, 0, "LCLD", , 1, 6)
        If (fUnit = 0) Then
            init_header(24, 1, 11, "LFF", 10, 2, 7)
            init_header(25, 1, 11, "LFF2", 10, 13, 3)
            init_header(26, 1, 11, "LUSD", 10, 2, 6)
            init_header(27, 2, 4, "LFL", 10, 8, 3)
            init_header(28, 2, 4, "LFL2", 10, 8, 4)
            init_header(29, 2, 4, "LFL3", 10, 8, 7)
        Else
            init_header(24, 1, 11, "LFF", , 2, 7)
            init_header(25, 1, 11, "LFF2", , 13, 3)
            init_header(26, 1, 11, "LUSD", , 2, 6)
            init_header(27, 2, 4, "LFL", , 8, 3)
            init_header(28, 2, 4, "LFL2", , 8, 4)
            init_header(29, 2, 4, "LFL3", , 8, 7)
        End If
        init_header(30, 1, 10, "LRPM", , 5, 1, 5, 2)
        init_header(31, 1, 14, "LMAP", 10, 5, 0)
        init_header(32, 1, 13, "LOILP", , 2, 1)
        init_header(33, 1, 8, "LIAT", , 2, 3)
        init_header(34, 1, 15, "LFP", 10, 8, 5)
        init_header(35, 3, 7, "LHP", , 8, 6)
        init_header(36, 2, 0, "LNG", 10, 9, 0, 9, 4)
        init_header(37, 2, 1, "LNP", , 9, 1, 9, 5)
        init_header(38, 3, 8, "LTRQ", , 9, 2)
        init_header(39, 3, 12, "LITT", , 9, 3)
        init_header(40, 0, 0, "LHRS", 10, 9, 6, 9, 7)
        init_header(41, 3, 15, "LHYD", , 13, 7)
        init_header(42, 3, 15, "LHYD2", , 15, 3)

        init_header(43, 0, 2, "RE1", , 3, 0, 7, 0)
        init_header(44, 0, 3, "RE2", , 3, 1, 7, 1)
        init_header(45, 0, 4, "RE3", , 3, 2, 7, 2)
        init_header(46, 0, 5, "RE4", , 3, 3, 7, 3)
        init_header(47, 0, 6, "RE5", , 3, 4, 7, 4)
        init_header(48, 0, 7, "RE6", , 3, 5, 7, 5)
        init_header(49, 0, 8, "RE7", , 14, 0, 14, 4)
        init_header(50, 0, 9, "RE8", , 14, 1, 14, 5)
        init_header(51, 0, 10, "RE9", , 14, 2, 14, 6)
        init_header(52, 0, 11, "RC1", , 4, 0)
        init_header(53, 0, 12, "RC2", , 4, 1)
        init_header(54, 0, 13, "RC3", , 4, 2)
        init_header(55, 0, 14, "RC4", , 4, 3)
        init_header(56, 0, 15, "RC5", , 4, 4)
        init_header(57, 1, 0, "RC6", , 4, 5)
        init_header(58, 1, 1, "RC7", , 15, 4)
        init_header(59, 1, 2, "RC8", , 15, 5)
        init_header(60, 1, 3, "RC9", , 15, 6)
        init_header(61, 1, 5, "RT1", , 3, 6, 7, 6)
        init_header(62, 1, 6, "RT2", , 3, 7, 7, 7)
        init_header(63, 1, 4, "ROILT", , 4, 7)
        init_header(64, 1, 7, "RCDT", , 5, 5)
        init_header(65, 0, 0, "RDIF", , -1, -1)
        init_header(66, 0, 0, "RCLD", , 4, 6)
        If (fUnit = 0) Then
            init_header(67, 1, 11, "RFF", 10, 5, 7)
            init_header(68, 1, 11, "RFF2", 10, 14, 3)
            init_header(69, 1, 11, "RUSD", 10, 5, 6)
            init_header(70, 2, 4, "RFL", 10, 11, 3)
            init_header(71, 2, 4, "RFL2", 10, 11, 4)
            init_header(72, 2, 4, "RFL3", 10, 11, 7)
        Else
            init_header(67, 1, 11, "RFF", , 5, 7)
            init_header(68, 1, 11, "RFF2", , 14, 3)
            init_header(69, 1, 11, "RUSD", , 5, 6)
            init_header(70, 2, 4, "RFL", , 11, 3)
            init_header(71, 2, 4, "RFL2", , 11, 4)
            init_header(72, 2, 4, "RFL3", , 11, 7)


        End If
        init_header(73, 1, 10, "RRPM", , 5, 3, 5, 4)
        init_header(74, 1, 14, "RMAP", 10, 11, 0)
        init_header(75, 1, 13, "ROILP", , 11, 6)
        init_header(76, 1, 8, "RIAT", , 11, 2)
        init_header(77, 1, 15, "RFP", 10, 11, 5)
        init_header(78, 3, 7, "RHP", , 11, 1)
        init_header(79, 2, 0, "RNG", 10, 12, 0, 12, 4)
        init_header(80, 2, 1, "RNP", , 12, 1, 12, 5)
        init_header(81, 3, 8, "RTRQ", , 12, 2)
        init_header(82, 3, 12, "RITT", , 12, 3)
        init_header(83, 0, 0, "RHRS", 10, 12, 6, 12, 7)
        init_header(84, 3, 15, "RHYD", , 14, 7)
        init_header(85, 3, 15, "RHYD2", , 15, 7)

        init_header(86, 1, 9, "OAT", , 2, 5)
        init_header(87, 0, 0, "BAT", 10, 2, 4)

        init_header(88, 0, 0, "BAT2", 10, 8, 1)
        init_header(89, 0, 1, "AMP", , 8, 0)
        init_header(90, 2, 5, "AMP2", , 8, 2)

        init_header(91, 4, 6, "ALT", , 10, 3)
        init_header(92, 4, 5, "SPD", , 10, 5)
        init_header(93, 4, 3, "LAT", , 10, 7, 10, 2)
        init_header(94, 4, 4, "LNG", , 10, 6, 10, 1)
        init_header(95, 0, 0, "MARK", , 2, 0)
        MAX_HDR = 95
    End Sub


    ''' <summary>
    ''' Resets one decoded slot's name, validity and value; ReadRecord later zeroes only the values.
    ''' </summary>
    Private Sub init_data_bytes(ByVal byt_idx As Integer, ByVal bit_idx As Integer, ByVal name As String)
        With Data_Bytes(byt_idx, bit_idx)
            .name = name
            .is_valid = False
            .value = 0
        End With
    End Sub


    ''' <summary>
    ''' Names every slot "CBYT&lt;group&gt;.&lt;bit&gt; " for all 16 groups of 8 bits.
    ''' </summary>
    Private Sub init_data_bytes_array()
        init_data_bytes(0, 0, "CBYT0.0 ")
        init_data_bytes(0, 1, "CBYT0.1 ")
        init_data_bytes(0, 2, "CBYT0.2 ")
        init_data_bytes(0, 3, "CBYT0.3 ")
        init_data_bytes(0, 4, "CBYT0.4 ")
        init_data_bytes(0, 5, "CBYT0.5 ")
        init_data_bytes(0, 6, "CBYT0.6 ")
        init_data_bytes(0, 7, "CBYT0.7 ")
        init_data_bytes(1, 0, "CBYT1.0 ")
        init_data_bytes(1, 1, "CBYT1.1 ")
        init_data_bytes(1, 2, "CBYT1.2 ")
        init_data_bytes(1, 3, "CBYT1.3 ")
        init_data_bytes(1, 4, "CBYT1.4 ")
        init_data_bytes(1, 5, "CBYT1.5 ")
        init_data_bytes(1, 6, "CBYT1.6 ")
        init_data_bytes(1, 7, "CBYT1.7 ")
        init_data_bytes(2, 0, "CBYT2.0 ")
        init_data_bytes(2, 1, "CBYT2.1 ")
        init_data_bytes(2, 2, "CBYT2.2 ")
        init_data_bytes(2, 3, "CBYT2.3 ")
        init_data_bytes(2, 4, "CBYT2.4 ")
        init_data_bytes(2, 5, "CBYT2.5 ")
        init_data_bytes(2, 6, "CBYT2.6 ")
        init_data_bytes(2, 7, "CBYT2.7 ")
        init_data_bytes(3, 0, "CBYT3.0 ")
        init_data_bytes(3, 1, "CBYT3.1 ")
        init_data_bytes(3, 2, "CBYT3.2 ")
        init_data_bytes(3, 3, "CBYT3.3 ")
        init_data_bytes(3, 4, "CBYT3.4 ")
        init_data_bytes(3, 5, "CBYT3.5 ")
        init_data_bytes(3, 6, "CBYT3.6 ")
        init_data_bytes(3, 7, "CBYT3.7 ")
        init_data_bytes(4, 0, "CBYT4.0 ")
        init_data_bytes(4, 1, "CBYT4.1 ")
        init_data_bytes(4, 2, "CBYT4.2 ")
        init_data_bytes(4, 3, "CBYT4.3 ")
        init_data_bytes(4, 4, "CBYT4.4 ")
        init_data_bytes(4, 5, "CBYT4.5 ")
        init_data_bytes(4, 6, "CBYT4.6 ")
        init_data_bytes(4, 7, "CBYT4.7 ")
        init_data_bytes(5, 0, "CBYT5.0 ")
        init_data_bytes(5, 1, "CBYT5.1 ")
        init_data_bytes(5, 2, "CBYT5.2 ")
        init_data_bytes(5, 3, "CBYT5.3 ")
        init_data_bytes(5, 4, "CBYT5.4 ")
        init_data_bytes(5, 5, "CBYT5.5 ")
        init_data_bytes(5, 6, "CBYT5.6 ")
        init_data_bytes(5, 7, "CBYT5.7 ")
        init_data_bytes(6, 0, "CBYT6.0 ")
        init_data_bytes(6, 1, "CBYT6.1 ")
        init_data_bytes(6, 2, "CBYT6.2 ")
        init_data_bytes(6, 3, "CBYT6.3 ")
        init_data_bytes(6, 4, "CBYT6.4 ")
        init_data_bytes(6, 5, "CBYT6.5 ")
        init_data_bytes(6, 6, "CBYT6.6 ")
        init_data_bytes(6, 7, "CBYT6.7 ")
        init_data_bytes(7, 0, "CBYT7.0 ")
        init_data_bytes(7, 1, "CBYT7.1 ")
        init_data_bytes(7, 2, "CBYT7.2 ")
        init_data_bytes(7, 3, "CBYT7.3 ")
        init_data_bytes(7, 4, "CBYT7.4 ")
        init_data_bytes(7, 5, "CBYT7.5 ")
        init_data_bytes(7, 6, "CBYT7.6 ")
        init_data_bytes(7, 7, "CBYT7.7 ")
        init_data_bytes(8, 0, "CBYT8.0 ")
        init_data_bytes(8, 1, "CBYT8.1 ")
        init_data_bytes(8, 2, "CBYT8.2 ")
        init_data_bytes(8, 3, "CBYT8.3 ")
        init_data_bytes(8, 4, "CBYT8.4 ")
        init_data_bytes(8, 5, "CBYT8.5 ")
        init_data_bytes(8, 6, "CBYT8.6 ")
        init_data_bytes(8, 7, "CBYT8.7 ")
        init_data_bytes(9, 0, "CBYT9.0 ")
        init_data_bytes(9, 1, "CBYT9.1 ")
        init_data_bytes(9, 2, "CBYT9.2 ")
        init_data_bytes(9, 3, "CBYT9.3 ")
        init_data_bytes(9, 4, "CBYT9.4 ")
        init_data_bytes(9, 5, "CBYT9.5 ")
        init_data_bytes(9, 6, "CBYT9.6 ")
        init_data_bytes(9, 7, "CBYT9.7 ")
        init_data_bytes(10, 0, "CBYT10.0 ")
        init_data_bytes(10, 1, "CBYT10.1 ")
        init_data_bytes(10, 2, "CBYT10.2 ")
        init_data_bytes(10, 3, "CBYT10.3 ")
        init_data_bytes(10, 4, "CBYT10.4 ")
        init_data_bytes(10, 5, "CBYT10.5 ")
        init_data_bytes(10, 6, "CBYT10.6 ")
        init_data_bytes(10, 7, "CBYT10.7 ")
        init_data_bytes(11, 0, "CBYT11.0 ")
        init_data_bytes(11, 1, "CBYT11.1 ")
        init_data_bytes(11, 2, "CBYT11.2 ")
        init_data_bytes(11, 3, "CBYT11.3 ")
        init_data_bytes(11, 4, "CBYT11.4 ")
        init_data_bytes(11, 5, "CBYT11.5 ")
        init_data_bytes(11, 6, "CBYT11.6 ")
        init_data_bytes(11, 7, "CBYT11.7 ")
        init_data_bytes(12, 0, "CBYT12.0 ")
        init_data_bytes(12, 1, "CBYT12.1 ")
        init_data_bytes(12, 2, "CBYT12.2 ")
        init_data_bytes(12, 3, "CBYT12.3 ")
        init_data_bytes(12, 4, "CBYT12.4 ")
        init_data_bytes(12, 5, "CBYT12.5 ")
        init_data_bytes(12, 6, "CBYT12.6 ")
        init_data_bytes(12, 7, "CBYT12.7 ")
        init_data_bytes(13, 0, "CBYT13.0 ")
        init_data_bytes(13, 1, "CBYT13.1 ")
        init_data_bytes(13, 2, "CBYT13.2 ")
        init_data_bytes(13, 3, "CBYT13.3 ")
        init_data_bytes(13, 4, "CBYT13.4 ")
        init_data_bytes(13, 5, "CBYT13.5 ")
        init_data_bytes(13, 6, "CBYT13.6 ")
        init_data_bytes(13, 7, "CBYT13.7 ")
        init_data_bytes(14, 0, "CBYT14.0 ")
        init_data_bytes(14, 1, "CBYT14.1 ")
        init_data_bytes(14, 2, "CBYT14.2 ")
        init_data_bytes(14, 3, "CBYT14.3 ")
        init_data_bytes(14, 4, "CBYT14.4 ")
        init_data_bytes(14, 5, "CBYT14.5 ")
        init_data_bytes(14, 6, "CBYT14.6 ")
        init_data_bytes(14, 7, "CBYT14.7 ")
        init_data_bytes(15, 0, "CBYT15.0 ")
        init_data_bytes(15, 1, "CBYT15.1 ")
        init_data_bytes(15, 2, "CBYT15.2 ")
        init_data_bytes(15, 3, "CBYT15.3 ")
        init_data_bytes(15, 4, "CBYT15.4 ")
        init_data_bytes(15, 5, "CBYT15.5 ")
        init_data_bytes(15, 6, "CBYT15.6 ")
        init_data_bytes(15, 7, "CBYT15.7 ")

    End Sub

    '--------------assign options  for single, piston series, engine identifcation---------------'
    Private Sub init_arrays()

        ' Picks the column table from model, Twin_Flg, the per-flight protocol and SW_Version,
        ' then resets Data_Bytes and seeds special running totals. It reads Edm_Typ_actual and the
        ' start coordinates, so it must run after scan_flight_header.
        If (Val(Model) < 900) Then
            If (Twin_Flg = False) Then 'if its an EDM700 or EDM 830
                If (Edm_Typ_actual = NEW_EDM) Then 'if its new data protocol
                    init_strings_for_107()
                Else
                    init_strings_for_single()
                End If
            Else 'if its a TWIN engine
                init_strings_for_twin()
            End If
        Else
            If (Twin_Flg = True) Then
                init_strings_for_EDM960()
            Else    'if its an EDM900, or EDM930
                If (SW_Version < 107) Then

                    init_strings_for_105()
                Else    'if software version >= 107
                    init_strings_for_107()
                End If
            End If
        End If

        init_data_bytes_array()

        If (Twin_Flg = False) Then
            ' In the single-engine tables index 31 is HP; its running total starts at 0 instead of
            ' 240.
            Header(31).running_total = 0
        End If

        'use the first LAT/LONG values for all LAT/LONG values in the display
        For i As Integer = 0 To MAX_HDR
            ' LAT and LNG totals start at the header coordinates, so each record's delta moves
            ' from there.
            If (Header(i).hdr_str = "LAT") Then
                Header(i).running_total = Latitude_Start
            ElseIf (Header(i).hdr_str = "LNG") Then
                Header(i).running_total = Longitude_Start
            End If
        Next

    End Sub


    '////////////////////////////////////////////////////////////////',
    'Goal: App LstFltSummary Selected handler                         ',
    '      First handler called when the Flt Summary grid is clicked  ',
    '     Open flight and get ready to read records                   ',
    '     Create and output a data header string, containing only    ',
    '     the header strings for the colums to be output.  This goes    '
    '     in the top of the flt data grid.                            ',
    '///////////////////////////////////////////////////////////////////////////////'

    Public Sub OpenFlight(ByVal fltid As Integer)
        Dim idx As Integer

        Curr_Fltid = -1
        Error_Msg = ""

        ' Needs ScanFile first (state 2 or above); calling it on an open flight reopens it.
        If (Flt_State < 2) Then
            Flt_State = -1
            Error_Msg = FileNotSelected_Err_Msg
            Exit Sub
        End If

        ' Linear search by id through every slot, unused ones included.
        For idx = 0 To max_flight_cnt
            If (Flights(idx).id = fltid) Then
                Curr_Fltid = idx
                Exit For
            End If
        Next

        If (Curr_Fltid = -1) Then
            Flt_State = -1
            Error_Msg = FlightIdNotFound_Err_Msg
            Exit Sub
        End If

        Flt_State = 3

        ' Sets the cursor and flight end; scan_flight_header then moves Fptr past the header to
        ' the first record.
        Fptr = Flights(Curr_Fltid).start
        End_Of_Flight = Fptr + Flights(Curr_Fltid).size
        scan_flight_header(Curr_Fltid)
        'assign options for single, piston series, EDM 930 engine id
        Call init_arrays()

        Dim time As String
        time = Flights(Curr_Fltid).time

        Dim TimeSeparator As String
        ' The stored time was formatted with the current culture, so it is split on that culture's
        ' time separator.
        TimeSeparator = Thread.CurrentThread.CurrentCulture.DateTimeFormat.TimeSeparator.ToString
        Dim tmparr() As String
        tmparr = Split(time, TimeSeparator)
        FltHH = tmparr(0)
        FltMM = tmparr(1)

        Try
            ' Converts a 12-hour suffix to the 24-hour clock and strips it from the seconds.
            ' Example: "2:30:20 PM" gives hour 14 and seconds 20, and "12:05:00 AM" gives hour 0.
            If Microsoft.VisualBasic.Right(tmparr(2), 2) = "PM" Or Microsoft.VisualBasic.Right(tmparr(2), 2) = "pm" Then

                If FltHH = 12 Then

                Else
                    FltHH = CInt(Val(tmparr(0)) + 12)
                    FltSS = CInt(Val(Microsoft.VisualBasic.Left(tmparr(2), Len(tmparr(2)) - 2)))
                End If

            ElseIf Microsoft.VisualBasic.Right(tmparr(2), 2) = "AM" Or Microsoft.VisualBasic.Right(tmparr(2), 2) = "am" Then

                If FltHH = 12 Then
                    FltHH = 0
                End If
                FltSS = CInt(Val(Microsoft.VisualBasic.Left(tmparr(2), Len(tmparr(2)) - 2)))
            ElseIf Microsoft.VisualBasic.Right(tmparr(2), 4) = "P.M." Or Microsoft.VisualBasic.Right(tmparr(2), 4) = "p.m." Then
                If FltHH = 12 Then

                Else
                    FltHH = CInt(Val(tmparr(0)) + 12)
                    FltSS = CInt(Val(Microsoft.VisualBasic.Left(tmparr(2), Len(tmparr(2)) - 4)))
                End If
            ElseIf Microsoft.VisualBasic.Right(tmparr(2), 4) = "A.M." Or Microsoft.VisualBasic.Right(tmparr(2), 4) = "a.m." Then
                If FltHH = 12 Then
                    FltHH = 0
                End If
                FltSS = CInt(Val(Microsoft.VisualBasic.Left(tmparr(2), Len(tmparr(2)) - 4)))
            Else
                FltSS = CInt(Val(tmparr(2)))
            End If

        Catch ex As Exception
            ' A parse failure is shown in a box, and the clock keeps the values scan_flight_header
            ' set.
            MessageBox.Show(ex.Message, "OpenFlight")
        End Try

        ' The column header starts with TIME, matching the timestamp ReadRecord puts first in
        ' every row.
        Col_Hdr_Str = "TIME"
        Dim idx_idx As Integer = 0
        Dim tmpStr As String
        Dim padCount As Integer
        For idx = 0 To MAX_HDR

            If (CRBFound = True) Then
                ' With CRBFound, entry 24 enabled by configuration word 1 bit 7 is renamed CRB; in
                ' the single, 105 and 107 tables that entry is CDT.
                If idx = 24 And Header(idx).cfg_byt_idx = 1 And Header(idx).cfg_bit_idx = 7 Then
                    Header(idx).hdr_str = "CRB"
                    Single_Title(23) = "CRB"
                End If
            End If

            ' A column is listed only when its enabling bit is set in the chosen configuration
            ' word. Example: Cfg_Word(0) = &H000C enables E1 and E2 in the single table.
            If (Cfg_Word(Header(idx).cfg_byt_idx) And Bit_Mask(Header(idx).cfg_bit_idx)) Then
                tmpStr = Header(idx).hdr_str

                If tmpStr.IndexOf("DIF") <> -1 And isTurbine = True Then
                    Continue For
                End If

                If tmpStr.IndexOf("CLD") <> -1 And isTurbine = True Then
                    Continue For
                End If

                ' On turbines any header containing "HP" is left out of the column list.
                If tmpStr.IndexOf("HP") <> -1 And isTurbine = True Then
                    padCount = tmpStr.Length - 2
                    tmpStr = tmpStr.Insert(padCount, "S")
                Else
                    Col_Hdr_Str = Col_Hdr_Str & "," & Header(idx).hdr_str
                    Header_Index(idx_idx).idx = idx
                    Header_Index(idx_idx).name = Header(idx).hdr_str
                    idx_idx += 1
                End If
            End If
        Next
        ' -1 ends the column list; ReadRecord stops when it meets it.
        Header_Index(idx_idx).idx = -1

    End Sub

    ''' <summary>
    ''' Advances the row clock by Record_Interval seconds with carries. Example: 14:59:58 plus 6
    ''' gives 64 seconds, then 15:00:04. The day rolls past hour 23 without a month carry;
    ''' getTimeString moves an impossible day into the next month.
    ''' </summary>
    Private Sub increment_time()
        FltSS = FltSS + Record_Interval           'incr file time
        If (FltSS > 59) Then
            FltMM = FltMM + (FltSS \ 60)
            FltSS = FltSS Mod 60
        End If
        If (FltMM > 59) Then
            FltHH = FltHH + (FltMM \ 60)
            FltMM = FltMM Mod 60
        End If
        If (FltHH >= 24) Then
            FltHH = FltHH Mod 24
            FltDD = FltDD + 1
        End If

    End Sub
    '----------------------------------------'
    Public Function ReadRecord() As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim tmp1 As Long
        Dim tmp2 As Long
        Dim ctl_byt As Long
        Dim chksum As Integer

        Dim hdr_val As Integer
        Dim data_val As Integer
        Dim sign_flag As Long
        Dim sign_mask As Long
        Dim hdr_str As String
        Dim data_str As String
        Dim begin_ptr As Long
        Dim k_mult As Integer
        Dim diff_byte As Integer
        Dim idx As Integer
        Dim hdr_idx As Integer
        Dim data_carrier As Integer
        Dim temp As Integer
        Dim tmp_str As String
        Dim fetch_cnt As Integer
        Dim tmp_time As String
        Dim ptcl As Integer
        Dim lo_byte As Integer
        Dim lo_bit As Integer
        Dim hi_byte As Integer
        Dim hi_bit As Integer
        Dim lo_byte_lat_min As Integer
        Dim lo_byte_lat_sec As Integer
        Dim lat_temp As Integer
        Dim mask As Integer
        ' Starting value for the minimum trackers, above any expected total.
        Const MASK_VALUE As Integer = 32767  ' 2^15-1
        Dim min_t2 As Integer
        Dim max_t2 As Integer
        Dim min_right As Integer
        Dim max_right As Integer

        If (Flt_State < 3) Then
            Error_Msg = FlightNotSelected_Err_Msg
            Return ""
        End If

        If (Flt_State = 3) Then
            Flt_State = 4
            Rec_Cnt = 0
            ' State moves from 3 to 4; this call only hands out the header line.
            Return Col_Hdr_Str
        End If

        '  Goal: Return true if the file pointer is less than the
        '        end of flight pointer.  The file pointer was incremented
        '        by the previous fetch rec.
        begin_ptr = Fptr
        ' Fewer than 5 remaining bytes means the flight has ended; "" is returned with no error.
        If ((End_Of_Flight - Fptr) < 5) Then
            Return ""
        End If
        Rec_Cnt = Rec_Cnt + 1

        min_t2 = MASK_VALUE  ' = max value at first
        max_t2 = 0
        min_right = MASK_VALUE
        max_right = 0

        If (Edm_Typ_actual = OLD_EDM) Then
            tmp1 = get_byte() 'data chks byte
            tmp2 = get_byte() 'end    chks byte
        Else
            tmp1 = GetWord() 'data chks byte
            tmp2 = GetWord() 'end    chks byte
        End If

        ' The two flag copies must match; the message numbers records from 0.
        If (tmp1 <> tmp2) Then
            Error_Msg = "Invalid Data Record - Flt #" & Flights(Curr_Fltid).id & " Rec #" & Rec_Cnt - 1
            Return ""
        End If

        If (tmp1 = -1 Or tmp2 = -1) Then
            Error_Msg = "Premature End of File! - Flt #" & Flights(Curr_Fltid).id & " Rec #" & Rec_Cnt - 1
            Return ""
        End If

        ptcl = get_byte()
        ' A nonzero repeat count first returns copies of the previous row: the first sighting
        ' enters state 5 with Mult_Cnt set to the count, and each call emits Rec_Str with the
        ' current time, advances the clock and rewinds Fptr to this record. At 0 the state returns
        ' to 4 and the record is decoded. Example: a count of 2 gives two repeated rows, then the
        ' new row on the third call.
        If (ptcl <> 0) Then
            If (Flt_State = 4) Then
                Flt_State = 5
                Mult_Cnt = ptcl
            End If
            If (Mult_Cnt > 0) Then
                tmp_time = getTimeString()
                increment_time()
                Fptr = begin_ptr
                Mult_Cnt = Mult_Cnt - 1
                Return tmp_time + Rec_Str
            Else
                Flt_State = 4
            End If
        End If

        ' Control and sign values are cleared so groups absent from this record read as 0.
        For i = 0 To 15
            Ctrl_Byte(i).exist = False
            Ctrl_Byte(i).ctl_byt_idx = 0
            Ctrl_Byte(i).sgn_byt_idx = 0
        Next i

        ctl_byt = 1
        For i = 0 To 15
            If ((tmp1 And ctl_byt)) Then
                'ctl byte follow?
                Ctrl_Byte(i).exist = True  '(yes)
                Ctrl_Byte(i).ctl_byt_idx = get_byte()
            End If
            ctl_byt = ctl_byt * 2
        Next i

        ctl_byt = 1
        For i = 0 To 15
            If (i < 6 Or i > 7) Then
                If ((tmp1 And ctl_byt)) Then
                    Ctrl_Byte(i).sgn_byt_idx = get_byte()
                End If
            End If
            ctl_byt = ctl_byt * 2
        Next i

        'Reinitialize arrays for next use
        For i = 0 To 15
            For j = 0 To 7
                Data_Bytes(i, j).value = 0
            Next j
        Next i
        'Here we go inside the array to find if there is a control byte and 
        'sign byte to follow for each data byte
        For i = 0 To 15

            If (Ctrl_Byte(i).exist) Then 'is there a control byte for data byte in the current record

                diff_byte = Ctrl_Byte(i).ctl_byt_idx

                ' Groups 6 and 7 had no sign byte read, so they use the sign bytes of groups 0 and
                ' 3.
                If (i = 6) Then
                    sign_mask = Ctrl_Byte(i - 6).sgn_byt_idx
                ElseIf (i = 7) Then
                    sign_mask = Ctrl_Byte(i - 4).sgn_byt_idx
                Else
                    sign_mask = Ctrl_Byte(i).sgn_byt_idx
                End If

                ctl_byt = 1
                For j = 0 To 7
                    If ((diff_byte And ctl_byt)) Then
                        ' k_mult 256 marks a high-part byte, and sign_flag is shifted to the sign
                        ' bit of its matching low-part byte. Example: group 9 bit 4, whose low
                        ' part is bit 0, uses 16 / 16 = 1; group 10 bit 2 uses 4 * 32 = 128, the
                        ' bit-7 sign of its low part.
                        k_mult = 1
                        sign_flag = ctl_byt
                        If (i = 5) Then
                            If (j = 2 Or j = 4) Then
                                k_mult = 256
                                sign_flag = sign_flag / 2
                            End If
                        ElseIf (i = 6 Or i = 7) Then
                            k_mult = 256
                        ElseIf (i = 10 And j = 1) Or (i = 10 And j = 2) Then
                            k_mult = 256
                            sign_flag = sign_flag * 32
                        ElseIf (i = 9 Or i = 12) Then
                            If (j = 4 Or j = 5) Then
                                k_mult = 256
                                sign_flag = sign_flag / 16
                            ElseIf (j = 7) Then 'HOUR meter
                                k_mult = 256
                            End If
                        ElseIf (i = 13 Or i = 14) Then
                            If (j = 4 Or j = 5 Or j = 6) Then
                                k_mult = 256
                                sign_flag = sign_flag / 16
                            End If
                        End If

                        hdr_str = Data_Bytes(i, j).name
                        data_val = get_byte()
                        ' A zero byte marks the field invalid; "NA" is shown unless the other part
                        ' of the column carries data.
                        If (data_val = 0) Then
                            Data_Bytes(i, j).is_valid = False
                        Else
                            Data_Bytes(i, j).is_valid = True
                        End If

                        Data_Bytes(i, j).value = data_val
                        Data_Bytes(i, j).value = Data_Bytes(i, j).value * k_mult

                        If (sign_mask And sign_flag) Then
                            Data_Bytes(i, j).sign = True
                        Else
                            Data_Bytes(i, j).sign = False
                        End If
                    End If
                    ctl_byt = ctl_byt * 2
                Next j
Nextrec:
            End If
        Next i

        k = get_byte()                           'get a chksum

        ' On checksum failure the row is dropped; running totals are untouched, since they change
        ' only in the loop below.
        chksum = calc_chksum(Fptr - begin_ptr) 'calcule a chksum on the data record
        If (chksum) Then
            Error_Msg = "Invalid Data Record - Flt #" & Flights(Curr_Fltid).id & " Rec #" & Rec_Cnt - 1
            Return ""
        End If

        Rec_Str = ""

        For idx = 0 To MAX_HDR
            ' Walks the columns chosen by OpenFlight up to the -1 marker.
            hdr_idx = Header_Index(idx).idx
            If (hdr_idx = -1) Then Exit For
            hdr_str = Header(hdr_idx).hdr_str

            lo_byte = Header(hdr_idx).m_lo_byt_idx
            lo_bit = Header(hdr_idx).m_lo_bit_idx

            ' Columns without a data byte (DIF, LDIF, RDIF) add nothing to any running total.
            If (lo_byte = -1) Then

                data_carrier = 0


            Else
                ' HRS with a signed low byte and firstHOBRec set: the two parts are added and the
                ' sum negated.
                If (hdr_str = "HRS" And Data_Bytes(lo_byte, lo_bit).sign And firstHOBRec) Then
                    hi_byte = Header(hdr_idx).m_hi_byt_idx
                    hi_bit = Header(hdr_idx).m_hi_bit_idx
                    lo_byte_lat_min = Data_Bytes(lo_byte, lo_bit).value
                    lo_byte_lat_sec = Data_Bytes(hi_byte, hi_bit).value
                    data_carrier = lo_byte_lat_min + lo_byte_lat_sec
                    data_carrier = -data_carrier
                Else
                    ' The change is the low part with its sign, plus or minus the high part, which
                    ' is already multiplied by 256. Example: low byte 44 and high byte 1, both
                    ' unsigned, give 44 + 256 = 300.
                    data_carrier = Data_Bytes(lo_byte, lo_bit).value
                    If (Data_Bytes(lo_byte, lo_bit).sign) Then
                        data_carrier = -data_carrier
                    End If
                    hi_byte = Header(hdr_idx).m_hi_byt_idx
                    hi_bit = Header(hdr_idx).m_hi_bit_idx
                    If (hi_byte <> -1) Then
                        If (Data_Bytes(hi_byte, hi_bit).sign) Then
                            data_carrier = data_carrier - Data_Bytes(hi_byte, hi_bit).value
                        Else
                            data_carrier = data_carrier + Data_Bytes(hi_byte, hi_bit).value
                        End If
                    End If
                End If
                temp = Header(hdr_idx).running_total
                ' The row shows the new running total. Example: a total of 240 with a change of 12
                ' shows 252; a following change of -5 shows 247.
                Header(hdr_idx).running_total = Header(hdr_idx).running_total + data_carrier
                data_carrier = Header(hdr_idx).running_total
            End If


            ' DIF and RDIF use the minimum and maximum gathered from earlier columns of this same
            ' row. The EGT columns must therefore come before DIF in Header_Index, which holds
            ' because columns follow header-table order. Only fields whose raw byte was nonzero
            ' count. The ranges are header indices 0-8 for single engines, 0-5 and 22-27 for
            ' twins, and 0-8 and 42-50 for EDM960 pistons.
            If (Twin_Flg = False) Then  'if not twin engine
                If (hdr_idx < (3 * 3)) Then
                    If (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                        If (data_carrier < min_t2) Then min_t2 = data_carrier
                        If (data_carrier > max_t2) Then max_t2 = data_carrier
                    End If
                End If
            Else    'if it is twin engine
                If Not (isEDM960) Then
                    If (hdr_idx < (3 * 2)) Then
                        If (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                            If (data_carrier < min_t2) Then min_t2 = data_carrier
                            If (data_carrier > max_t2) Then max_t2 = data_carrier
                        End If
                    End If
                    If ((hdr_idx > 6 + 15) And (hdr_idx < 6 + 15 + 7)) Then
                        If (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                            If (data_carrier < min_right) Then min_right = data_carrier
                            If (data_carrier > max_right) Then max_right = data_carrier
                        End If
                    End If
                Else
                    If Not (isTurbine) Then
                        If (hdr_idx <= 8) Then
                            If (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                                If (data_carrier < min_t2) Then min_t2 = data_carrier
                                If (data_carrier > max_t2) Then max_t2 = data_carrier
                            End If
                        End If

                        If (hdr_idx >= 43 And hdr_idx <= 51) Then
                            If (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                                If (data_carrier < min_right) Then min_right = data_carrier
                                If (data_carrier > max_right) Then max_right = data_carrier
                            End If
                        End If
                    End If
                End If
            End If

            If (hdr_str = "DIF" Or hdr_str = "LDIF") Then
                ' DIF is the spread between the highest and lowest valid EGT totals already met in
                ' this row.
                data_carrier = max_t2 - min_t2
                data_str = Str(data_carrier)
                Rec_Str = Rec_Str & "," & data_str
            ElseIf (hdr_str = "RDIF") Then
                data_carrier = max_right - min_right
                data_str = Str(data_carrier)
                Rec_Str = Rec_Str & "," & data_str
            Else
                If (Header(hdr_idx).scale_val = 1.0) Then
                    If (hdr_str = "LAT" Or hdr_str = "LNG") Then
                        Try
                            ' Coordinates are held in hundredths of minutes: degrees are value \
                            ' 6000, then minutes and hundredths follow. Example: 225075 gives
                            ' "N37.30.75"; a negative LNG gets "W" and three degree digits.
                            mask = data_carrier
                            lat_temp = 0
                            If (mask < 0) Then
                                lat_temp = 1
                                mask = -mask
                            End If
                            lo_byte_lat_min = mask \ (60 * 100)
                            mask = mask - (lo_byte_lat_min * 6000)
                            If (hdr_str = "LNG") Then
                                If (lat_temp = 1) Then
                                    data_str = "W"
                                Else
                                    data_str = "E"
                                End If
                                data_str = data_str & String.Format("{0:d3}", lo_byte_lat_min)
                            Else
                                If (lat_temp = 1) Then
                                    data_str = "S"
                                Else
                                    data_str = "N"
                                End If
                                data_str = data_str & String.Format("{0:d2}", lo_byte_lat_min)
                            End If
                            data_str = data_str & "." & String.Format("{0:d2}", mask \ 100) & "."
                            mask = mask - ((mask \ 100) * 100)
                            data_str = data_str & String.Format("{0:d2}", mask)
                        Catch ex As Exception
                            data_str = ""
                        End Try
                    Else
                        data_str = Str(data_carrier)
                    End If
                    If (hdr_str = "MARK") Then

                        ' MARK codes: 1 shows "X"; 2 and 4 switch the clock to 1-second steps, and
                        ' 3 and 5 put back the flight's interval. The change applies from the
                        ' clock step after this row.
                        Select Case data_carrier
                            Case 0
                                data_str = ""
                            Case 1
                                data_str = "X"
                            Case 4
                                data_str = "<"
                                Record_Interval = 1
                            Case 5
                                data_str = ">"
                                Record_Interval = Original_Interval
                            Case 2
                                data_str = "["
                                Record_Interval = 1
                            Case 3
                                data_str = "]"
                                Record_Interval = Original_Interval
                            Case Else

                        End Select
                    End If
                Else
                    ' Scaled columns are divided by their scale and shown with one decimal.
                    data_str = Format$(data_carrier / Header(hdr_idx).scale_val, "##0.0")

                    Dim NumberDecimalSeparator As String
                    NumberDecimalSeparator = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator.ToString

                    ' With a comma decimal separator the number is rebuilt with a period so it
                    ' does not split the comma-separated row. Example: 145 at scale 10 formats as
                    ' "14,5" and becomes "14.5".
                    If NumberDecimalSeparator = "," Then
                        Dim tmpData() As String
                        tmpData = Split(data_str, NumberDecimalSeparator)
                        data_str = tmpData(0) + "." + tmpData(1)
                    End If
                End If
                ' "NA" appears only when the low part is invalid and the high part is absent or
                ' also invalid.
                If Not (Data_Bytes(lo_byte, lo_bit).is_valid) Then
                    If (hi_byte <> -1) Then
                        If (Not (Data_Bytes(hi_byte, hi_bit).is_valid)) Then
                            Rec_Str = Rec_Str & "," & "NA"
                        Else
                            Rec_Str = Rec_Str & "," & data_str
                        End If
                    Else 'inner most one
                        Rec_Str = Rec_Str & "," & "NA"
                    End If
                Else
                    Rec_Str = Rec_Str & "," & data_str
                End If
            End If
        Next

        If FltYY >= 75 Then
            tmp_str = "19" & pad(FltYY, 2, "0")
        Else
            tmp_str = "20" & pad(FltYY, 2, "0")
        End If

        If (FltSS >= 60) Then
            FltMM = FltMM + FltMM
            FltSS = FltSS - 60
        End If
        If (FltMM >= 60) Then
            FltHH = FltHH + FltHH
            FltMM = FltMM - 60
        End If
        If (FltHH >= 24) Then
            FltHH = FltHH - 24
            FltDD = FltDD + 1
        End If

        ' The timestamp shows the clock before this record's interval is added, so the first row
        ' carries the header time.
        tmp_time = getTimeString()
        increment_time()


        Return tmp_time & Rec_Str
    End Function
    ''' <summary>
    ''' Formats the row clock as a current-culture date-time string, expanding the two-digit year
    ''' (75 and up to 19xx, else 20xx). When the fields do not form a valid date, such as day 31 of
    ''' a 30-day month after increment_time rolled the day, it uses day 1 of the next month, and
    ''' month 1 of the next year after month 12.
    ''' </summary>
    Private Function getTimeString() As String
        Dim tmp_yyyy, tmp_mn, tmp_dd, tmp_hh, tmp_mm, tmp_ss As String

        If (FltYY >= 75) Then
            tmp_yyyy = "19" + pad(FltYY, 2, "0")
        Else
            tmp_yyyy = "20" + pad(FltYY, 2, "0")
        End If
        tmp_mn = pad(FltMN, 2, "0")
        tmp_dd = pad(FltDD, 2, "0")
        tmp_hh = pad(FltHH, 2, "0")
        tmp_mm = pad(FltMM, 2, "0")
        tmp_ss = pad(FltSS, 2, "0")
        Try
            Return New Date(CInt(tmp_yyyy), CInt(tmp_mn), CInt(tmp_dd), CInt(tmp_hh), CInt(tmp_mm), CInt(tmp_ss)).ToString
        Catch ex As Exception
            tmp_dd = 1
            tmp_mn = tmp_mn + 1
            If (Val(tmp_mn) > 12) Then
                tmp_mn = 1
                tmp_yyyy = tmp_yyyy + 1
            End If
            Return New Date(CInt(tmp_yyyy), CInt(tmp_mn), CInt(tmp_dd), CInt(tmp_hh), CInt(tmp_mm), CInt(tmp_ss)).ToString
        End Try

    End Function
    Private Function checkCRB(ByVal cfg_data As Long) As Boolean
        If (isEDM930 And SW_Version = 107 And Convert.ToInt32(Build_Num) >= 859) Then
            Return cfgBitOnCRB
        Else
            Dim isCrbBit As Boolean
            If (cfg_data And Bit_Mask(7)) Then
                isCrbBit = True
            Else
                isCrbBit = False
            End If

            Dim isHpByt As Boolean

            If (cfg_data And Bit_Mask(8)) Then
                isHpByt = True
            Else
                isHpByt = False
            End If

            If (isCrbBit And Not isHpByt) Then
                Return True
            Else
                Return False
            End If

        End If

    End Function

    '--------End Public Function---------'
    Private Structure ctl_byte_struct
        ''' <summary>
        ''' Per data group in the current record: whether a control byte was present, that byte's
        ''' value and the group's sign byte.
        ''' </summary>
        Public exist As Boolean
        Public ctl_byt_idx As Integer
        Public sgn_byt_idx As Integer
    End Structure
    Private Structure data_byte_struct
        ''' <summary>
        ''' One decoded data byte: value already multiplied by 256 for high parts, sign taken from
        ''' the sign byte, and is_valid false for a raw zero.
        ''' </summary>
        Public name As String
        Public value As Long
        Public sign As Boolean
        Public is_valid As Boolean
    End Structure

    Private Structure header_index_struct
        ''' <summary>
        ''' Entry of the column list built by OpenFlight; idx -1 ends the list.
        ''' </summary>
        Public idx As Integer
        Public name As String
    End Structure
    ''' <summary>
    ''' Names for the Flt_State values; the code itself uses the numbers.
    ''' </summary>
    Private Enum flt_states
        flt_sel_state = 1
        flt_scan_state = 2
        flt_open_state = 3
        flt_read_state = 4
        flt_mult_state = 5
        flt_err_state = -1
    End Enum

    Public Structure flight_record_struct
        ''' <summary>
        ''' One flight from $D: start, size and found are corrected by CheckFlights, and the
        ''' remaining fields are filled by scan_flight_header and ScanFile.
        ''' </summary>
        Public id As Integer
        Public rec_cont As Long
        Public size As Long
        Public start As Long
        Public dat_e As String
        Public time As String
        Public interval As Integer
        Public duration As String
        Public fuelunit As Integer
        Public horsepower As Integer
        Public rec_start As Long
        Public found As Boolean
    End Structure
    Private Structure header_struct
        'lookup table entry for managing the config words
        Public cfg_byt_idx As Integer
        Public cfg_bit_idx As Integer
        Public hdr_str As String
        Public scale_val As Single
        Public m_lo_byt_idx As Integer
        Public m_lo_bit_idx As Integer
        Public m_hi_byt_idx As Integer
        Public m_hi_bit_idx As Integer
        ''' <summary>
        ''' Last value shown for this column; each record's change is added to it.
        ''' </summary>
        Public running_total As Double
    End Structure
    ''' <summary>
    ''' Bits OR'ed into rec_mask by the header parser; all seven sum to 127.
    ''' </summary>
    Private Enum record_mask_bits
        A_mask = 1
        C_mask = 2
        D_mask = 4
        F_mask = 8
        L_mask = 16
        T_mask = 32
        U_mask = 64
    End Enum
    Private Enum CBitIDX
        CBIT0
        CBIT1
        CBIT2
        CBIT3
        CBIT4
        CBIT5
        CBIT6
        CBIT7
    End Enum
    Private Enum CBytIDX
        CBYT0
        CBYT1
        CBYT2
        CBYT3
        CBYT4
        CBYT5
        CBYT6
        CBYT7
        CBYT8
        CBYT9
        CBYT10
        CBYT11
        CBYT12
        CBYT13
        CBYT14
        CBYT15
    End Enum

    '------------------- error messages -----'

    Private Const FileNotFound_Err_Msg As String = "File Not Found!"
    Private Const FileNotSelected_Err_Msg As String = "File Not Selected!"
    Private Const FlightNotSelected_Err_Msg As String = "Flight Not Selected!"
    Private Const FlightIdNotFound_Err_Msg As String = "Flight Not Found"
    Private Const DollarRecChkSum_Err_Msg As String = "Invalid File Header Record"
    Private Const FltHdrRecChkSumErr_Msg As String = "Invalid Flight Header Record"
    Private Const DataRecChkSum_Err_Msg As String = "Invalid Data Record"
    Private Const Eof_Err_Msg As String = "Premature End of File!"
    Private Const MissingHdrErr_Msg As String = "Missing File Header!"
    Private Const InvalidHdr_Err_Msg As String = "Invalid File Header!"
    Private Const InvalidPalmFile_Err_Msg As String = "Invalid PDB File!"
    Private Const InvalidFlightDate_Err_Msg As String = "Record Invalid Flight Date!"
    Private Const InvalidFligthTime_Err_Msg As String = "Record Invalid Flight Time!"
    Private Const NoDataInFile_Err_Msg As String = "No Data in File!"

    ''' <summary>
    ''' Also sizes Header and Header_Index, and sets the 100-byte tail that FindDollarV searches.
    ''' </summary>
    Private Const MAX_FLIGHTS As Integer = 100


    ''' <summary>
    ''' One entry per data group 0 to 15, refilled for each record.
    ''' </summary>
    Private Ctrl_Byte(15) As ctl_byte_struct
    Private Bit_Mask(15) As Long      ' 2 to the power of i; 0 <= i < 16 

    ''' <summary>
    ''' 101 entries, enough for the largest table with 96 entries.
    ''' </summary>
    Private Header(MAX_FLIGHTS) As header_struct
    Private MAX_HDR As Integer
    ''' <summary>
    ''' Repeats of the current record still to be returned by ReadRecord.
    ''' </summary>
    Private Mult_Cnt As Integer

    ''' <summary>
    ''' Indexed by group and bit; groups 0-15 and bits 0-7 are used.
    ''' </summary>
    Private Data_Bytes(16, 8) As data_byte_struct

    Private Col_Hdr_Str As String

    ''' <summary>
    ''' Column list plus its -1 marker; 101 slots hold up to 100 columns and the marker.
    ''' </summary>
    Private Header_Index(MAX_FLIGHTS) As header_index_struct

    ''' <summary>
    ''' Keeps the last row's values so repeat records can return them again.
    ''' </summary>
    Private Rec_Str As String

    ''' <summary>
    ''' Fills Bit_Mask with powers of two from 1 to 32768, so Bit_Mask(10) is 1024; every mask
    ''' lookup depends on this running first.
    ''' </summary>
    Public Sub New()
        Dim i As Integer
        Bit_Mask(0) = 1
        For i = 1 To 15
            Bit_Mask(i) = Bit_Mask(i - 1) * 2
        Next i

    End Sub

End Class
End Namespace
