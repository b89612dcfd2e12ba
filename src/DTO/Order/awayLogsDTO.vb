Namespace DTO.Order
''' <summary>
''' Plain holder for one away-log entry: staff, table, message and time. Nothing is checked on set,
''' and t_date stays Date.MinValue until assigned.
''' </summary>
Public Class awayLogsDTO
    ''' <summary>
    ''' Defaults to 0, and IDProperty accepts any Integer, so 0 may mean either unset or a real ID.
    ''' </summary>
    Private ID As Integer
    Private t_staff As String
    ''' <summary>
    ''' The table is kept as text, so table numbers compare as strings: in ordinal order "10" sorts
    ''' before "9".
    ''' </summary>
    Private t_table As String
    Private t_message As String
    Private t_date As Date

    Public Property IDProperty() As Integer
        Get
            Return ID
        End Get
        Set(ByVal value As Integer)
            ID = value
        End Set
    End Property

    Public Property t_tableProperty() As String
        Get
            Return t_table
        End Get
        Set(ByVal value As String)
            t_table = value
        End Set
    End Property

    Public Property t_staffProperty() As String
        Get
            Return t_staff
        End Get
        Set(ByVal value As String)
            t_staff = value
        End Set
    End Property

    Public Property t_messageProperty() As String
        Get
            Return t_message
        End Get
        Set(ByVal value As String)
            t_message = value
        End Set
    End Property

    Public Property t_dateProperty() As Date
        Get
            ' Returns a copy of the stored Date, so calling AddMinutes on the result gives a new
            ' value and leaves this entry's time as it was.
            Return t_date
        End Get
        Set(ByVal value As Date)
            t_date = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal ID As Integer, ByVal t_message As String, ByVal t_date As Date)

    End Sub
End Class
End Namespace
