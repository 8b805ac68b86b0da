' Stand-in for the Office Web Components spreadsheet objects (OWC: Worksheet, Range), written from
' the program's calls. The worksheet keeps a real cell store (row, column -> value) and a list of
' format settings (font size/bold, alignment) in the order they were made; column
' widths, frozen panes and protection are kept as set. Export writes the cells to a text file, one
' row a line, cells separated by tabs. AxOWC.AxSpreadsheet shows a worksheet as a grid.
Namespace OWC

    Public Enum SheetHAlignEnum
        ssHAlignLeft = 1
    End Enum

    Public Enum SheetVAlignEnum
        ssVAlignTop = 1
    End Enum

    Public Class Worksheet
        Public Const MaxRows As Integer = 65536
        Public Const MaxColumns As Integer = 256

        Friend ReadOnly Cells As New Dictionary(Of Long, Object)
        Friend ReadOnly Formats As New List(Of FormatRule)
        Friend ReadOnly ColumnWidths As New Dictionary(Of Integer, Double)
        Friend FrozenRows, FrozenColumns As Integer
        Friend Selection As Range
        Friend Owner As Control

        Public ReadOnly Property Protection As New SheetProtection

        Friend Shared Function Key(ByVal row As Integer, ByVal col As Integer) As Long
            Return CLng(row) * 1000 + col
        End Function

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        ''' <summary>A cell or block by address ("A1", "b1:e1"), or the block from the first address to the second.</summary>
        Public Function Range(ByVal address As String, Optional ByVal address2 As String = Nothing) As Range
            Dim parts() As String = address.Split(":"c)
            Dim a As Point = ParseCell(parts(0))
            Dim b As Point = ParseCell(If(address2, parts(parts.Length - 1)))
            Return New Range(Me, Math.Min(a.Y, b.Y), Math.Min(a.X, b.X), Math.Max(a.Y, b.Y), Math.Max(a.X, b.X))
        End Function

        ''' <summary>"C15" -> column 3 (X), row 15 (Y).</summary>
        Private Shared Function ParseCell(ByVal cell As String) As Point
            Dim s As String = cell.Trim().ToUpperInvariant()
            Dim col As Integer = 0, i As Integer = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                col = col * 26 + (AscW(s(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If col = 0 OrElse i = s.Length Then Throw New ArgumentException("Bad cell address: " & cell)
            Return New Point(col, Integer.Parse(s.Substring(i)))
        End Function

        ''' <summary>The block from the first to the last row and column that hold a value.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                If Cells.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Dim r1 As Integer = Integer.MaxValue, c1 As Integer = Integer.MaxValue, r2 As Integer = 0, c2 As Integer = 0
                For Each k As Long In Cells.Keys
                    Dim r As Integer = CInt(k \ 1000), c As Integer = CInt(k Mod 1000)
                    r1 = Math.Min(r1, r) : r2 = Math.Max(r2, r) : c1 = Math.Min(c1, c) : c2 = Math.Max(c2, c)
                Next
                Return New Range(Me, r1, c1, r2, c2)
            End Get
        End Property

        ''' <summary>All rows of the sheet.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns, OWC.Range.Part.Rows)
            End Get
        End Property

        Friend Function CellText(ByVal row As Integer, ByVal col As Integer) As String
            Dim v As Object = Nothing
            If Cells.TryGetValue(Key(row, col), v) AndAlso v IsNot Nothing Then Return v.ToString()
            Return ""
        End Function

        ''' <summary>The latest setting of a format that covers the cell, or the default.</summary>
        Friend Function FormatOf(ByVal row As Integer, ByVal col As Integer, ByVal what As String, ByVal defaultValue As Object) As Object
            Dim v As Object = defaultValue
            For Each f As FormatRule In Formats
                If f.What = what AndAlso row >= f.R1 AndAlso row <= f.R2 AndAlso col >= f.C1 AndAlso col <= f.C2 Then v = f.Value
            Next
            Return v
        End Function

        Friend Function ColumnWidthOf(ByVal col As Integer) As Double
            Dim w As Double
            If ColumnWidths.TryGetValue(col, w) Then Return w
            Return 64
        End Function

        ''' <summary>Writes the cells from A1 to the last used cell, one row a line, tab between cells.</summary>
        Public Sub Export(ByVal fileName As String)
            Dim used As Range = UsedRange
            Using w As New IO.StreamWriter(fileName)
                For r As Integer = 1 To used.R2
                    Dim line As New List(Of String)
                    For c As Integer = 1 To used.C2
                        line.Add(CellText(r, c).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
                    Next
                    w.WriteLine(String.Join(vbTab, line))
                Next
            End Using
        End Sub

        ''' <summary>Moves cells and formats at or below row down by n rows; n < 0 moves them up over the -n rows above row, which go.</summary>
        Friend Sub ShiftRows(ByVal row As Integer, ByVal n As Integer)
            Dim lo As Integer = row + Math.Min(n, 0)
            Dim moved As New Dictionary(Of Long, Object)
            For Each kv As KeyValuePair(Of Long, Object) In Cells
                Dim r As Integer = CInt(kv.Key \ 1000), c As Integer = CInt(kv.Key Mod 1000)
                If r < lo Then
                    moved(kv.Key) = kv.Value
                ElseIf r >= row Then
                    moved(Key(r + n, c)) = kv.Value
                End If
            Next
            Cells.Clear()
            For Each kv As KeyValuePair(Of Long, Object) In moved
                Cells(kv.Key) = kv.Value
            Next
            For Each f As FormatRule In Formats
                If f.R2 < MaxRows Then
                    If f.R1 >= row Then
                        f.R1 += n
                    ElseIf f.R1 >= lo Then
                        f.R1 = lo
                    End If
                    If f.R2 >= row Then
                        f.R2 += n
                    ElseIf f.R2 >= lo Then
                        f.R2 = lo - 1
                    End If
                End If
            Next
            Formats.RemoveAll(Function(f) f.R2 < f.R1)
            ' Rows inserted or deleted inside the frozen rows widen or narrow them.
            If FrozenRows >= row Then
                FrozenRows += n
            ElseIf FrozenRows >= lo Then
                FrozenRows = lo - 1
            End If
            Changed()
        End Sub
    End Class

    Public Class SheetProtection
        Public Property Enabled As Boolean
    End Class

    Friend Class FormatRule
        Public R1, C1, R2, C2 As Integer
        Public What As String
        Public Value As Object
    End Class

    ''' <summary>A block of cells R1..R2 x C1..C2 (1-based) of a worksheet.</summary>
    Public Class Range
        Friend Enum Part
            Cells
            Rows
            Columns
        End Enum
        Friend ReadOnly Sheet As Worksheet
        Friend R1, C1, R2, C2 As Integer
        Private ReadOnly kind As Part

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, Optional ByVal kind As Part = Part.Cells)
            Me.Sheet = sheet : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2 : Me.kind = kind
        End Sub

        ''' <summary>Value of the first cell; setting it sets every cell of the block.</summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Sheet.Cells.TryGetValue(Worksheet.Key(R1, C1), v)
                Return v
            End Get
            Set(value As Object)
                For r As Integer = R1 To R2
                    For c As Integer = C1 To C2
                        If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "") Then
                            Sheet.Cells.Remove(Worksheet.Key(r, c))
                        Else
                            Sheet.Cells(Worksheet.Key(r, c)) = value
                        End If
                    Next
                Next
                Sheet.Changed()
            End Set
        End Property

        ''' <summary>Text of the first cell as shown.</summary>
        Public ReadOnly Property Text As String
            Get
                Return Sheet.CellText(R1, C1)
            End Get
        End Property

        Public ReadOnly Property Row As Integer
            Get
                Return R1
            End Get
        End Property

        ''' <summary>Rows of the block, as a collection (Count, Item(i)).</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, R1, C1, R2, C2, Part.Rows)
            End Get
        End Property

        ''' <summary>Columns(i): the i-th column of the block (1-based); without i, the columns as a collection.</summary>
        Public Function Columns(Optional ByVal index As Integer = 0) As Range
            If index = 0 Then Return New Range(Sheet, R1, C1, R2, C2, Part.Columns)
            Return New Range(Sheet, R1, C1 + index - 1, R2, C1 + index - 1)
        End Function

        ''' <summary>Rows, columns or cells in the block, by how the block was taken.</summary>
        Public ReadOnly Property Count As Integer
            Get
                Select Case kind
                    Case Part.Rows : Return R2 - R1 + 1
                    Case Part.Columns : Return C2 - C1 + 1
                    Case Else : Return (R2 - R1 + 1) * (C2 - C1 + 1)
                End Select
            End Get
        End Property

        ''' <summary>The i-th row (of Rows), column (of Columns) or cell (1-based).</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Range
            Get
                Select Case kind
                    Case Part.Columns : Return New Range(Sheet, R1, C1 + index - 1, R2, C1 + index - 1)
                    Case Part.Rows : Return New Range(Sheet, R1 + index - 1, C1, R1 + index - 1, C2)
                    Case Else
                        Dim w As Integer = C2 - C1 + 1
                        Dim r As Integer = R1 + (index - 1) \ w, c As Integer = C1 + (index - 1) Mod w
                        Return New Range(Sheet, r, c, r, c)
                End Select
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, R1, 1, R2, Worksheet.MaxColumns, Part.Rows)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, C1, Worksheet.MaxRows, C2, Part.Columns)
            End Get
        End Property

        Public ReadOnly Property Font As SheetFont
            Get
                Return New SheetFont(Me)
            End Get
        End Property

        Friend Sub SetFormat(ByVal what As String, ByVal v As Object)
            Sheet.Formats.Add(New FormatRule With {.R1 = R1, .C1 = C1, .R2 = R2, .C2 = C2, .What = what, .Value = v})
            Sheet.Changed()
        End Sub

        Public Property HAlignment As SheetHAlignEnum
            Get
                Return CType(Sheet.FormatOf(R1, C1, "HAlignment", SheetHAlignEnum.ssHAlignLeft), SheetHAlignEnum)
            End Get
            Set(value As SheetHAlignEnum)
                SetFormat("HAlignment", value)
            End Set
        End Property

        Public Property VAlignment As SheetVAlignEnum
            Get
                Return CType(Sheet.FormatOf(R1, C1, "VAlignment", SheetVAlignEnum.ssVAlignTop), SheetVAlignEnum)
            End Get
            Set(value As SheetVAlignEnum)
                SetFormat("VAlignment", value)
            End Set
        End Property

        ''' <summary>Width in pixels of the first column; setting it sets every column of the block.</summary>
        Public Property ColumnWidth As Double
            Get
                Return Sheet.ColumnWidthOf(C1)
            End Get
            Set(value As Double)
                For c As Integer = C1 To C2
                    Sheet.ColumnWidths(c) = value
                Next
                Sheet.Changed()
            End Set
        End Property

        Public Sub [Select]()
            Sheet.Selection = Me
            Sheet.Changed()
        End Sub

        ''' <summary>Keeps the rows above and the columns left of this cell in view.</summary>
        Public Sub FreezePanes()
            Sheet.FrozenRows = R1 - 1
            Sheet.FrozenColumns = C1 - 1
            Sheet.Changed()
        End Sub

        ''' <summary>Inserts n empty rows above the block's first row.</summary>
        Public Sub InsertRows(Optional ByVal n As Integer = 1)
            Sheet.ShiftRows(R1, n)
        End Sub

        ''' <summary>Deletes n rows from the block's first row down.</summary>
        Public Sub DeleteRows(Optional ByVal n As Integer = 1)
            Sheet.ShiftRows(R1 + n, -n)
        End Sub

        ''' <summary>Empties the cells of the block and drops the formats made for its rows.</summary>
        Public Sub Clear()
            Dim keys As New List(Of Long)(Sheet.Cells.Keys)
            For Each k As Long In keys
                Dim r As Integer = CInt(k \ 1000), c As Integer = CInt(k Mod 1000)
                If r >= R1 AndAlso r <= R2 AndAlso c >= C1 AndAlso c <= C2 Then Sheet.Cells.Remove(k)
            Next
            Sheet.Formats.RemoveAll(Function(f) f.R1 >= R1 AndAlso f.R2 <= R2 AndAlso f.C2 >= C1 AndAlso f.C1 <= C2)
            Sheet.Changed()
        End Sub
    End Class

    ''' <summary>Font settings of a block: reads give the first cell's, writes apply to the whole block.</summary>
    Public Class SheetFont
        Private ReadOnly rng As Range

        Friend Sub New(ByVal rng As Range)
            Me.rng = rng
        End Sub

        Public Property Size As Double
            Get
                Return CDbl(rng.Sheet.FormatOf(rng.R1, rng.C1, "Size", 10.0))
            End Get
            Set(value As Double)
                rng.SetFormat("Size", value)
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return CBool(rng.Sheet.FormatOf(rng.R1, rng.C1, "Bold", False))
            End Get
            Set(value As Boolean)
                rng.SetFormat("Bold", value)
            End Set
        End Property
    End Class

End Namespace
