' Holds business details (name, t_abn, address, phone, a school field and an integer posType) as
' plain get/set properties with no validation or formatting.
Namespace DTO.renroViaForCarWash
Public Class invoiceDTO
    Private t_businessName As String
    ''' <summary>
    ''' Kept as a string, so leading zeros and spacing survive exactly as entered.
    ''' </summary>
    Private t_abn As String
    Private t_address As String
    ''' <summary>
    ''' Also a string, so any characters the caller supplies are stored unchanged.
    ''' </summary>
    Private t_phone As String
    ''' <summary>
    ''' Any integer is accepted, and no set of allowed values is enforced here.
    ''' </summary>
    Private posType As Integer
    Private t_school As String

    Public Property posTypeProperty() As Integer
        Get
            Return posType
        End Get
        Set(ByVal value As Integer)
            posType = value
        End Set
    End Property

    Public Property t_abnProperty() As String
        Get
            Return t_abn
        End Get
        Set(ByVal value As String)
            t_abn = value
        End Set
    End Property

    Public Property t_addressProperty() As String
        Get
            Return t_address
        End Get
        Set(ByVal value As String)
            t_address = value
        End Set
    End Property

    Public Property t_businessNameProperty() As String
        Get
            Return t_businessName
        End Get
        Set(ByVal value As String)
            t_businessName = value
        End Set
    End Property

    Public Property t_phoneProperty() As String
        Get
            Return t_phone
        End Get
        Set(ByVal value As String)
            t_phone = value
        End Set
    End Property

    Public Property t_schoolProperty() As String
        Get
            Return t_school
        End Get
        Set(ByVal value As String)
            t_school = value
        End Set
    End Property


    Public Sub New()
    End Sub

    Public Sub New(ByVal t_school As String, ByVal posType As Integer, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)
    End Sub
End Class
End Namespace
