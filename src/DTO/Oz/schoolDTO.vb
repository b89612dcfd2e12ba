' Pairs an Int32 ID with a school name text, both stored and returned unchanged through plain
' properties; a new instance has ID 0 and a Nothing name until they are set.
Namespace DTO.Oz

    Public Class schoolDTO
        Private t_ID As Int32
        Private t_school As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_ID As Int32, ByVal t_school As String)

        End Sub

        Property t_IDProperty() As Int32
            Get
                Return t_ID
            End Get
            Set(ByVal ans As Int32)
                Me.t_ID = ans
            End Set
        End Property

        Property t_schoolProperty() As String
            Get
                Return t_school
            End Get
            Set(ByVal ans As String)
                Me.t_school = ans
            End Set
        End Property

    End Class

End Namespace
