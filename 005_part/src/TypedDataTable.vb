''' <summary>
''' Base of the small hand-written typed tables of this library: rows of type TRow, For Each over
''' the rows, Count and Item. A table's constructor gives its name and columns.
''' </summary>
Public MustInherit Class TypedDataTable(Of TRow As DataRow)
    Inherits DataTable
    Implements IEnumerable

    ''' <summary>
    ''' Columns are added in the order given, so that order becomes the column order of every row
    ''' and the positional order that AddTypedRow's values must follow.
    ''' </summary>
    Protected Sub New(ByVal name As String, ByVal ParamArray columns() As DataColumn)
        MyBase.New(name)
        Me.Columns.AddRange(columns)
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            ' Rows still holds rows marked Deleted until AcceptChanges, so such rows are counted
            ' here.
            Return Me.Rows.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            ' The cast holds because NewRowFromBuilder creates rows of TRow. An index outside 0 to
            ' Count - 1 throws from Rows before the cast runs.
            Return CType(Me.Rows(index), TRow)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        ' The enumerator yields rows as Object in Rows order, so callers cast each item to TRow.
        Return Me.Rows.GetEnumerator()
    End Function

    ''' <summary>
    ''' DataTable uses the returned type for the rows it creates, which keeps it in step with
    ''' NewRowFromBuilder.
    ''' </summary>
    Protected Overrides Function GetRowType() As Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
        ' A plain DataRow is built by the base. Any other TRow needs a constructor taking a single
        ' DataRowBuilder, which may be public or non-public; without one, CreateInstance throws
        ' MissingMethodException.
        If GetType(TRow) Is GetType(DataRow) Then Return MyBase.NewRowFromBuilder(builder)
        Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic,
                                              Nothing, New Object() {builder}, Nothing), TRow)
    End Function

    Protected Shared Function Column(ByVal name As String, ByVal type As Type, Optional ByVal autoIncrement As Boolean = False) As DataColumn
        Dim c As New DataColumn(name, type)
        If autoIncrement Then
            c.AutoIncrement = True
            ' A seed and step of -1 number new rows -1, -2, -3 and so on, so they never equal the
            ' positive key values of rows that are already loaded.
            c.AutoIncrementSeed = -1
            c.AutoIncrementStep = -1
        End If
        Return c
    End Function

    Protected Function NewTypedRow() As TRow
        Return CType(Me.NewRow(), TRow)
    End Function

    Protected Function AddTypedRow(ByVal ParamArray values() As Object) As TRow
        ' Rows.Add fills columns by position and returns a row made through NewRowFromBuilder, so
        ' the cast to TRow holds. Passing more values than there are columns throws
        ' ArgumentException.
        Return CType(Me.Rows.Add(values), TRow)
    End Function
End Class
