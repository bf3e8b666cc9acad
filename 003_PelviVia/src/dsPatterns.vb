''' <summary>
''' Typed DataSet of the patterns sent to the machine, saved as Patterns.xml: one dtPatterns row
''' per send with the slot (Programs), the pattern name and the send date as text.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class dsPatterns
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "dsPatterns"
        ' The only table; the dtPatterns property looks it up by the name its constructor passes,
        ' so both names must stay the same.
        Tables.Add(New dtPatternsDataTable())
    End Sub

    Public ReadOnly Property dtPatterns() As dtPatternsDataTable
        Get
            Return CType(Tables("dtPatterns"), dtPatternsDataTable)
        End Get
    End Property

    <System.ComponentModel.DesignerCategory("code")> _
    Public Class dtPatternsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtPatterns")
            ' All three columns hold text, so the send date sorts and compares as a string, not as
            ' a date.
            Columns.Add("Programs", GetType(String))
            Columns.Add("Name", GetType(String))
            Columns.Add("Date", GetType(String))
        End Sub

        Public Function NewdtPatternsRow() As dtPatternsRow
            ' NewRow builds the row through NewRowFromBuilder, so this cast holds; the row joins
            ' the table only through AdddtPatternsRow.
            Return CType(NewRow(), dtPatternsRow)
        End Function

        Public Sub AdddtPatternsRow(ByVal row As dtPatternsRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtPatternsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            ' Tells the DataTable which row class to create, matching NewRowFromBuilder.
            Return GetType(dtPatternsRow)
        End Function
    End Class

    Public Class dtPatternsRow
        Inherits DataRow

        ''' <summary>
        ''' Friend, so outside code gets rows only from NewdtPatternsRow.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Programs() As String
            Get
                ' A column never set holds DBNull, which ToString turns into an empty string.
                Return Me("Programs").ToString
            End Get
            Set(ByVal value As String)
                Me("Programs") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me("Name").ToString
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes the column named Date.
        ''' </summary>
        Public Property _Date() As String
            Get
                Return Me("Date").ToString
            End Get
            Set(ByVal value As String)
                Me("Date") = value
            End Set
        End Property
    End Class
End Class
