' Describes one quick product entry: its own ID, the productID it points to, description, picture
' and color texts, and an Int32 t_show value. Each property stores its field unchanged, and none
' is checked against another.
Namespace DTO.Product

    Public Class quickProductsDTO
        ''' <summary>
        ''' productID is kept as a number only; no product is loaded or checked, so an ID with no
        ''' matching product is stored without error.
        ''' </summary>
        Private ID, productID As Int32
        ''' <summary>
        ''' color is free text, and no parsing into a color value happens here.
        ''' </summary>
        Private description, picture, color As String
        Private t_show As Int32

        Public Sub New()

        End Sub

        Public Sub New(ByVal ID As Int32, ByVal productID As Int32, ByVal description As String, ByVal picture As String, ByVal color As String, ByVal t_show As Int32)

        End Sub

        Property colorProperty() As String
            Get
                Return color
            End Get
            Set(ByVal ans As String)
                Me.color = ans
            End Set
        End Property

        Property descriptionProperty() As String
            Get
                Return description
            End Get
            Set(ByVal ans As String)
                Me.description = ans
            End Set
        End Property

        Property IDProperty() As Int32
            Get
                Return ID
            End Get
            Set(ByVal ans As Int32)
                Me.ID = ans
            End Set
        End Property

        Property pictureProperty() As String
            Get
                Return picture
            End Get
            Set(ByVal ans As String)
                Me.picture = ans
            End Set
        End Property

        Property productIDProperty() As Int32
            Get
                Return productID
            End Get
            Set(ByVal ans As Int32)
                Me.productID = ans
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
