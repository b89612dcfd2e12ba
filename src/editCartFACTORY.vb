' Sorts cart and product DTOs by a property chosen by name at run time. Each Compare finds the
' named public property on x's runtime type by reflection, reads it from both objects and compares
' the two values with the culture-invariant default comparer. The name is set in the constructor
' or later through PropertyName, and it is looked up again on every comparison.
Imports System.Reflection
Imports calvaDex.DTO.Product

Public Class sortCartItems
    Implements IComparer(Of cartDTO)

    Private _propertyName As String
    Public Sub New(ByVal p_propertyName As String)
        PropertyName = p_propertyName
    End Sub

    Public Property PropertyName() As String
        Get
            Return _propertyName
        End Get
        Set(ByVal Value As String)
            _propertyName = Value
        End Set
    End Property
    ''' <summary>
    ''' The property is found only on x's type, so y must have the same property. An unknown name
    ''' throws rather than giving an order.
    ''' </summary>
    Public Function Compare(ByVal x As cartDTO, ByVal y As cartDTO) As Integer Implements System.Collections.Generic.IComparer(Of DTO.Product.cartDTO).Compare

        Dim Xtype As Type = x.GetType
        Dim pi As PropertyInfo = Xtype.GetProperty(PropertyName)

        If Not (pi Is Nothing) Then
            ' A value of Nothing sorts before any non-null value. Two Nothings compare equal.
            Return Comparer.DefaultInvariant.Compare(pi.GetValue(x, Nothing), _
             pi.GetValue(y, Nothing))
        Else
            Throw New Exception(PropertyName & " is not a valid property to sort on! Please send Norvovex an e-mail telling him about this problem.")
        End If
    End Function

End Class
Public Class sortByItemDescription
    Implements IComparer(Of productDTO)

    Private _propertyName As String

    Public Sub New(ByVal p_propertyName As String)
        PropertyName = p_propertyName
    End Sub

    Public Property PropertyName() As String
        Get
            Return _propertyName
        End Get
        Set(ByVal Value As String)
            _propertyName = Value
        End Set
    End Property
    ''' <summary>
    ''' Works the same way as the cart comparer, but for productDTO items.
    ''' </summary>
    Public Function Compare(ByVal x As productDTO, ByVal y As productDTO) As Integer Implements System.Collections.Generic.IComparer(Of DTO.Product.productDTO).Compare

        Dim Xtype As Type = x.GetType
        Dim pi As PropertyInfo = Xtype.GetProperty(PropertyName)

        If Not (pi Is Nothing) Then
            Return Comparer.DefaultInvariant.Compare(pi.GetValue(x, Nothing), _
             pi.GetValue(y, Nothing))
        Else
            Throw New Exception(PropertyName & " is not a valid property to sort on! ")
        End If
    End Function

End Class
