Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event tblProjectsRowDeleting As tblProjectsRowChangeEventHandler
        
        Public Event tblProjectsRowDeleted As tblProjectsRowChangeEventHandler
        
        Public Event tblProjectsRowChanging As tblProjectsRowChangeEventHandler
        
        Public Event tblProjectsRowChanged As tblProjectsRowChangeEventHandler
        
        Public Function NewtblProjectsRow() As tblProjectsRow
            Return CType(Me.NewRow,tblProjectsRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblProjectsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblProjectsRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblProjectsRowChanged(Me, New tblProjectsRowChangeEvent(CType(e.Row,tblProjectsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblProjectsRowChanging(Me, New tblProjectsRowChangeEvent(CType(e.Row,tblProjectsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblProjectsRowDeleted(Me, New tblProjectsRowChangeEvent(CType(e.Row,tblProjectsRow), e.Action))
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblProjectsRowDeleting(Me, New tblProjectsRowChangeEvent(CType(e.Row,tblProjectsRow), e.Action))
        End Sub
        
        Public Sub RemovetblProjectsRow(ByVal row As tblProjectsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblProjects As tblProjectsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblProjects = CType(Me.Table,tblProjectsDataTable)
        End Sub
        
        Public Property ProjectID() As Integer
            Get
                Return CType(Me(Me.tabletblProjects.ProjectIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblProjects.ProjectIDColumn) = value
            End Set
        End Property
        
        Public Property Project_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Project_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Project_NameColumn) = value
            End Set
        End Property
        
        Public Property Project_Referance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Project_ReferanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Project_ReferanceColumn) = value
            End Set
        End Property
        
        Public Property _Contract_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Contract_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Contract_Column) = value
            End Set
        End Property
        
        Public Property _PO_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._PO_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._PO_Column) = value
            End Set
        End Property
        
        Public Property _Geo_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Geo_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Geo_Column) = value
            End Set
        End Property
        
        Public Property Assessed_Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Assessed_ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Assessed_ValueColumn) = value
            End Set
        End Property
        
        Public Property Lot_Size() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Lot_SizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Lot_SizeColumn) = value
            End Set
        End Property
        
        Public Property Lot_Size_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Lot_Size_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Lot_Size_TypeColumn) = value
            End Set
        End Property
        
        Public Property Business_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Business_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Business_NameColumn) = value
            End Set
        End Property
        
        Public Property Business_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Business_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Business_TypeColumn) = value
            End Set
        End Property
        
        Public Property Title() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.TitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.TitleColumn) = value
            End Set
        End Property
        
        Public Property Initial_Contact_Name() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Initial_Contact_NameColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Initial_Contact_NameColumn) = value
            End Set
        End Property
        
        Public Property Initial_Contact_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Initial_Contact_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Initial_Contact_DateColumn) = value
            End Set
        End Property
        
        Public Property Go_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Go_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Go_DateColumn) = value
            End Set
        End Property
        
        Public Property Scheduled_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Scheduled_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Scheduled_DateColumn) = value
            End Set
        End Property
        
        Public Property Office_Due_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Office_Due_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Office_Due_DateColumn) = value
            End Set
        End Property
        
        Public Property Required_Due_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Required_Due_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Required_Due_DateColumn) = value
            End Set
        End Property
        
        Public Property Current_Status() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Current_StatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Current_StatusColumn) = value
            End Set
        End Property
        
        Public Property Status_Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Status_NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Status_NotesColumn) = value
            End Set
        End Property
        
        Public Property Projected_Field_Manhours() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Projected_Field_ManhoursColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Projected_Field_ManhoursColumn) = value
            End Set
        End Property
        
        Public Property Projected_Office_Manhours() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Projected_Office_ManhoursColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Projected_Office_ManhoursColumn) = value
            End Set
        End Property
        
        Public Property Total_Field_Crew_Hours_Billed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Total_Field_Crew_Hours_BilledColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Total_Field_Crew_Hours_BilledColumn) = value
            End Set
        End Property
        
        Public Property Total_Office_Manhours_Billed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Total_Office_Manhours_BilledColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Total_Office_Manhours_BilledColumn) = value
            End Set
        End Property
        
        Public Property Job_Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Job_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Job_DescriptionColumn) = value
            End Set
        End Property
        
        Public Property Estimate() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.EstimateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.EstimateColumn) = value
            End Set
        End Property
        
        Public Property Price() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.PriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.PriceColumn) = value
            End Set
        End Property
        
        Public Property Billing_Status() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Billing_StatusColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Billing_StatusColumn) = value
            End Set
        End Property
        
        Public Property Project_ManagerID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Project_ManagerIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Project_ManagerIDColumn) = value
            End Set
        End Property
        
        Public Property Party_ChiefID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Party_ChiefIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Party_ChiefIDColumn) = value
            End Set
        End Property
        
        Public Property Survey_Type() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Survey_TypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Survey_TypeColumn) = value
            End Set
        End Property
        
        Public Property _Schedule_Office_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Schedule_Office_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Schedule_Office_Column) = value
            End Set
        End Property
        
        Public Property Line_Stake_Details() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Line_Stake_DetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Line_Stake_DetailsColumn) = value
            End Set
        End Property
        
        Public Property ___of_Line_Stakes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.___of_Line_StakesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.___of_Line_StakesColumn) = value
            End Set
        End Property
        
        Public Property Corner_Stake_Details() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Corner_Stake_DetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Corner_Stake_DetailsColumn) = value
            End Set
        End Property
        
        Public Property ___of_Stake_Corners() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.___of_Stake_CornersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.___of_Stake_CornersColumn) = value
            End Set
        End Property
        
        Public Property Includes_Record_of_Survey() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Includes_Record_of_SurveyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Includes_Record_of_SurveyColumn) = value
            End Set
        End Property
        
        Public Property Record_of_Survey_Complete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Record_of_Survey_CompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Record_of_Survey_CompleteColumn) = value
            End Set
        End Property
        
        Public Property Requires_Field_Work() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Requires_Field_WorkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Requires_Field_WorkColumn) = value
            End Set
        End Property
        
        Public Property Field_Work_Complete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field_Work_CompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field_Work_CompleteColumn) = value
            End Set
        End Property
        
        Public Property Requires_Office_Work() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Requires_Office_WorkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Requires_Office_WorkColumn) = value
            End Set
        End Property
        
        Public Property Office_Work_Complete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Office_Work_CompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Office_Work_CompleteColumn) = value
            End Set
        End Property
        
        Public Property Legal_Description() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Legal_DescriptionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Legal_DescriptionColumn) = value
            End Set
        End Property
        
        Public Property _Legal_Received_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Legal_Received_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Legal_Received_Column) = value
            End Set
        End Property
        
        Public Property Percent_Complete() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Percent_CompleteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Percent_CompleteColumn) = value
            End Set
        End Property
        
        Public Property Priority() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.PriorityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.PriorityColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
