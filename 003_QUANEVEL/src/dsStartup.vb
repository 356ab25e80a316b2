' Defines a strongly typed DataSet holding one table of startup parameters: a flat record of 27
' typed columns covering project, report, file, invoice and user fields, read and written through
' typed row properties. When a table instance is replaced or restored (deserialization,
' ReadXmlSerializable, Clone), InitVars runs afterwards to cache the table reference, and the
' table's own InitVars caches its 27 column objects. Removing a table also triggers InitVars
' through SchemaChanged. Row properties index the row through those cached columns, so these
' refresh steps are what keep the typed accessors working. Base row events are re-raised as typed
' events carrying the row and its action.
Option Strict Off
Option Explicit On

''' <summary>
''' Serializable allows binary serialization through the deserialization constructor below,
''' DebuggerStepThrough makes the debugger step over these members, and ToolboxItem(true) lets the
''' set appear in the designer toolbox.
''' </summary>
<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.ToolboxItem(true)>  _
Public Class dsStartup
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the typed table, set by InitClass or rebound by InitVars; it becomes
    ''' Nothing when InitVars finds no table named StartupParameters.
    ''' </summary>
    Private tableStartupParameters As StartupParametersDataTable

    ''' <summary>
    ''' Builds the default schema from scratch, then listens for table and relation collection
    ''' changes so that removals rebind the cached table field.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' InitClass runs before the handler is attached, so adding the table there does not reach
        ' SchemaChanged; that handler would ignore an Add anyway.
        InitClass()
        ' One delegate instance serves both collections, because SchemaChanged only checks the
        ' action and not which collection raised it.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization constructor: rebuilds the schema from the XSD string stored under the name
    ''' XmlSchema, then lets the base class restore row data into the tables built here.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New()
        ' When the stored schema is Nothing, the Else branch falls back to the same fixed schema
        ' the default constructor builds.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Not (strSchema) Is Nothing) Then
            ' A scratch DataSet parses the XSD so that its table and set-level settings can be
            ' copied onto this typed instance.
            Dim ds As New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            ' Only a table named StartupParameters is wrapped in the typed class. The typed
            ' constructor copies the scratch table's settings but no columns; the columns arrive
            ' through the Merge below.
            If (Not (ds.Tables("StartupParameters")) Is Nothing) Then
                Tables.Add(New StartupParametersDataTable(ds.Tables("StartupParameters")))
            End If
            ' Set-level settings come from the serialized schema rather than InitClass, which is
            ' not called on this path, so a restored set keeps the locale, namespace and
            ' constraint setting it was saved with.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The scratch set holds schema only here, so this merge adds the missing columns (and
            ' any other tables) to this set without adding rows; preserveChanges False lets
            ' incoming values win.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow the merge: before it, the typed table has no columns, and every
            ' column lookup in the table's InitVars would return Nothing.
            Me.InitVars()
        Else
            InitClass()
        End If
        ' Restores the row data from the serialization info into the tables built above, so the
        ' schema must already be complete at this point.
        Me.GetSerializationData(info, context)
        ' Handlers are attached only after every table add, matching the default constructor.
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged

        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Hidden from the property grid; returns the cached field, which is Nothing if the table was
    ''' removed or missing from loaded XML.
    ''' </summary>
    <System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StartupParameters() As StartupParametersDataTable
        Get
            Return Me.tableStartupParameters
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new instance without rows; InitVars then binds the
    ''' clone's cached table and column fields to the tables actually in its collection.
    ''' </summary>
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsStartup = CType(MyBase.Clone, dsStartup)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps the Tables and Relations collections out of design-time serialization,
    ''' since the class itself defines them.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Replaces the whole content of the set from XML: Reset clears the existing tables first, so
    ''' the typed table is rebuilt only if the XML carries one.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        Me.Reset()
        Dim ds As New System.Data.DataSet()
        ' Unlike the deserialization constructor, this reads data as well as schema, so the Merge
        ' below brings in rows too.
        ds.ReadXml(reader)
        ' If the XML has no StartupParameters table, no typed table is added and InitVars leaves
        ' the cached field Nothing.
        If (Not (ds.Tables("StartupParameters")) Is Nothing) Then
            Tables.Add(New StartupParametersDataTable(ds.Tables("StartupParameters")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        ' Merge copies the scratch set's columns and rows into the fresh typed table; InitVars is
        ' needed afterwards for the same reason as in the deserialization constructor.
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    ''' <summary>
    ''' Produces this set's schema as an XmlSchema object by writing it to memory as XSD text and
    ''' parsing that text back.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound after writing; otherwise the reader would start at the end
        ' and find no schema to read.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Rebinds the cached table field by name and then has the table rebind its column fields. A
    ''' table under this name that is not a StartupParametersDataTable would make the CType throw; a
    ''' missing table leaves the field Nothing and skips the column step.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableStartupParameters = CType(MyBase.Tables("StartupParameters"), StartupParametersDataTable)
        If (Not (Me.tableStartupParameters) Is Nothing) Then
            Me.tableStartupParameters.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Fixed defaults for a freshly built set. The en-US locale and CaseSensitive False govern
    ''' string comparison in sorting, filtering and Select regardless of the machine's culture, and
    ''' EnforceConstraints True keeps any constraints checked as rows change.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "dsStartup"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsStartup.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        ' Unlike the deserialization path, the table here comes from the default typed
        ' constructor, so its 27 columns already exist and need no InitVars call.
        Me.tableStartupParameters = New StartupParametersDataTable()
        Tables.Add(Me.tableStartupParameters)
    End Sub

    ''' <summary>
    ''' Found by name through the ShouldSerialize convention; returning False keeps the
    ''' StartupParameters property out of design-time serialization.
    ''' </summary>
    Private Function ShouldSerializeStartupParameters() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals trigger a rebind, so the cached field never keeps pointing at a table that has
    ''' left the set. Adds are ignored: a StartupParameters table added later is not picked up until
    ''' InitVars runs again.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Signature shared by the four typed row events of the table.
    ''' </summary>
    Public Delegate Sub StartupParametersRowChangeEventHandler(ByVal sender As Object, ByVal e As StartupParametersRowChangeEvent)

    ''' <summary>
    ''' Typed table. Its IEnumerable implementation lets For Each walk the rows directly, though
    ''' items come back as Object and need a cast to StartupParametersRow.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class StartupParametersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached column objects, one for each of the 27 columns. InitClass sets them when building
        ''' columns, InitVars rebinds them by name when columns come from elsewhere, and every typed
        ''' row property indexes the row with them.
        ''' </summary>
        Private columnProjectName As System.Data.DataColumn
        Private columnProjectID As System.Data.DataColumn
        Private columnReportName As System.Data.DataColumn
        Private columnTemplateType As System.Data.DataColumn
        Private columnContactID As System.Data.DataColumn
        Private columnNewFileName As System.Data.DataColumn
        Private columnFileToOpen As System.Data.DataColumn
        Private columnReadOnlyFlag As System.Data.DataColumn
        Private columnCreateReport As System.Data.DataColumn
        Private columnGeneralProgram As System.Data.DataColumn
        Private columnOpenOptions As System.Data.DataColumn
        Private columnOpenDocument As System.Data.DataColumn
        Private columnInvoiceDate As System.Data.DataColumn
        Private columnInvoiceID As System.Data.DataColumn
        Private columnInvoiceDetails As System.Data.DataColumn
        Private columnTotalAmount As System.Data.DataColumn
        Private columnTotalPaid As System.Data.DataColumn
        Private columnTotalDue As System.Data.DataColumn
        Private columnInvoiceDetails1 As System.Data.DataColumn
        Private columnInvoiceDetails2 As System.Data.DataColumn
        Private columnInvoiceDetails3 As System.Data.DataColumn
        Private columnInvoiceDetails4 As System.Data.DataColumn
        Private columnUserNameID As System.Data.DataColumn
        Private columnEmployeeContactID As System.Data.DataColumn
        Private columnSaveFileAutomatically As System.Data.DataColumn
        Private columnEnvelopeMailingAddress As System.Data.DataColumn
        Private columnDatabasePath As System.Data.DataColumn

        ''' <summary>
        ''' The name StartupParameters must match the lookups in dsStartup and its InitVars.
        ''' InitClass adds all 27 columns here.
        ''' </summary>
        Friend Sub New()
            MyBase.New("StartupParameters")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Creates an empty table that takes its name and settings from another table but gets no
        ''' columns; the caller must merge the columns in and then call InitVars. The source table
        ''' must belong to a DataSet, since its settings are compared with that set's.
        ''' </summary>
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New(table.TableName)
            ' Settings are copied only where the source table overrides its set's value; otherwise
            ' this table inherits the setting from whichever set it is added to.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so two distinct CultureInfo objects both named
            ' en-US count as equal and nothing is copied.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, MinimumCapacity and DisplayExpression are copied whether or not they differ
            ' from the set's.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Same as Rows.Count, so it includes rows marked Deleted that have not yet been accepted
        ''' or removed.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Friend column accessors like this one hand out the cached column objects; the row
        ''' properties reach their data only through them.
        ''' </summary>
        Friend ReadOnly Property ProjectNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnProjectName
            End Get
        End Property

        Friend ReadOnly Property ProjectIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property

        Friend ReadOnly Property ReportNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property

        Friend ReadOnly Property TemplateTypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnTemplateType
            End Get
        End Property

        Friend ReadOnly Property ContactIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnContactID
            End Get
        End Property

        Friend ReadOnly Property NewFileNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnNewFileName
            End Get
        End Property

        Friend ReadOnly Property FileToOpenColumn() As System.Data.DataColumn
            Get
                Return Me.columnFileToOpen
            End Get
        End Property

        Friend ReadOnly Property ReadOnlyFlagColumn() As System.Data.DataColumn
            Get
                Return Me.columnReadOnlyFlag
            End Get
        End Property

        Friend ReadOnly Property CreateReportColumn() As System.Data.DataColumn
            Get
                Return Me.columnCreateReport
            End Get
        End Property

        Friend ReadOnly Property GeneralProgramColumn() As System.Data.DataColumn
            Get
                Return Me.columnGeneralProgram
            End Get
        End Property

        Friend ReadOnly Property OpenOptionsColumn() As System.Data.DataColumn
            Get
                Return Me.columnOpenOptions
            End Get
        End Property

        Friend ReadOnly Property OpenDocumentColumn() As System.Data.DataColumn
            Get
                Return Me.columnOpenDocument
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing until InitClass or InitVars has bound the field, like every accessor in
        ''' this group.
        ''' </summary>
        Friend ReadOnly Property InvoiceDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDate
            End Get
        End Property

        Friend ReadOnly Property InvoiceIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceID
            End Get
        End Property

        Friend ReadOnly Property InvoiceDetailsColumn() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDetails
            End Get
        End Property

        Friend ReadOnly Property TotalAmountColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalAmount
            End Get
        End Property

        Friend ReadOnly Property TotalPaidColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalPaid
            End Get
        End Property

        Friend ReadOnly Property TotalDueColumn() As System.Data.DataColumn
            Get
                Return Me.columnTotalDue
            End Get
        End Property

        Friend ReadOnly Property InvoiceDetails1Column() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDetails1
            End Get
        End Property

        Friend ReadOnly Property InvoiceDetails2Column() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDetails2
            End Get
        End Property

        Friend ReadOnly Property InvoiceDetails3Column() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDetails3
            End Get
        End Property

        Friend ReadOnly Property InvoiceDetails4Column() As System.Data.DataColumn
            Get
                Return Me.columnInvoiceDetails4
            End Get
        End Property

        Friend ReadOnly Property UserNameIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUserNameID
            End Get
        End Property

        Friend ReadOnly Property EmployeeContactIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnEmployeeContactID
            End Get
        End Property

        Friend ReadOnly Property SaveFileAutomaticallyColumn() As System.Data.DataColumn
            Get
                Return Me.columnSaveFileAutomatically
            End Get
        End Property

        Friend ReadOnly Property EnvelopeMailingAddressColumn() As System.Data.DataColumn
            Get
                Return Me.columnEnvelopeMailingAddress
            End Get
        End Property

        Friend ReadOnly Property DatabasePathColumn() As System.Data.DataColumn
            Get
                Return Me.columnDatabasePath
            End Get
        End Property

        ''' <summary>
        ''' Default property, so table(0) yields the first row already typed. The cast cannot fail
        ''' because NewRowFromBuilder creates every row as StartupParametersRow; an index outside 0
        ''' to Rows.Count - 1 throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As StartupParametersRow
            Get
                Return CType(Me.Rows(index),StartupParametersRow)
            End Get
        End Property

        ''' <summary>
        ''' Changed and Changing are raised around adds and value changes; Deleted and Deleting,
        ''' declared below, are raised around deletions. All are raised from the overrides further
        ''' down.
        ''' </summary>
        Public Event StartupParametersRowChanged As StartupParametersRowChangeEventHandler

        Public Event StartupParametersRowChanging As StartupParametersRowChangeEventHandler

        Public Event StartupParametersRowDeleted As StartupParametersRowChangeEventHandler

        Public Event StartupParametersRowDeleting As StartupParametersRowChangeEventHandler

        ''' <summary>
        ''' The row must be detached and come from this table, for example from
        ''' NewStartupParametersRow; the Rows collection rejects a row that already belongs to a
        ''' table.
        ''' </summary>
        Public Overloads Sub AddStartupParametersRow(ByVal row As StartupParametersRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one call, giving every column a value. Adding fires
        ''' Changing and Changed with action Add.
        ''' </summary>
        Public Overloads Function AddStartupParametersRow(ByVal ProjectName As String, ByVal ProjectID As Integer, ByVal ReportName As String, ByVal TemplateType As Integer, ByVal ContactID As Integer, ByVal NewFileName As String, ByVal FileToOpen As String, ByVal ReadOnlyFlag As Boolean, ByVal CreateReport As Boolean, ByVal GeneralProgram As Boolean, ByVal OpenOptions As Boolean, ByVal OpenDocument As Boolean, ByVal InvoiceDate As Date, ByVal InvoiceID As Integer, ByVal InvoiceDetails As String, ByVal TotalAmount As Double, ByVal TotalPaid As Double, ByVal TotalDue As Double, ByVal InvoiceDetails1 As String, ByVal InvoiceDetails2 As Double, ByVal InvoiceDetails3 As String, ByVal InvoiceDetails4 As Double, ByVal UserNameID As Integer, ByVal EmployeeContactID As Integer, ByVal SaveFileAutomatically As Boolean, ByVal EnvelopeMailingAddress As String, ByVal DatabasePath As String) As StartupParametersRow
            Dim rowStartupParametersRow As StartupParametersRow = CType(Me.NewRow,StartupParametersRow)
            ' The array order must match the column order set by InitClass: the first value goes
            ' to ProjectName, the third (ReportName) to the column at index 2, and so on to
            ' DatabasePath at index 26. Reordering columns in InitClass without reordering this
            ' array would store values in the wrong columns or fail on type conversion.
            rowStartupParametersRow.ItemArray = New Object() {ProjectName, ProjectID, ReportName, TemplateType, ContactID, NewFileName, FileToOpen, ReadOnlyFlag, CreateReport, GeneralProgram, OpenOptions, OpenDocument, InvoiceDate, InvoiceID, InvoiceDetails, TotalAmount, TotalPaid, TotalDue, InvoiceDetails1, InvoiceDetails2, InvoiceDetails3, InvoiceDetails4, UserNameID, EmployeeContactID, SaveFileAutomatically, EnvelopeMailingAddress, DatabasePath}
            Me.Rows.Add(rowStartupParametersRow)
            Return rowStartupParametersRow
        End Function

        ''' <summary>
        ''' Enumerates the underlying Rows collection, including rows in the Deleted state.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies structure without rows; InitVars then points the clone's column
        ''' fields at the columns now in its own collection.
        ''' </summary>
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As StartupParametersDataTable = CType(MyBase.Clone, StartupParametersDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base table calls this when it needs a new instance, for example during Clone, so
        ''' copies stay of the typed class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New StartupParametersDataTable()
        End Function

        ''' <summary>
        ''' Looks each column up by name. A column missing from the table leaves its field Nothing,
        ''' and the matching row property then cannot read or write it. The names here must stay
        ''' identical to those in InitClass.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnProjectName = MyBase.Columns("ProjectName")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnTemplateType = MyBase.Columns("TemplateType")
            Me.columnContactID = MyBase.Columns("ContactID")
            Me.columnNewFileName = MyBase.Columns("NewFileName")
            Me.columnFileToOpen = MyBase.Columns("FileToOpen")
            Me.columnReadOnlyFlag = MyBase.Columns("ReadOnlyFlag")
            Me.columnCreateReport = MyBase.Columns("CreateReport")
            Me.columnGeneralProgram = MyBase.Columns("GeneralProgram")
            Me.columnOpenOptions = MyBase.Columns("OpenOptions")
            Me.columnOpenDocument = MyBase.Columns("OpenDocument")
            Me.columnInvoiceDate = MyBase.Columns("InvoiceDate")
            Me.columnInvoiceID = MyBase.Columns("InvoiceID")
            Me.columnInvoiceDetails = MyBase.Columns("InvoiceDetails")
            Me.columnTotalAmount = MyBase.Columns("TotalAmount")
            Me.columnTotalPaid = MyBase.Columns("TotalPaid")
            Me.columnTotalDue = MyBase.Columns("TotalDue")
            Me.columnInvoiceDetails1 = MyBase.Columns("InvoiceDetails1")
            Me.columnInvoiceDetails2 = MyBase.Columns("InvoiceDetails2")
            Me.columnInvoiceDetails3 = MyBase.Columns("InvoiceDetails3")
            Me.columnInvoiceDetails4 = MyBase.Columns("InvoiceDetails4")
            Me.columnUserNameID = MyBase.Columns("UserNameID")
            Me.columnEmployeeContactID = MyBase.Columns("EmployeeContactID")
            Me.columnSaveFileAutomatically = MyBase.Columns("SaveFileAutomatically")
            Me.columnEnvelopeMailingAddress = MyBase.Columns("EnvelopeMailingAddress")
            Me.columnDatabasePath = MyBase.Columns("DatabasePath")
        End Sub

        ''' <summary>
        ''' Builds all 27 columns in the order AddStartupParametersRow expects. Each column has no
        ''' expression, maps to an XML child element and keeps the default AllowDBNull, so every
        ''' value starts as DBNull in a new row.
        ''' </summary>
        Private Sub InitClass()
            Me.columnProjectName = New System.Data.DataColumn("ProjectName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectName)
            Me.columnProjectID = New System.Data.DataColumn("ProjectID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnReportName = New System.Data.DataColumn("ReportName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportName)
            Me.columnTemplateType = New System.Data.DataColumn("TemplateType", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemplateType)
            Me.columnContactID = New System.Data.DataColumn("ContactID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactID)
            Me.columnNewFileName = New System.Data.DataColumn("NewFileName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewFileName)
            Me.columnFileToOpen = New System.Data.DataColumn("FileToOpen", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileToOpen)
            Me.columnReadOnlyFlag = New System.Data.DataColumn("ReadOnlyFlag", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReadOnlyFlag)
            Me.columnCreateReport = New System.Data.DataColumn("CreateReport", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateReport)
            Me.columnGeneralProgram = New System.Data.DataColumn("GeneralProgram", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGeneralProgram)
            Me.columnOpenOptions = New System.Data.DataColumn("OpenOptions", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenOptions)
            Me.columnOpenDocument = New System.Data.DataColumn("OpenDocument", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOpenDocument)
            ' Stored as DateTime; the row property returns it as a VB Date.
            Me.columnInvoiceDate = New System.Data.DataColumn("InvoiceDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDate)
            Me.columnInvoiceID = New System.Data.DataColumn("InvoiceID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceID)
            Me.columnInvoiceDetails = New System.Data.DataColumn("InvoiceDetails", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDetails)
            ' TotalAmount, TotalPaid and TotalDue are Double columns, and their row properties
            ' read and write Double values.
            Me.columnTotalAmount = New System.Data.DataColumn("TotalAmount", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmount)
            Me.columnTotalPaid = New System.Data.DataColumn("TotalPaid", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPaid)
            Me.columnTotalDue = New System.Data.DataColumn("TotalDue", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDue)
            ' The InitVars detail columns alternate in type: 1 and 3 hold String while 2 and 4
            ' hold Double, and the row properties and AddStartupParametersRow follow the same
            ' types.
            Me.columnInvoiceDetails1 = New System.Data.DataColumn("InvoiceDetails1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDetails1)
            Me.columnInvoiceDetails2 = New System.Data.DataColumn("InvoiceDetails2", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDetails2)
            Me.columnInvoiceDetails3 = New System.Data.DataColumn("InvoiceDetails3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDetails3)
            Me.columnInvoiceDetails4 = New System.Data.DataColumn("InvoiceDetails4", GetType(System.Double), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceDetails4)
            Me.columnUserNameID = New System.Data.DataColumn("UserNameID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserNameID)
            Me.columnEmployeeContactID = New System.Data.DataColumn("EmployeeContactID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeContactID)
            Me.columnSaveFileAutomatically = New System.Data.DataColumn("SaveFileAutomatically", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaveFileAutomatically)
            Me.columnEnvelopeMailingAddress = New System.Data.DataColumn("EnvelopeMailingAddress", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvelopeMailingAddress)
            Me.columnDatabasePath = New System.Data.DataColumn("DatabasePath", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatabasePath)
        End Sub

        ''' <summary>
        ''' Returns a detached row shaped like this table with every column DBNull; it joins the
        ''' table only through AddStartupParametersRow.
        ''' </summary>
        Public Function NewStartupParametersRow() As StartupParametersRow
            Return CType(Me.NewRow,StartupParametersRow)
        End Function

        ''' <summary>
        ''' The base NewRow routes through here, so every row in this table is a
        ''' StartupParametersRow; the casts in Item, NewStartupParametersRow and the event overrides
        ''' depend on this.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New StartupParametersRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to use when it creates arrays of rows.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(StartupParametersRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so subscribers to the plain RowChanged event are notified
        ''' before the typed event fires with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent StartupParametersRowChanged(Me, New StartupParametersRowChangeEvent(CType(e.Row,StartupParametersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires while a change is pending, before it is committed, after the base RowChanging
        ''' notification.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent StartupParametersRowChanging(Me, New StartupParametersRowChangeEvent(CType(e.Row,StartupParametersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires after a row is marked Deleted; the row stays in Rows until changes are accepted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent StartupParametersRowDeleted(Me, New StartupParametersRowChangeEvent(CType(e.Row,StartupParametersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before deletion, after the base RowDeleting notification.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent StartupParametersRowDeleting(Me, New StartupParametersRowChangeEvent(CType(e.Row,StartupParametersRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once; unlike Delete, it leaves no
        ''' Deleted row to be reported later.
        ''' </summary>
        Public Sub RemoveStartupParametersRow(ByVal row As StartupParametersRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ''' <summary>
    ''' Typed row: each column has a property that converts the stored value, an IsXNull check and a
    ''' SetXNull writer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class StartupParametersRow
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The owning typed table, cached once so each property can reach its column object without
        ''' casting Table again.
        ''' </summary>
        Private tableStartupParameters As StartupParametersDataTable

        ''' <summary>
        ''' The builder comes from the base NewRow through NewRowFromBuilder, so Table is always a
        ''' StartupParametersDataTable and the cast holds.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStartupParameters = CType(Me.Table, StartupParametersDataTable)
        End Sub

        ''' <summary>
        ''' Each getter indexes the row with the cached column and converts the value; a DBNull
        ''' value fails the CType with InvalidCastException, which is rethrown as
        ''' StrongTypingException with the original as inner exception. Call IsProjectNameNull first
        ''' when the value may be missing. Setters write through the row indexer, so they raise the
        ''' table's Changing and Changed events.
        ''' </summary>
        Public Property ProjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.ProjectNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.ProjectNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' For example, a new row whose ProjectID was never set holds DBNull, so reading this
        ''' property throws instead of returning 0.
        ''' </summary>
        Public Property ProjectID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.ProjectIDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.ProjectIDColumn) = value
            End Set
        End Property

        Public Property ReportName() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.ReportNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.ReportNameColumn) = value
            End Set
        End Property

        Public Property TemplateType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.TemplateTypeColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.TemplateTypeColumn) = value
            End Set
        End Property

        Public Property ContactID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.ContactIDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.ContactIDColumn) = value
            End Set
        End Property

        Public Property NewFileName() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.NewFileNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.NewFileNameColumn) = value
            End Set
        End Property

        Public Property FileToOpen() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.FileToOpenColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.FileToOpenColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull flag is not read as False; the getter throws until a value is set, so check
        ''' IsReadOnlyFlagNull first.
        ''' </summary>
        Public Property ReadOnlyFlag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.ReadOnlyFlagColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.ReadOnlyFlagColumn) = value
            End Set
        End Property

        Public Property CreateReport() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.CreateReportColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.CreateReportColumn) = value
            End Set
        End Property

        Public Property GeneralProgram() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.GeneralProgramColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.GeneralProgramColumn) = value
            End Set
        End Property

        Public Property OpenOptions() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.OpenOptionsColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.OpenOptionsColumn) = value
            End Set
        End Property

        Public Property OpenDocument() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.OpenDocumentColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.OpenDocumentColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The column stores DateTime values; a DBNull date throws here rather than returning a
        ''' default date.
        ''' </summary>
        Public Property InvoiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableStartupParameters.InvoiceDateColumn) = value
            End Set
        End Property

        Public Property InvoiceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceIDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.InvoiceIDColumn) = value
            End Set
        End Property

        Public Property InvoiceDetails() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDetailsColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.InvoiceDetailsColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Reads the Double column as stored, with no rounding or arithmetic on the value.
        ''' </summary>
        Public Property TotalAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.TotalAmountColumn),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableStartupParameters.TotalAmountColumn) = value
            End Set
        End Property

        Public Property TotalPaid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.TotalPaidColumn),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableStartupParameters.TotalPaidColumn) = value
            End Set
        End Property

        Public Property TotalDue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.TotalDueColumn),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableStartupParameters.TotalDueColumn) = value
            End Set
        End Property

        Public Property InvoiceDetails1() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDetails1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.InvoiceDetails1Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Despite sharing the InvoiceDetails prefix, this property reads and writes a Double,
        ''' matching its Double column.
        ''' </summary>
        Public Property InvoiceDetails2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDetails2Column),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableStartupParameters.InvoiceDetails2Column) = value
            End Set
        End Property

        Public Property InvoiceDetails3() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDetails3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.InvoiceDetails3Column) = value
            End Set
        End Property

        Public Property InvoiceDetails4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.InvoiceDetails4Column),Double)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableStartupParameters.InvoiceDetails4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Integer read from an Int32 column; like the other getters, it throws when the stored
        ''' value is DBNull.
        ''' </summary>
        Public Property UserNameID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.UserNameIDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.UserNameIDColumn) = value
            End Set
        End Property

        Public Property EmployeeContactID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.EmployeeContactIDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableStartupParameters.EmployeeContactIDColumn) = value
            End Set
        End Property

        Public Property SaveFileAutomatically() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.SaveFileAutomaticallyColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableStartupParameters.SaveFileAutomaticallyColumn) = value
            End Set
        End Property

        Public Property EnvelopeMailingAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.EnvelopeMailingAddressColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.EnvelopeMailingAddressColumn) = value
            End Set
        End Property

        Public Property DatabasePath() As String
            Get
                Try 
                    Return CType(Me(Me.tableStartupParameters.DatabasePathColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableStartupParameters.DatabasePathColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' True when the stored value is DBNull, for example for every column of a row fresh from
        ''' NewStartupParametersRow; the typed getter is safe to call only when this returns False.
        ''' </summary>
        Public Function IsProjectNameNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.ProjectNameColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull through the row indexer, so it raises the same change events as a normal
        ''' setter; afterwards IsProjectNameNull returns True and the getter throws.
        ''' </summary>
        Public Sub SetProjectNameNull()
            Me(Me.tableStartupParameters.ProjectNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.ProjectIDColumn)
        End Function

        Public Sub SetProjectIDNull()
            Me(Me.tableStartupParameters.ProjectIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.ReportNameColumn)
        End Function

        Public Sub SetReportNameNull()
            Me(Me.tableStartupParameters.ReportNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTemplateTypeNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.TemplateTypeColumn)
        End Function

        Public Sub SetTemplateTypeNull()
            Me(Me.tableStartupParameters.TemplateTypeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.ContactIDColumn)
        End Function

        Public Sub SetContactIDNull()
            Me(Me.tableStartupParameters.ContactIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsNewFileNameNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.NewFileNameColumn)
        End Function

        Public Sub SetNewFileNameNull()
            Me(Me.tableStartupParameters.NewFileNameColumn) = System.Convert.DBNull
        End Sub

        Public Function IsFileToOpenNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.FileToOpenColumn)
        End Function

        Public Sub SetFileToOpenNull()
            Me(Me.tableStartupParameters.FileToOpenColumn) = System.Convert.DBNull
        End Sub

        Public Function IsReadOnlyFlagNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.ReadOnlyFlagColumn)
        End Function

        Public Sub SetReadOnlyFlagNull()
            Me(Me.tableStartupParameters.ReadOnlyFlagColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCreateReportNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.CreateReportColumn)
        End Function

        Public Sub SetCreateReportNull()
            Me(Me.tableStartupParameters.CreateReportColumn) = System.Convert.DBNull
        End Sub

        Public Function IsGeneralProgramNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.GeneralProgramColumn)
        End Function

        Public Sub SetGeneralProgramNull()
            Me(Me.tableStartupParameters.GeneralProgramColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOpenOptionsNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.OpenOptionsColumn)
        End Function

        Public Sub SetOpenOptionsNull()
            Me(Me.tableStartupParameters.OpenOptionsColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOpenDocumentNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.OpenDocumentColumn)
        End Function

        Public Sub SetOpenDocumentNull()
            Me(Me.tableStartupParameters.OpenDocumentColumn) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDateColumn)
        End Function

        Public Sub SetInvoiceDateNull()
            Me(Me.tableStartupParameters.InvoiceDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceIDNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceIDColumn)
        End Function

        Public Sub SetInvoiceIDNull()
            Me(Me.tableStartupParameters.InvoiceIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDetailsNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDetailsColumn)
        End Function

        Public Sub SetInvoiceDetailsNull()
            Me(Me.tableStartupParameters.InvoiceDetailsColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.TotalAmountColumn)
        End Function

        Public Sub SetTotalAmountNull()
            Me(Me.tableStartupParameters.TotalAmountColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTotalPaidNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.TotalPaidColumn)
        End Function

        Public Sub SetTotalPaidNull()
            Me(Me.tableStartupParameters.TotalPaidColumn) = System.Convert.DBNull
        End Sub

        Public Function IsTotalDueNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.TotalDueColumn)
        End Function

        Public Sub SetTotalDueNull()
            Me(Me.tableStartupParameters.TotalDueColumn) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDetails1Null() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDetails1Column)
        End Function

        Public Sub SetInvoiceDetails1Null()
            Me(Me.tableStartupParameters.InvoiceDetails1Column) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDetails2Null() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDetails2Column)
        End Function

        Public Sub SetInvoiceDetails2Null()
            Me(Me.tableStartupParameters.InvoiceDetails2Column) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDetails3Null() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDetails3Column)
        End Function

        Public Sub SetInvoiceDetails3Null()
            Me(Me.tableStartupParameters.InvoiceDetails3Column) = System.Convert.DBNull
        End Sub

        Public Function IsInvoiceDetails4Null() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.InvoiceDetails4Column)
        End Function

        Public Sub SetInvoiceDetails4Null()
            Me(Me.tableStartupParameters.InvoiceDetails4Column) = System.Convert.DBNull
        End Sub

        Public Function IsUserNameIDNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.UserNameIDColumn)
        End Function

        Public Sub SetUserNameIDNull()
            Me(Me.tableStartupParameters.UserNameIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEmployeeContactIDNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.EmployeeContactIDColumn)
        End Function

        Public Sub SetEmployeeContactIDNull()
            Me(Me.tableStartupParameters.EmployeeContactIDColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks for a missing flag, which the getter would otherwise turn into a
        ''' StrongTypingException.
        ''' </summary>
        Public Function IsSaveFileAutomaticallyNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.SaveFileAutomaticallyColumn)
        End Function

        Public Sub SetSaveFileAutomaticallyNull()
            Me(Me.tableStartupParameters.SaveFileAutomaticallyColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEnvelopeMailingAddressNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.EnvelopeMailingAddressColumn)
        End Function

        Public Sub SetEnvelopeMailingAddressNull()
            Me(Me.tableStartupParameters.EnvelopeMailingAddressColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDatabasePathNull() As Boolean
            Return Me.IsNull(Me.tableStartupParameters.DatabasePathColumn)
        End Function

        ''' <summary>
        ''' Clears the last column; like every SetXNull method it goes through the row indexer.
        ''' </summary>
        Public Sub SetDatabasePathNull()
            Me(Me.tableStartupParameters.DatabasePathColumn) = System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Event data for the four typed row events, carrying the affected row and the action the base
    ''' table reported.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Class StartupParametersRowChangeEvent
        Inherits System.EventArgs

        Private eventRow As StartupParametersRow
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Stores both values as given; the table's event overrides pass the typed row and the
        ''' action of the base change.
        ''' </summary>
        Public Sub New(ByVal row As StartupParametersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As StartupParametersRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The reported action, such as Add, Change or Delete, copied from the base row change
        ''' arguments.
        ''' </summary>
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
