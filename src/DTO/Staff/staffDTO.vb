' Carries one staff record: an integer ID, a name, a position, two integer flags with separate
' string forms, and an integer pass value. Every field is private and reached only through its
' get/set property, which copies the value in or out without validation.
Namespace DTO.Staff
Public Class staffDTO

#Region "Variables"

    Private t_staffID As Integer
    Private t_name As String
    Private t_position As String
    ''' <summary>
    ''' The integer flags and their string forms (t_defaultString, t_adminString) are stored
    ''' independently, so setting one never updates the other; callers must keep each pair
    ''' consistent themselves.
    ''' </summary>
    Private t_default As Integer
    Private t_admin As Integer
    Private t_defaultString As String
    Private t_adminString As String
    ''' <summary>
    ''' Held as an Integer, so it is stored as a number rather than as the text a user typed.
    ''' </summary>
    Private t_pass As Integer

#End Region

#Region "Setter & Getter Properties"

    Public Property t_staffIDProperty() As Integer
        Get
            Return t_staffID
        End Get
        Set(value As Integer)
            t_staffID = value
        End Set
    End Property

    Public Property t_nameProperty() As String
        Get
            Return t_name
        End Get
        Set(value As String)
            t_name = value
        End Set
    End Property

    Public Property t_positionProperty() As String
        Get
            Return t_position
        End Get
        Set(value As String)
            t_position = value
        End Set
    End Property

    Public Property t_defaultStringProperty() As String
        Get
            Return t_defaultString
        End Get
        Set(value As String)
            t_defaultString = value
        End Set
    End Property

    Public Property t_adminStringProperty() As String
        Get
            Return t_adminString
        End Get
        Set(value As String)
            t_adminString = value
        End Set
    End Property

    ''' <summary>
    ''' t_adminProperty and t_defaultProperty return whatever integer was last assigned; no range of
    ''' allowed flag values is enforced here.
    ''' </summary>
    Public Property t_adminProperty() As Integer
        Get
            Return t_admin
        End Get
        Set(value As Integer)
            t_admin = value
        End Set
    End Property

    Public Property t_defaultProperty() As Integer
        Get
            Return t_default
        End Get
        Set(value As Integer)
            t_default = value
        End Set
    End Property

    ''' <summary>
    ''' The capital T is cosmetic only: Visual Basic names are case-insensitive, so T_passProperty
    ''' and t_passProperty name the same member.
    ''' </summary>
    Public Property T_passProperty() As Integer
        Get
            Return t_pass
        End Get
        Set(value As Integer)
            t_pass = value
        End Set
    End Property

#End Region

#Region "Constructor"

    'Empty Constructor
    Public Sub New()

    End Sub

    Sub New(ByVal t_pass As Integer, ByVal t_adminString As String, ByVal t_defaultString As String, ByVal t_admin As Integer, ByVal t_default As Integer, ByVal t_position As String, ByVal t_name As String, ByVal t_staffID As Integer)


    End Sub


#End Region

End Class
End Namespace
