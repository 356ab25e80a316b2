''' <summary>
''' Holds tblReports and tblHelp for the 2.75 step. The tables start empty: the adapters' Fill
''' brings the database's own schema, and the embedded rows are imported over it.
''' </summary>
<System.ComponentModel.DesignerCategory("Code")>
Public Class Update275Dataset
    Inherits DataSet

    Public Sub New()
        Me.DataSetName = "Update275Dataset"
        Me.Locale = New Globalization.CultureInfo("en-US")
        Me.Tables.Add("tblReports")
        Me.Tables.Add("tblHelp")
    End Sub

    Public ReadOnly Property tblReports() As DataTable
        Get
            Return Me.Tables("tblReports")
        End Get
    End Property

    Public ReadOnly Property tblHelp() As DataTable
        Get
            Return Me.Tables("tblHelp")
        End Get
    End Property
End Class
