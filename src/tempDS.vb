''' <summary>
''' Typed data set behind the slide browser's MySlides tab. The column order of the slides table
''' is the order in which btnTakeUp_Click writes the child elements of a my-slides entry.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Partial Public Class tempDS
    Inherits DataSet

    ''' <summary>
    ''' The only table in the set. The constructor creates it and adds it to Tables, and the slides
    ''' property returns this same instance, so rows added through either route end up in one table.
    ''' </summary>
    Private tableslides As slidesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "tempDS"
        Me.tableslides = New slidesDataTable()
        Me.Tables.Add(Me.tableslides)
    End Sub

    Public ReadOnly Property slides() As slidesDataTable
        Get
            Return Me.tableslides
        End Get
    End Property

    Partial Public Class slidesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("slides")
            ' Columns are added in this list's order, and all six are strings, slideNumber and
            ' thumbNail included, so callers must convert numbers or image data themselves.
            For Each columnName As String In New String() {"presentationName", "slideTitle", "subCategory", "slideNumber", "thumbNail", "keywords1"}
                Me.Columns.Add(columnName, GetType(String))
            Next
        End Sub

        ''' <summary>
        ''' DataTable calls this for each NewRow, so every row in the table is a slidesRow.
        ''' GetRowType below reports that same type, which lets rows be cast to slidesRow safely.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New slidesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(slidesRow)
        End Function
    End Class

    Partial Public Class slidesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property slideTitle() As String
            Get
                ' A cell that was never set holds DBNull, and CType of DBNull to String throws
                ' InvalidCastException. Each getter here therefore fails on a missing column value
                ' rather than returning Nothing.
                Return CType(Me("slideTitle"), String)
            End Get
        End Property

        Public ReadOnly Property slideNumber() As String
            Get
                Return CType(Me("slideNumber"), String)
            End Get
        End Property

        Public ReadOnly Property thumbNail() As String
            Get
                Return CType(Me("thumbNail"), String)
            End Get
        End Property

        Public ReadOnly Property keywords1() As String
            Get
                Return CType(Me("keywords1"), String)
            End Get
        End Property
    End Class

End Class
