''' <summary>
''' The launcher's list of databases, kept in Databases.xml beside the program. One row per
''' backend: Index is the key the combo selects by, Path the full Backend.mdb path, Selected marks
''' the row to preselect and IsMissing is recomputed on every load.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Public Class DatabasesDataset
    Inherits DataSet

    Private _Databases As DatabasesDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "DatabasesDataset"
        _Databases = New DatabasesDataTable
        Me.Tables.Add(_Databases)
    End Sub

    Public ReadOnly Property Databases() As DatabasesDataTable
        Get
            Return _Databases
        End Get
    End Property

    Public Class DatabasesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Databases")
            Dim colIndex As DataColumn = Me.Columns.Add("Index", GetType(Integer))
            colIndex.AutoIncrement = True
            colIndex.AutoIncrementSeed = 0
            colIndex.AutoIncrementStep = 1
            colIndex.AllowDBNull = False
            Me.Columns.Add("Caption", GetType(String))
            Me.Columns.Add("Path", GetType(String))
            Me.Columns.Add("Selected", GetType(Boolean)).DefaultValue = False
            Me.Columns.Add("IsMissing", GetType(Boolean)).DefaultValue = False
            Me.PrimaryKey = New DataColumn() {colIndex}
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
    End Class

End Class
