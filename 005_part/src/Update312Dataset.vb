''' <summary>
''' tblDocuments as the 3.12 step fills it from the Contracts and Invoices folders and from
''' tblAssociatedDocuments, which it reads.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Public Class Update312Dataset
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "Update312Dataset"
        ' The fixed en-US locale passes down to both tables, so sorting, string comparison and the
        ' parsing of column expressions and filters behave alike on every machine, whatever the
        ' user's regional settings.
        Me.Locale = New Globalization.CultureInfo("en-US")
        Me.Tables.Add(New tblDocumentsDataTable)
        Me.Tables.Add(New tblAssociatedDocumentsDataTable)
    End Sub

    Public ReadOnly Property tblDocuments() As tblDocumentsDataTable
        Get
            ' Tables are found by the names their constructors give them. If a name there
            ' differed, Tables(...) would find nothing and this property would return Nothing
            ' instead of failing.
            Return CType(Me.Tables("tblDocuments"), tblDocumentsDataTable)
        End Get
    End Property

    Public ReadOnly Property tblAssociatedDocuments() As tblAssociatedDocumentsDataTable
        Get
            Return CType(Me.Tables("tblAssociatedDocuments"), tblAssociatedDocumentsDataTable)
        End Get
    End Property

    Public Class tblDocumentsDataTable
        Inherits TypedDataTable(Of DataRow)

        Public Sub New()
            MyBase.New("tblDocuments", Column("DocID", GetType(Integer), True), Column("IsBRIROTECDoc", GetType(Boolean)),
                       Column("DocTypeID", GetType(Integer)), Column("ProjectID", GetType(Integer)), Column("InvoiceID", GetType(Integer)),
                       Column("File", GetType(String)), Column("Description", GetType(String)), Column("Notes", GetType(String)))
        End Sub

        Public Function AddtblDocumentsRow(ByVal IsBRIROTECDoc As Boolean, ByVal DocTypeID As Integer, ByVal ProjectID As Integer,
                ByVal InvoiceID As Integer, ByVal File As String, ByVal Description As String, ByVal Notes As String) As DataRow
            ' Values follow the column order set up in the constructor, with Nothing in the DocID
            ' place, so the caller supplies no DocID.
            Return AddTypedRow(Nothing, IsBRIROTECDoc, DocTypeID, ProjectID, InvoiceID, File, Description, Notes)
        End Function
    End Class

    Public Class tblAssociatedDocumentsDataTable
        Inherits TypedDataTable(Of tblAssociatedDocumentsRow)

        Public Sub New()
            MyBase.New("tblAssociatedDocuments", Column("Document", GetType(String)), Column("ID", GetType(Integer)),
                       Column("Notes", GetType(String)), Column("ProjectID", GetType(Integer)), Column("TypeOfDocument", GetType(Integer)))
        End Sub
    End Class

    Public Class tblAssociatedDocumentsRow
        Inherits DataRow

        ''' <summary>
        ''' DataRow has no public constructor, so rows of this type are made by a table that hands
        ''' over its DataRowBuilder.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' These getters cast the stored value directly, so reading a field that holds DBNull
        ''' throws InvalidCastException. Check the matching Is...Null function first; ID has no such
        ''' function.
        ''' </summary>
        Public ReadOnly Property ID() As Integer
            Get
                Return CInt(Me("ID"))
            End Get
        End Property

        Public ReadOnly Property Document() As String
            Get
                Return CStr(Me("Document"))
            End Get
        End Property

        Public ReadOnly Property Notes() As String
            Get
                Return CStr(Me("Notes"))
            End Get
        End Property

        Public ReadOnly Property ProjectID() As Integer
            Get
                Return CInt(Me("ProjectID"))
            End Get
        End Property

        Public ReadOnly Property TypeOfDocument() As Integer
            Get
                Return CInt(Me("TypeOfDocument"))
            End Get
        End Property

        ''' <summary>
        ''' True when the field holds DBNull. For example, for a row with no Notes, IsNotesNull
        ''' gives True and reading Notes would throw.
        ''' </summary>
        Public Function IsDocumentNull() As Boolean
            Return Me.IsNull("Document")
        End Function

        Public Function IsNotesNull() As Boolean
            Return Me.IsNull("Notes")
        End Function

        Public Function IsProjectIDNull() As Boolean
            Return Me.IsNull("ProjectID")
        End Function

        Public Function IsTypeOfDocumentNull() As Boolean
            Return Me.IsNull("TypeOfDocument")
        End Function
    End Class
End Class
