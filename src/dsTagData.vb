''' <summary>
''' Typed data set of the tags listed on the Visibility tab.
''' </summary>
Partial Public Class dsTagData
    Inherits DataSet

    ''' <summary>
    ''' Made once in the constructor and added to Tables, so it and Tables("TagData") are the same
    ''' table.
    ''' </summary>
    Public ReadOnly Property TagData As TagDataDataTable

    Public Sub New()
        DataSetName = "dsTagData"
        TagData = New TagDataDataTable()
        Tables.Add(TagData)
    End Sub

    Partial Public Class TagDataDataTable
        Inherits TypedTableBase(Of TagDataRow)

        Public Sub New()
            TableName = "TagData"
            ' These column names must match the strings the TagDataRow properties index by; a name
            ' missing from the table makes that property throw.
            Columns.Add("_Id", GetType(String))
            Columns.Add("JobNbr", GetType(String))
            Columns.Add("_Assembly", GetType(String))
            Columns.Add("Component", GetType(Integer))
            Columns.Add("Type", GetType(String))
            Columns.Add("Height", GetType(Decimal))
            Columns.Add("Width", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' NewRow builds its row through NewRowFromBuilder, so the cast holds; the row stays
        ''' detached, with every column DBNull, until AddTagDataRow adds it.
        ''' </summary>
        Public Function NewTagDataRow() As TagDataRow
            Return CType(NewRow(), TagDataRow)
        End Function

        Public Sub AddTagDataRow(ByVal row As TagDataRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Lets the base DataTable create further tables of this typed class, as when it clones or
        ''' copies this one.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New TagDataDataTable()
        End Function

        ''' <summary>
        ''' Every row this table creates, including rows added by loading data, is built here as a
        ''' TagDataRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New TagDataRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(TagDataRow)
        End Function
    End Class

    Partial Public Class TagDataRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, as only the table's NewRowFromBuilder calls it: a DataRowBuilder comes only from
        ''' a DataTable.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property _Id As String
            Get
                ' CStr throws on a DBNull, so reading a column of a new row before it is set
                ' fails; the same holds for CInt and CDec in the getters below.
                Return CStr(Me("_Id"))
            End Get
            Set(value As String)
                Me("_Id") = value
            End Set
        End Property

        Public Property JobNbr As String
            Get
                Return CStr(Me("JobNbr"))
            End Get
            Set(value As String)
                Me("JobNbr") = value
            End Set
        End Property

        Public Property _Assembly As String
            Get
                Return CStr(Me("_Assembly"))
            End Get
            Set(value As String)
                Me("_Assembly") = value
            End Set
        End Property

        Public Property Component As Integer
            Get
                Return CInt(Me("Component"))
            End Get
            Set(value As Integer)
                Me("Component") = value
            End Set
        End Property

        Public Property Type As String
            Get
                Return CStr(Me("Type"))
            End Get
            Set(value As String)
                Me("Type") = value
            End Set
        End Property

        Public Property Height As Decimal
            Get
                Return CDec(Me("Height"))
            End Get
            Set(value As Decimal)
                Me("Height") = value
            End Set
        End Property

        Public Property Width As Decimal
            Get
                Return CDec(Me("Width"))
            End Get
            Set(value As Decimal)
                Me("Width") = value
            End Set
        End Property
    End Class

End Class
