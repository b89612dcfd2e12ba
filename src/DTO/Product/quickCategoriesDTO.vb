' Holds one quick category as an Int32 ID, a category name and an Int32 t_show value, each stored
' and returned unchanged through plain properties. Nothing checks that the ID is unique or that
' t_show is limited to particular values.
Namespace DTO.Product

    Public Class quickCategoriesDTO
        Private ID As Int32
        Private category As String
        Private t_show As Int32

        Public Sub New()

        End Sub

        Public Sub New(ByVal ID As Int32, ByVal category As String, ByVal t_show As Int32)

        End Sub

        Property IDProperty() As Int32
            Get
                Return ID
            End Get
            Set(ByVal ans As Int32)
                Me.ID = ans
            End Set
        End Property

        Property categoryProperty() As String
            Get
                Return category
            End Get
            Set(ByVal ans As String)
                Me.category = ans
            End Set
        End Property

        Property t_showProperty() As Int32
            Get
                Return t_show
            End Get
            Set(ByVal ans As Int32)
                Me.t_show = ans
            End Set
        End Property

    End Class

End Namespace
