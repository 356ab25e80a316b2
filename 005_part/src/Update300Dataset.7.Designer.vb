Option Strict Off
Option Explicit On

Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Property Job_Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Job_NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Job_NotesColumn) = value
            End Set
        End Property
        
        Public Property Call_Back_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Call_Back_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Call_Back_DateColumn) = value
            End Set
        End Property
        
        Public Property Site_Address() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_AddressColumn) = value
            End Set
        End Property
        
        Public Property Site_City() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_CityColumn) = value
            End Set
        End Property
        
        Public Property Site_County() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_CountyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_CountyColumn) = value
            End Set
        End Property
        
        Public Property Site_State() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_StateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_StateColumn) = value
            End Set
        End Property
        
        Public Property Site_Zip() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_ZipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_ZipColumn) = value
            End Set
        End Property
        
        Public Property Site_Area() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_AreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_AreaColumn) = value
            End Set
        End Property
        
        Public Property Site_Thomas_Guide() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Thomas_GuideColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Thomas_GuideColumn) = value
            End Set
        End Property
        
        Public Property Site_Cross_Reference() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Cross_ReferenceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Cross_ReferenceColumn) = value
            End Set
        End Property
        
        Public Property Site_Plat_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Plat_NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Plat_NameColumn) = value
            End Set
        End Property
        
        Public Property _Site_Lot__() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Lot__Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Lot__Column) = value
            End Set
        End Property
        
        Public Property _Site_Block__() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Block__Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Block__Column) = value
            End Set
        End Property
        
        Public Property Site_Volume() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_VolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_VolumeColumn) = value
            End Set
        End Property
        
        Public Property Site_Page() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_PageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_PageColumn) = value
            End Set
        End Property
        
        Public Property _Site_1st_1_4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_1st_1_4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_1st_1_4Column) = value
            End Set
        End Property
        
        Public Property _Site_2nd_1_4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_2nd_1_4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_2nd_1_4Column) = value
            End Set
        End Property
        
        Public Property Site_Section() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_SectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_SectionColumn) = value
            End Set
        End Property
        
        Public Property Site_Township() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_TownshipColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_TownshipColumn) = value
            End Set
        End Property
        
        Public Property Site_Range() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_RangeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_RangeColumn) = value
            End Set
        End Property
        
        Public Property _Site_1st_1_4_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_1st_1_4_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_1st_1_4_2Column) = value
            End Set
        End Property
        
        Public Property _Site_2nd_1_4_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_2nd_1_4_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_2nd_1_4_2Column) = value
            End Set
        End Property
        
        Public Property Site_Section_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Section_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Section_2Column) = value
            End Set
        End Property
        
        Public Property Site_Township_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Township_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Township_2Column) = value
            End Set
        End Property
        
        Public Property Site_Range_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Range_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Range_2Column) = value
            End Set
        End Property
        
        Public Property _Site_Tax__() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Tax__Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Tax__Column) = value
            End Set
        End Property
        
        Public Property Site_Legal_Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Legal_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Legal_DescriptionColumn) = value
            End Set
        End Property
        
        Public Property _Site_Brush_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Brush_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Brush_Column) = value
            End Set
        End Property
        
        Public Property _Site_Trees_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Trees_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Trees_Column) = value
            End Set
        End Property
        
        Public Property _Site_Slope_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Slope_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Slope_Column) = value
            End Set
        End Property
        
        Public Property _Site_Wetlands_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Wetlands_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Wetlands_Column) = value
            End Set
        End Property
        
        Public Property _Site_Access_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Access_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Access_Column) = value
            End Set
        End Property
        
        Public Property _Site_Improvements_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Improvements_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Improvements_Column) = value
            End Set
        End Property
        
        Public Property Site_Special_Conditions() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Special_ConditionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Special_ConditionsColumn) = value
            End Set
        End Property
        
        Public Property _Site_Disputes_Encroachments_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Site_Disputes_Encroachments_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Site_Disputes_Encroachments_Column) = value
            End Set
        End Property
        
        Public Property Reason_for_Survey() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Reason_for_SurveyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Reason_for_SurveyColumn) = value
            End Set
        End Property
        
        Public Property Info_Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Info_NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Info_NotesColumn) = value
            End Set
        End Property
        
        Public Property _Hourly_Billing_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Hourly_Billing_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Hourly_Billing_Column) = value
            End Set
        End Property
        
        Public Property Payment_Plan() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Payment_PlanColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Payment_PlanColumn) = value
            End Set
        End Property
        
        Public Property Authorization() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.AuthorizationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.AuthorizationColumn) = value
            End Set
        End Property
        
        Public Property Authorization_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Authorization_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Authorization_DateColumn) = value
            End Set
        End Property
        
        Public Property _Can_Client_Send_Deed_() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Can_Client_Send_Deed_Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Can_Client_Send_Deed_Column) = value
            End Set
        End Property
        
        Public Property _Told_of__50_Cancellation_Fee_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Told_of__50_Cancellation_Fee_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Told_of__50_Cancellation_Fee_Column) = value
            End Set
        End Property
        
        Public Property Payment_Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Payment_NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Payment_NotesColumn) = value
            End Set
        End Property
        
        Public Property Property_Owner() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Property_OwnerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Property_OwnerColumn) = value
            End Set
        End Property
        
        Public Property Jurisdiction() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.JurisdictionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.JurisdictionColumn) = value
            End Set
        End Property
        
        Public Property Not_to_Exceed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Not_to_ExceedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Not_to_ExceedColumn) = value
            End Set
        End Property
        
        Public Property Hourly_Deposit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Hourly_DepositColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Hourly_DepositColumn) = value
            End Set
        End Property
        
        Public Property contact1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.contact1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.contact1Column) = value
            End Set
        End Property
        
        Public Property FieldCrewInstructions() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.FieldCrewInstructionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.FieldCrewInstructionsColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
