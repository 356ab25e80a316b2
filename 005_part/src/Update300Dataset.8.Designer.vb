Partial Public Class Update300Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblProjectsRow
        Inherits Global.System.Data.DataRow
        
        Public Property SpecificJobInstructions() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.SpecificJobInstructionsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.SpecificJobInstructionsColumn) = value
            End Set
        End Property
        
        Public Property __ofLots() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.__ofLotsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.__ofLotsColumn) = value
            End Set
        End Property
        
        Public Property _DepositPaid_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._DepositPaid_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._DepositPaid_Column) = value
            End Set
        End Property
        
        Public Property _ContractSigned_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._ContractSigned_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._ContractSigned_Column) = value
            End Set
        End Property
        
        Public Property _Tentative_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._Tentative_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._Tentative_Column) = value
            End Set
        End Property
        
        Public Property _PickupContract_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._PickupContract_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._PickupContract_Column) = value
            End Set
        End Property
        
        Public Property _PickupDeposit_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._PickupDeposit_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._PickupDeposit_Column) = value
            End Set
        End Property
        
        Public Property _CanNotMove_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._CanNotMove_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._CanNotMove_Column) = value
            End Set
        End Property
        
        Public Property ScheduleNotes() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ScheduleNotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ScheduleNotesColumn) = value
            End Set
        End Property
        
        Public Property FlagForNotes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.FlagForNotesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.FlagForNotesColumn) = value
            End Set
        End Property
        
        Public Property CallClient() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.CallClientColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.CallClientColumn) = value
            End Set
        End Property
        
        Public Property CallClient2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.CallClient2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.CallClient2Column) = value
            End Set
        End Property
        
        Public Property PickupLegal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.PickupLegalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.PickupLegalColumn) = value
            End Set
        End Property
        
        Public Property _PaymentArrangements_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._PaymentArrangements_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._PaymentArrangements_Column) = value
            End Set
        End Property
        
        Public Property _ContractArrangements_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._ContractArrangements_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._ContractArrangements_Column) = value
            End Set
        End Property
        
        Public Property Field0Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field0CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field0CheckColumn) = value
            End Set
        End Property
        
        Public Property Field1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field1Column) = value
            End Set
        End Property
        
        Public Property Field1Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field1CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field1CheckColumn) = value
            End Set
        End Property
        
        Public Property Field2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field2Column) = value
            End Set
        End Property
        
        Public Property Field2Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field2CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field2CheckColumn) = value
            End Set
        End Property
        
        Public Property Field3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field3Column) = value
            End Set
        End Property
        
        Public Property Field3Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field3CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field3CheckColumn) = value
            End Set
        End Property
        
        Public Property Field4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field4Column) = value
            End Set
        End Property
        
        Public Property Field4Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Field4CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Field4CheckColumn) = value
            End Set
        End Property
        
        Public Property _JobSetup_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._JobSetup_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._JobSetup_Column) = value
            End Set
        End Property
        
        Public Property _GaveROSRequirements_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._GaveROSRequirements_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._GaveROSRequirements_Column) = value
            End Set
        End Property
        
        Public Property ROSType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROSTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROSTypeColumn) = value
            End Set
        End Property
        
        Public Property Date_Sent() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Date_SentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Date_SentColumn) = value
            End Set
        End Property
        
        Public Property Date_Received() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Date_ReceivedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Date_ReceivedColumn) = value
            End Set
        End Property
        
        Public Property ROS_Paid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROS_PaidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROS_PaidColumn) = value
            End Set
        End Property
        
        Public Property Comments() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.CommentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.CommentsColumn) = value
            End Set
        End Property
        
        Public Property Sent_Back() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Sent_BackColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Sent_BackColumn) = value
            End Set
        End Property
        
        Public Property Received_Back() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Received_BackColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Received_BackColumn) = value
            End Set
        End Property
        
        Public Property Paid_Barry() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.Paid_BarryColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.Paid_BarryColumn) = value
            End Set
        End Property
        
        Public Property ROSCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.ROSCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.ROSCostColumn) = value
            End Set
        End Property
        
        Public Property _NotesAddressed_() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._NotesAddressed_Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._NotesAddressed_Column) = value
            End Set
        End Property
        
        Public Property _1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._1Column) = value
            End Set
        End Property
        
        Public Property _2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._2Column) = value
            End Set
        End Property
        
        Public Property _3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._3Column) = value
            End Set
        End Property
        
        Public Property _4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._4Column) = value
            End Set
        End Property
        
        Public Property _11() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._11Column) = value
            End Set
        End Property
        
        Public Property _42() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._42Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._42Column) = value
            End Set
        End Property
        
        Public Property _50() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects._50Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects._50Column) = value
            End Set
        End Property
        
        Public Property r1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r1Column) = value
            End Set
        End Property
        
        Public Property r2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r2Column) = value
            End Set
        End Property
        
        Public Property r3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r3Column) = value
            End Set
        End Property
        
        Public Property r4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r4Column) = value
            End Set
        End Property
        
        Public Property r5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r5Column) = value
            End Set
        End Property
        
        Public Property r6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r6Column) = value
            End Set
        End Property
        
        Public Property r7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r7Column) = value
            End Set
        End Property
        
        Public Property r8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r8Column) = value
            End Set
        End Property
        
        Public Property r9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblProjects.r9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProjects.r9Column) = value
            End Set
        End Property
        
    End Class
    
End Class
