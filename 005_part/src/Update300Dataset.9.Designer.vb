Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Property r10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r10Column) = value
            End Set
        End Property
        
        Public Property r11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r11Column) = value
            End Set
        End Property
        
        Public Property r12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r12Column) = value
            End Set
        End Property
        
        Public Property r13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r13Column) = value
            End Set
        End Property
        
        Public Property r14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r14Column) = value
            End Set
        End Property
        
        Public Property r15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r15Column) = value
            End Set
        End Property
        
        Public Property r16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r16Column) = value
            End Set
        End Property
        
        Public Property r17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r17Column) = value
            End Set
        End Property
        
        Public Property r18() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r18Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r18Column) = value
            End Set
        End Property
        
        Public Property r19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r19Column) = value
            End Set
        End Property
        
        Public Property r20() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r20Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r20Column) = value
            End Set
        End Property
        
        Public Property Percent_Complete2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Percent_Complete2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Percent_Complete2Column) = value
            End Set
        End Property
        
        Public Property _Ready_for_Work_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Ready_for_Work_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Ready_for_Work_Column) = value
            End Set
        End Property
        
        Public Property Job_Notes_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Job_Notes_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Job_Notes_FlagColumn) = value
            End Set
        End Property
        
        Public Property Reason_for_Project_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Reason_for_Project_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Reason_for_Project_FlagColumn) = value
            End Set
        End Property
        
        Public Property Contact_Notes_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Contact_Notes_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Contact_Notes_FlagColumn) = value
            End Set
        End Property
        
        Public Property Status_Notes_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Status_Notes_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Status_Notes_FlagColumn) = value
            End Set
        End Property
        
        Public Property Short_Legal_Description_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Short_Legal_Description_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Short_Legal_Description_FlagColumn) = value
            End Set
        End Property
        
        Public Property General_Job_Instructions_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.General_Job_Instructions_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.General_Job_Instructions_FlagColumn) = value
            End Set
        End Property
        
        Public Property Field_Crew_Instructions_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field_Crew_Instructions_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field_Crew_Instructions_FlagColumn) = value
            End Set
        End Property
        
        Public Property Estimate_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Estimate_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Estimate_FlagColumn) = value
            End Set
        End Property
        
        Public Property Special_Site_Conditions_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Special_Site_Conditions_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Special_Site_Conditions_FlagColumn) = value
            End Set
        End Property
        
        Public Property Disputes_or_Encroachments_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Disputes_or_Encroachments_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Disputes_or_Encroachments_FlagColumn) = value
            End Set
        End Property
        
        Public Property Payment_Notes_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Payment_Notes_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Payment_Notes_FlagColumn) = value
            End Set
        End Property
        
        Public Property Billing_Cycle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Billing_CycleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Billing_CycleColumn) = value
            End Set
        End Property
        
        Public Property Site_Grid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_GridColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_GridColumn) = value
            End Set
        End Property
        
        Public Property Site_Grid_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Site_Grid_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Site_Grid_2Column) = value
            End Set
        End Property
        
        Public Property Custom_1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_1Column) = value
            End Set
        End Property
        
        Public Property Custom_2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_2Column) = value
            End Set
        End Property
        
        Public Property Custom_3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_3Column) = value
            End Set
        End Property
        
        Public Property Custom_4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_4Column) = value
            End Set
        End Property
        
        Public Property Custom_5() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_5Column) = value
            End Set
        End Property
        
        Public Property Custom_6() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_6Column) = value
            End Set
        End Property
        
        Public Property Custom_7() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_7Column) = value
            End Set
        End Property
        
        Public Property Custom_8() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Custom_8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Custom_8Column) = value
            End Set
        End Property
        
        Public Property Project_Crew_Hours_Using() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Project_Crew_Hours_UsingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Project_Crew_Hours_UsingColumn) = value
            End Set
        End Property
        
        Public Property Billing_Status_Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Billing_Status_NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Billing_Status_NotesColumn) = value
            End Set
        End Property
        
        Public Property Billing_Status_Notes_Flag() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Billing_Status_Notes_FlagColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Billing_Status_Notes_FlagColumn) = value
            End Set
        End Property
        
        Public Property NextBillingDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.NextBillingDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.NextBillingDateColumn) = value
            End Set
        End Property
        
        Public Property LastBillingDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.LastBillingDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.LastBillingDateColumn) = value
            End Set
        End Property
        
        Public Property _41() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._41Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._41Column) = value
            End Set
        End Property
        
        Public Property ROSStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROSStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROSStatusColumn) = value
            End Set
        End Property
        
        Public Property ROSStatusNotes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROSStatusNotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROSStatusNotesColumn) = value
            End Set
        End Property
        
        Public Property TypeOfWork() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.TypeOfWorkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.TypeOfWorkColumn) = value
            End Set
        End Property
        
        Public Property r21() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r21Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r21Column) = value
            End Set
        End Property
        
        Public Property r22() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r22Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r22Column) = value
            End Set
        End Property
        
        Public Property r23() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r23Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r23Column) = value
            End Set
        End Property
        
        Public Property r24() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r24Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r24Column) = value
            End Set
        End Property
        
        Public Property r25() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r25Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r25Column) = value
            End Set
        End Property
        
        Public Property r26() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r26Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r26Column) = value
            End Set
        End Property
        
        Public Property r27() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r27Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r27Column) = value
            End Set
        End Property
        
    End Class
    
End Class
