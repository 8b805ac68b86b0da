Option Strict Off
Option Explicit On

Namespace EzPlot7._9
    ''' <summary>
    ''' Typed DataSet over the FLTFILE table, filled by frmFltInfo (daFLTFILE maps "Table" to "FLTFILE").
    ''' Like a designer-made typed row, a text property throws StrongTypingException when its column is
    ''' DBNull; frmFltInfo catches that for Crew and Weather and shows "".
    ''' </summary>
    Public Class dsFLTFILE
        Inherits DataSet

        ''' <summary>
        ''' The set's only table. It is created once in the constructor, and the FLTFILE property
        ''' hands back this same instance each time.
        ''' </summary>
        Private tableFLTFILE As FLTFILEDataTable

        Public Sub New()
            MyBase.New()
            Me.DataSetName = "dsFLTFILE"
            tableFLTFILE = New FLTFILEDataTable()
            Me.Tables.Add(tableFLTFILE)
        End Sub

        Public ReadOnly Property FLTFILE() As FLTFILEDataTable
            Get
                Return tableFLTFILE
            End Get
        End Property

        Public Class FLTFILEDataTable
            Inherits DataTable

            Public Sub New()
                ' The table name "FLTFILE" is the target a table mapping must name, and it is also
                ' the name quoted in the StrongTypingException message.
                MyBase.New("FLTFILE")
                ' No primary key or AllowDBNull limits are set, so any of these columns may hold
                ' DBNull. Flt_Num and Flt_Interval are Short, which is why an incoming value
                ' outside -32768 to 32767 cannot be stored in them.
                Me.Columns.Add("Flt_File_ID", GetType(Integer))
                Me.Columns.Add("Data_File_ID", GetType(Integer))
                Me.Columns.Add("Flt_Info", GetType(String))
                Me.Columns.Add("Flt_Num", GetType(Short))
                Me.Columns.Add("Flt_Interval", GetType(Short))
                Me.Columns.Add("Flt_Duration", GetType(Double))
                Me.Columns.Add("Start_DateTime", GetType(Date))
                Me.Columns.Add("Crew", GetType(String))
                Me.Columns.Add("Weather", GetType(String))
            End Sub

            ''' <summary>
            ''' GetRowType and NewRowFromBuilder together make NewRow and a fill produce FLTFILERow
            ''' objects, so casting this table's rows to FLTFILERow works.
            ''' </summary>
            Protected Overrides Function GetRowType() As System.Type
                Return GetType(FLTFILERow)
            End Function

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New FLTFILERow(builder)
            End Function
        End Class

        Public Class FLTFILERow
            Inherits DataRow

            ''' <summary>
            ''' Friend keeps row creation inside the table's builder path.
            ''' </summary>
            Friend Sub New(ByVal rb As DataRowBuilder)
                MyBase.New(rb)
            End Sub

            ''' <summary>
            ''' IsNull is checked before the cast, so a DBNull Crew gives "The value for column
            ''' 'Crew' in table 'FLTFILE' is DBNull." instead of a cast error.
            ''' </summary>
            Private Function TextOf(ByVal column As String) As String
                If Me.IsNull(column) Then
                    Throw New StrongTypingException("The value for column '" & column & "' in table 'FLTFILE' is DBNull.")
                End If
                Return CType(Me(column), String)
            End Function

            ''' <summary>
            ''' Only the three text columns have properties; numeric and date columns are read
            ''' through the row indexer.
            ''' </summary>
            Public ReadOnly Property Flt_Info() As String
                Get
                    Return TextOf("Flt_Info")
                End Get
            End Property

            Public ReadOnly Property Crew() As String
                Get
                    Return TextOf("Crew")
                End Get
            End Property

            Public ReadOnly Property Weather() As String
                Get
                    Return TextOf("Weather")
                End Get
            End Property
        End Class

    End Class
End Namespace
