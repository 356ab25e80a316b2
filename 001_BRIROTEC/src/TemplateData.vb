''' <summary>
''' Holds the settings for one template run: record IDs, the template type and file, a database
''' path, five invoice detail strings and flags for opening the document or creating a report, all
''' stored as given with no checks.
''' </summary>
Friend Class TemplateData
    Private _UserID As Integer
    Private _ProjectID As Integer
    Private _ContactID As Integer
    Private _EmployeeID As Integer
    Private _InvoiceID As Integer
    Private _TemplateType As Integer
    Private _TemplateFile As String
    Private _DatabasePath As String
    ''' <summary>
    ''' The five invoice detail strings start as empty strings, so reading one before it is set
    ''' gives "" rather than Nothing, unlike TemplateFile, DatabasePath and the public string
    ''' fields.
    ''' </summary>
    Private _InvoiceDetails As String = String.Empty
    Private _InvoiceDetails1 As String = String.Empty
    Private _InvoiceDetails2 As String = String.Empty
    Private _InvoiceDetails3 As String = String.Empty
    Private _InvoiceDetails4 As String = String.Empty
    ''' <summary>
    ''' The public fields below are not wrapped in properties; until assigned, the strings are
    ''' Nothing.
    ''' </summary>
    Public EnvelopeMailingAddress As String
    Public FileToOpen As String 'path to template file if to open specifically, otherwise ""
    ''' <summary>
    ''' OpenDocument and CreateReport start as False.
    ''' </summary>
    Public OpenDocument As Boolean
    Public CreateReport As Boolean

    ''' <summary>
    ''' Each property reads and writes its own backing field with no validation, so zero, negative
    ''' or Nothing values are kept exactly as assigned.
    ''' </summary>
    Property UserID() As Integer
        Get
            Return _UserID
        End Get
        Set(value As Integer)
            _UserID = value
        End Set
    End Property

    Property ProjectID() As Integer
        Get
            Return _ProjectID
        End Get
        Set(value As Integer)
            _ProjectID = value
        End Set
    End Property

    Property ContactID() As Integer
        Get
            Return _ContactID
        End Get
        Set(value As Integer)
            _ContactID = value
        End Set
    End Property

    Property InvoiceID() As Integer
        Get
            Return _InvoiceID
        End Get
        Set(value As Integer)
            _InvoiceID = value
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is accepted; no range of template types is enforced here.
    ''' </summary>
    Property TemplateType() As Integer
        Get
            Return _TemplateType
        End Get
        Set(value As Integer)
            _TemplateType = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until assigned.
    ''' </summary>
    Property TemplateFile() As String
        Get
            Return _TemplateFile
        End Get
        Set(value As String)
            _TemplateFile = value
        End Set
    End Property

    ''' <summary>
    ''' InvoiceDetails through InvoiceDetails4 are separate slots; setting one leaves the others
    ''' unchanged.
    ''' </summary>
    Property InvoiceDetails() As String
        Get
            Return _InvoiceDetails
        End Get
        Set(value As String)
            _InvoiceDetails = value
        End Set
    End Property

    Property InvoiceDetails1() As String
        Get
            Return _InvoiceDetails1
        End Get
        Set(value As String)
            _InvoiceDetails1 = value
        End Set
    End Property
    Property InvoiceDetails2() As String
        Get
            Return _InvoiceDetails2
        End Get
        Set(value As String)
            _InvoiceDetails2 = value
        End Set
    End Property
    Property InvoiceDetails3() As String
        Get
            Return _InvoiceDetails3
        End Get
        Set(value As String)
            _InvoiceDetails3 = value
        End Set
    End Property
    Property InvoiceDetails4() As String
        Get
            Return _InvoiceDetails4
        End Get
        Set(value As String)
            _InvoiceDetails4 = value
        End Set
    End Property


    ''' <summary>
    ''' Stored as given; the path is not checked for existence, and it is Nothing until assigned.
    ''' </summary>
    Property DatabasePath() As String
        Get
            Return _DatabasePath
        End Get
        Set(value As String)
            _DatabasePath = value
        End Set
    End Property

End Class
