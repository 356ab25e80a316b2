''' <summary>
''' The custom reports offered by CustomReportDialog (read from the embedded CustomReports.xml) and
''' the registration row of tblMyCompanyInformation edited by RegisterDatabaseDialog.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Public Class BackendDataset
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "BackendDataset"
        Me.Locale = New Globalization.CultureInfo("en-US")
        ' As in the other typed DataSets, the fixed locale keeps comparisons and sorting
        ' independent of the user's culture. Each property below finds its table by the name given
        ' here.
        Me.Tables.Add(New CustomReportsDataTable)
        Me.Tables.Add(New RegistrationDataTable)
    End Sub

    Public ReadOnly Property CustomReports() As CustomReportsDataTable
        Get
            ' The cast relies on the constructor having added this table under the name
            ' "CustomReports".
            Return CType(Me.Tables("CustomReports"), CustomReportsDataTable)
        End Get
    End Property

    Public ReadOnly Property Registration() As RegistrationDataTable
        Get
            Return CType(Me.Tables("Registration"), RegistrationDataTable)
        End Get
    End Property

    Public Class CustomReportsDataTable
        Inherits TypedDataTable(Of DataRow)

        Public Sub New()
            MyBase.New("CustomReports", Column("ReportID", GetType(Integer)), Column("Report", GetType(String)),
                       Column("Password", GetType(String)), Column("Path", GetType(String)))
            ' The key is set after the base constructor has created the columns. It makes ReportID
            ' unique and non-null, so two reports with one ReportID cannot both be loaded.
            Me.PrimaryKey = New DataColumn() {Me.Columns("ReportID")}
        End Sub
    End Class

    Public Class RegistrationDataTable
        Inherits TypedDataTable(Of RegistrationRow)

        Public Sub New()
            ' The table has no primary key, so rows can only be reached by position.
            MyBase.New("Registration", Column("Company", GetType(String)), Column("Owner", GetType(String)),
                       Column("Seats", GetType(Integer)), Column("LicenseKey", GetType(String)), Column("SetupID", GetType(Integer)))
        End Sub
    End Class

    Public Class RegistrationRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public Property Company() As String
            Get
                ' CStr of a null cell throws, so callers check IsCompanyNull first; the same holds
                ' for Owner, Seats and LicenseKey with their own checks.
                Return CStr(Me("Company"))
            End Get
            Set(ByVal value As String)
                Me("Company") = value
            End Set
        End Property

        Public Property Owner() As String
            Get
                Return CStr(Me("Owner"))
            End Get
            Set(ByVal value As String)
                Me("Owner") = value
            End Set
        End Property

        Public Property Seats() As Integer
            Get
                Return CInt(Me("Seats"))
            End Get
            Set(ByVal value As Integer)
                Me("Seats") = value
            End Set
        End Property

        Public Property LicenseKey() As String
            Get
                Return CStr(Me("LicenseKey"))
            End Get
            Set(ByVal value As String)
                Me("LicenseKey") = value
            End Set
        End Property

        Public Property SetupID() As Integer
            Get
                ' SetupID has no null check of its own, so reading it from a null cell throws.
                Return CInt(Me("SetupID"))
            End Get
            Set(ByVal value As Integer)
                Me("SetupID") = value
            End Set
        End Property

        Public Function IsCompanyNull() As Boolean
            ' Each Is…Null test guards the matching property getter, which would otherwise fail on
            ' DBNull.
            Return Me.IsNull("Company")
        End Function

        Public Function IsOwnerNull() As Boolean
            Return Me.IsNull("Owner")
        End Function

        Public Function IsSeatsNull() As Boolean
            Return Me.IsNull("Seats")
        End Function

        Public Function IsLicenseKeyNull() As Boolean
            Return Me.IsNull("LicenseKey")
        End Function
    End Class
End Class
