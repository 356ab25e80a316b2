''' <summary>
''' Typed DataSet shared by the editor and the database library (one file linked into both): the
''' database list (Databases.xml), the project, contact and invoice pick lists, the database fields
''' and sections kept as DataSet XML under "MidaRix Support", the query parameters and the template
''' list.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Public Class DatabaseDataset
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "DatabaseDataset"
        ' A fixed en-US locale makes string comparison, sorting and key matching in every table
        ' behave the same on any user's machine, whatever the system culture is.
        Me.Locale = New Globalization.CultureInfo("en-US")
        ' Each table's constructor names it, and the typed properties below look the tables up by
        ' those names, so a table name and its property's lookup string must stay identical or the
        ' property returns Nothing.
        Me.Tables.Add(New DatabasesDataTable)
        Me.Tables.Add(New ProjectListDataTable)
        Me.Tables.Add(New ContactListDataTable)
        Me.Tables.Add(New InvoiceListDataTable)
        Me.Tables.Add(New DatabaseFieldsDataTable)
        Me.Tables.Add(New DatabaseSectionsDataTable)
        Me.Tables.Add(New DatabaseParametersDataTable)
        Me.Tables.Add(New TemplateListDataTable)
    End Sub

    Public ReadOnly Property Databases() As DatabasesDataTable
        Get
            ' The cast is safe only because the constructor added a DatabasesDataTable under
            ' exactly this name; a renamed table or a replaced table of another type would make
            ' the lookup return Nothing or the cast throw.
            Return CType(Me.Tables("Databases"), DatabasesDataTable)
        End Get
    End Property

    Public ReadOnly Property ProjectList() As ProjectListDataTable
        Get
            Return CType(Me.Tables("ProjectList"), ProjectListDataTable)
        End Get
    End Property

    Public ReadOnly Property ContactList() As ContactListDataTable
        Get
            Return CType(Me.Tables("ContactList"), ContactListDataTable)
        End Get
    End Property

    Public ReadOnly Property InvoiceList() As InvoiceListDataTable
        Get
            Return CType(Me.Tables("InvoiceList"), InvoiceListDataTable)
        End Get
    End Property

    Public ReadOnly Property DatabaseFields() As DatabaseFieldsDataTable
        Get
            Return CType(Me.Tables("DatabaseFields"), DatabaseFieldsDataTable)
        End Get
    End Property

    Public ReadOnly Property DatabaseSections() As DatabaseSectionsDataTable
        Get
            Return CType(Me.Tables("DatabaseSections"), DatabaseSectionsDataTable)
        End Get
    End Property

    Public ReadOnly Property DatabaseParameters() As DatabaseParametersDataTable
        Get
            Return CType(Me.Tables("DatabaseParameters"), DatabaseParametersDataTable)
        End Get
    End Property

    Public ReadOnly Property TemplateList() As TemplateListDataTable
        Get
            Return CType(Me.Tables("TemplateList"), TemplateListDataTable)
        End Get
    End Property

    ''' <summary>
    ''' Common part of the tables: typed rows, For Each, Count and Item, and the key lookup.
    ''' </summary>
    Public MustInherit Class TypedTable(Of TRow As DataRow)
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' columns is a flat list of name/type pairs read two at a time. For ("Index",
        ''' GetType(Integer), "Caption", GetType(String)), i = 0 adds Index as Integer and i = 2
        ''' adds Caption as String. An odd count throws when the missing type is read.
        ''' </summary>
        Protected Sub New(ByVal name As String, ByVal key As String, ByVal ParamArray columns() As Object)
            MyBase.New(name)
            For i As Integer = 0 To columns.Length - 1 Step 2
                Me.Columns.Add(CStr(columns(i)), CType(columns(i + 1), Type))
            Next
            ' The key is set only after all columns exist, because it must name one of them.
            ' Setting a primary key also makes that column unique and non-null, and Find works
            ' only on tables built with a key.
            If key IsNot Nothing Then Me.PrimaryKey = New DataColumn() {Me.Columns(key)}
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                ' Count duplicates Rows.Count so callers can treat the table like a typed list.
                Return Me.Rows.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
            Get
                ' The index is a position in Rows, not a key value; an index outside 0..Count-1
                ' throws.
                Return CType(Me.Rows(index), TRow)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Enumeration yields the rows in Rows order; a For Each with a typed loop variable
            ' casts each element.
            Return Me.Rows.GetEnumerator()
        End Function

        Protected Overrides Function GetRowType() As Type
            ' DataTable uses this type when it builds rows, so NewRow and Rows.Add hand back TRow
            ' instances that the casts in Item, Find and AddValues depend on.
            Return GetType(TRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' The row constructors are not public, so the lookup includes NonPublic instance
            ' constructors and passes the builder as their single argument.
            Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic,
                                                  Nothing, New Object() {builder}, Nothing), TRow)
        End Function

        Protected Function Find(ByVal key As Object) As TRow
            ' Rows.Find returns Nothing when no row has the key, and the cast keeps it Nothing.
            ' Key matching follows the table's case sensitivity, which is off by default, so "abc"
            ' finds a row keyed "ABC".
            Return CType(Me.Rows.Find(key), TRow)
        End Function

        Protected Function AddValues(ByVal ParamArray values() As Object) As TRow
            ' Rows.Add(values) fills the columns in the order the constructor created them, so
            ' values must follow that order. A repeated or null key value throws and adds nothing.
            Return CType(Me.Rows.Add(values), TRow)
        End Function
    End Class

    ''' <summary>
    ''' Common part of the rows: a column's value, Nothing for a null text column.
    ''' </summary>
    Public MustInherit Class TypedRow
        Inherits DataRow

        Protected Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Protected Function Text(ByVal column As String) As String
            ' CStr of DBNull would throw, so a null cell reads as Nothing instead of failing.
            Return If(Me.IsNull(column), Nothing, CStr(Me(column)))
        End Function
    End Class

    Public Class DatabasesDataTable
        Inherits TypedTable(Of DatabasesRow)

        Public Sub New()
            ' The table has no key, so rows are not deduplicated and Find cannot be used on it.
            MyBase.New("Databases", Nothing, "Index", GetType(Integer), "Caption", GetType(String), "Path", GetType(String),
                       "Selected", GetType(Boolean), "IsMissing", GetType(Boolean))
        End Sub

        ''' <summary>
        ''' The arguments map positionally to Index, Caption, Path, Selected and IsMissing.
        ''' </summary>
        Public Function AddDatabasesRow(ByVal Index As Integer, ByVal Caption As String, ByVal Path As String, ByVal Selected As Boolean, ByVal IsMissing As Boolean) As DatabasesRow
            Return AddValues(Index, Caption, Path, Selected, IsMissing)
        End Function
    End Class

    ''' <summary>
    ''' Only Caption and Path are typed here; the other columns are read through the row's column
    ''' indexer.
    ''' </summary>
    Public Class DatabasesRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property Caption() As String
            Get
                Return Text("Caption")
            End Get
        End Property

        Public ReadOnly Property Path() As String
            Get
                Return Text("Path")
            End Get
        End Property
    End Class

    Public Class ProjectListDataTable
        Inherits TypedTable(Of DataRow)

        Public Sub New()
            ' The table has no key, so its rows are reached only by position or enumeration.
            MyBase.New("ProjectList", Nothing, "SystemID", GetType(Integer), "ProjectID", GetType(String))
        End Sub
    End Class

    Public Class ContactListDataTable
        Inherits TypedTable(Of DataRow)

        Public Sub New()
            MyBase.New("ContactList", Nothing, "ID", GetType(Integer), "FullName", GetType(String))
        End Sub
    End Class

    Public Class InvoiceListDataTable
        Inherits TypedTable(Of DataRow)

        Public Sub New()
            ' Here ProjectID is an Integer column, while in ProjectList it is a String column.
            MyBase.New("InvoiceList", Nothing, "InvoiceID", GetType(Integer), "ProjectID", GetType(Integer))
        End Sub
    End Class

    Public Class DatabaseFieldsDataTable
        Inherits TypedTable(Of DatabaseFieldsRow)

        Public Sub New()
            ' FieldKey is the key although it is the second column; AddDatabaseFieldsRow still
            ' takes Category first because values follow column order.
            MyBase.New("DatabaseFields", "FieldKey", "Category", GetType(String), "FieldKey", GetType(String), "FieldCaption", GetType(String),
                       "SQLStatement", GetType(String), "IsMulti", GetType(Boolean), "IsCalculated", GetType(Boolean))
        End Sub

        Public Function NewDatabaseFieldsRow() As DatabaseFieldsRow
            ' The row comes back detached: it belongs to this table's schema but is not in Rows
            ' until it is added, so Find does not see it yet.
            Return CType(Me.NewRow(), DatabaseFieldsRow)
        End Function

        Public Function AddDatabaseFieldsRow(ByVal Category As String, ByVal FieldKey As String, ByVal FieldCaption As String,
                ByVal SQLStatement As String, ByVal IsMulti As Boolean, ByVal IsCalculated As Boolean) As DatabaseFieldsRow
            ' A FieldKey already present, even one differing only in letter case, raises a
            ' constraint error.
            Return AddValues(Category, FieldKey, FieldCaption, SQLStatement, IsMulti, IsCalculated)
        End Function

        Public Function FindByFieldKey(ByVal FieldKey As String) As DatabaseFieldsRow
            ' The result is Nothing when the key is absent, so callers must test it before use.
            Return Find(FieldKey)
        End Function

        Public Sub RemoveDatabaseFieldsRow(ByVal row As DatabaseFieldsRow)
            ' Rows.Remove takes the row out at once rather than marking it deleted, so it leaves
            ' no deleted row behind for later change tracking.
            Me.Rows.Remove(row)
        End Sub
    End Class

    Public Class DatabaseFieldsRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Category() As String
            Get
                Return Text("Category")
            End Get
            Set(ByVal value As String)
                Me("Category") = value
            End Set
        End Property

        Public Property FieldKey() As String
            Get
                Return Text("FieldKey")
            End Get
            Set(ByVal value As String)
                Me("FieldKey") = value
            End Set
        End Property

        Public Property FieldCaption() As String
            Get
                Return Text("FieldCaption")
            End Get
            Set(ByVal value As String)
                Me("FieldCaption") = value
            End Set
        End Property

        Public Property SQLStatement() As String
            Get
                Return Text("SQLStatement")
            End Get
            Set(ByVal value As String)
                Me("SQLStatement") = value
            End Set
        End Property

        Public Property IsMulti() As Boolean
            Get
                ' A null cell reads as False rather than throwing in CBool.
                Return Not Me.IsNull("IsMulti") AndAlso CBool(Me("IsMulti"))
            End Get
            Set(ByVal value As Boolean)
                Me("IsMulti") = value
            End Set
        End Property

        Public Property IsCalculated() As Boolean
            Get
                ' A null cell reads as False, the same way IsMulti does.
                Return Not Me.IsNull("IsCalculated") AndAlso CBool(Me("IsCalculated"))
            End Get
            Set(ByVal value As Boolean)
                Me("IsCalculated") = value
            End Set
        End Property
    End Class

    Public Class DatabaseSectionsDataTable
        Inherits TypedTable(Of DatabaseSectionsRow)

        Public Sub New()
            ' The key is SectionKey, the second column, so duplicates and lookups follow the same
            ' rules as FieldKey in DatabaseFields.
            MyBase.New("DatabaseSections", "SectionKey", "Category", GetType(String), "SectionKey", GetType(String),
                       "SectionCaption", GetType(String), "SectionFile", GetType(String))
        End Sub

        Public Function NewDatabaseSectionsRow() As DatabaseSectionsRow
            Return CType(Me.NewRow(), DatabaseSectionsRow)
        End Function

        Public Function AddDatabaseSectionsRow(ByVal Category As String, ByVal SectionKey As String, ByVal SectionCaption As String,
                ByVal SectionFile As String) As DatabaseSectionsRow
            ' The values map to Category, SectionKey, SectionCaption and SectionFile in that
            ' order.
            Return AddValues(Category, SectionKey, SectionCaption, SectionFile)
        End Function

        Public Function FindBySectionKey(ByVal SectionKey As String) As DatabaseSectionsRow
            Return Find(SectionKey)
        End Function

        Public Sub RemoveDatabaseSectionsRow(ByVal row As DatabaseSectionsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    Public Class DatabaseSectionsRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Category() As String
            Get
                Return Text("Category")
            End Get
            Set(ByVal value As String)
                Me("Category") = value
            End Set
        End Property

        Public Property SectionKey() As String
            Get
                Return Text("SectionKey")
            End Get
            Set(ByVal value As String)
                Me("SectionKey") = value
            End Set
        End Property

        Public Property SectionCaption() As String
            Get
                Return Text("SectionCaption")
            End Get
            Set(ByVal value As String)
                Me("SectionCaption") = value
            End Set
        End Property

        Public Property SectionFile() As String
            Get
                Return Text("SectionFile")
            End Get
            Set(ByVal value As String)
                Me("SectionFile") = value
            End Set
        End Property
    End Class

    Public Class DatabaseParametersDataTable
        Inherits TypedTable(Of DatabaseParametersRow)

        Public Sub New()
            ' The key is ParameterKey, the first column, so every parameter row needs a non-null
            ' and unique key before it can be added.
            MyBase.New("DatabaseParameters", "ParameterKey", "ParameterKey", GetType(String), "ParameterCaption", GetType(String),
                       "ParameterTable", GetType(String), "ParameterField", GetType(String), "ParameterSQLStatement", GetType(String))
        End Sub

        Public Function NewDatabaseParametersRow() As DatabaseParametersRow
            ' Parameter rows are built by filling a detached row's properties and then passing it
            ' to AddDatabaseParametersRow; a row made by another table cannot be added here.
            Return CType(Me.NewRow(), DatabaseParametersRow)
        End Function

        Public Sub AddDatabaseParametersRow(ByVal row As DatabaseParametersRow)
            ' Adding checks the key: an unset ParameterKey or one already present throws, and the
            ' row stays detached.
            Me.Rows.Add(row)
        End Sub
    End Class

    Public Class DatabaseParametersRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property ParameterKey() As String
            Get
                Return Text("ParameterKey")
            End Get
            Set(ByVal value As String)
                Me("ParameterKey") = value
            End Set
        End Property

        Public Property ParameterCaption() As String
            Get
                Return Text("ParameterCaption")
            End Get
            Set(ByVal value As String)
                Me("ParameterCaption") = value
            End Set
        End Property

        Public Property ParameterTable() As String
            Get
                Return Text("ParameterTable")
            End Get
            Set(ByVal value As String)
                Me("ParameterTable") = value
            End Set
        End Property

        Public Property ParameterField() As String
            Get
                Return Text("ParameterField")
            End Get
            Set(ByVal value As String)
                Me("ParameterField") = value
            End Set
        End Property

        Public Property ParameterSQLStatement() As String
            Get
                Return Text("ParameterSQLStatement")
            End Get
            Set(ByVal value As String)
                Me("ParameterSQLStatement") = value
            End Set
        End Property
    End Class

    Public Class TemplateListDataTable
        Inherits TypedTable(Of TemplateListRow)

        Public Sub New()
            ' The key is Filename, the third column, so two templates cannot share a file name,
            ' even one differing only in letter case, while ID values may repeat.
            MyBase.New("TemplateList", "Filename", "ID", GetType(Integer), "Type", GetType(Integer), "Filename", GetType(String),
                       "Description", GetType(String))
        End Sub

        Public Function AddTemplateListRow(ByVal ID As Integer, ByVal Type As Integer, ByVal Filename As String, ByVal Description As String) As TemplateListRow
            Return AddValues(ID, Type, Filename, Description)
        End Function

        Public Function FindByFilename(ByVal Filename As String) As TemplateListRow
            ' The result is Nothing when no template has this file name.
            Return Find(Filename)
        End Function
    End Class

    Public Class TemplateListRow
        Inherits TypedRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property ID() As Integer
            Get
                ' ID and Type have no null handling: reading either from a row whose cell is null
                ' throws.
                Return CInt(Me("ID"))
            End Get
            Set(ByVal value As Integer)
                Me("ID") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CInt(Me("Type"))
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property Filename() As String
            Get
                Return Text("Filename")
            End Get
            Set(ByVal value As String)
                Me("Filename") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Text("Description")
            End Get
            Set(ByVal value As String)
                Me("Description") = value
            End Set
        End Property
    End Class
End Class
