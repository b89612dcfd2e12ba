' Holds a small set of options: two Int32 reminder values, a t_pass text and a cash drawer text,
' each set and read through plain properties with no checks. A new instance has both reminders at
' 0 and both texts Nothing.
Namespace DTO.renroViaForCarWash

    Public Class optionsDTO

        ''' <summary>
        ''' Reminder values accept any Int32, including zero or negative, with no meaning enforced
        ''' in this class.
        ''' </summary>
        Private stockReminder As Int32
        Private outOfStockReminder As Int32
        ''' <summary>
        ''' t_pass and t_cashDrawer are kept exactly as set, with no trimming or parsing in this
        ''' class.
        ''' </summary>
        Private t_pass, t_cashDrawer As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_cashDrawer As String, ByVal t_pass As String, ByVal outOfStockReminder As Int32, ByVal stockReminder As Int32)

        End Sub

        Property outOfStockReminderProperty() As Int32
            Get
                Return outOfStockReminder
            End Get
            Set(ByVal ans As Int32)
                Me.outOfStockReminder = ans
            End Set
        End Property

        Property stockReminderProperty() As Int32
            Get
                Return stockReminder
            End Get
            Set(ByVal ans As Int32)
                Me.stockReminder = ans
            End Set
        End Property

        Property t_passProperty() As String
            Get
                Return t_pass
            End Get
            Set(ByVal ans As String)
                Me.t_pass = ans
            End Set
        End Property

        Property T_cashDrawerProperty() As String
            Get
                Return t_cashDrawer
            End Get
            Set(ByVal ans As String)
                Me.t_cashDrawer = ans
            End Set
        End Property

    End Class

End Namespace
