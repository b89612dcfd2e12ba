Namespace DTO.Customer
''' <summary>
''' One customer record. It holds personal and company details, two address blocks (plain names and
''' the _1 suffix), contact numbers, the vehicle's rego, make and model, and loyalty data. Every
''' String starts as Nothing and every number as 0.
''' </summary>
Public Class customerDTO
    ''' <summary>
    ''' Defaults to 0, and the setter takes any Integer, including 0 and negatives, so this class
    ''' alone can't tell an unset ID from one assigned as 0.
    ''' </summary>
    Private t_customerID As Integer

    ''' <summary>
    ''' Until a setter runs, each of these Strings is Nothing, not an empty string. In VB, &amp;
    ''' treats Nothing as empty, but calling a member such as Trim or Length on it throws
    ''' NullReferenceException, so test with String.IsNullOrEmpty first.
    ''' </summary>
    Private t_salut As String
    Private t_name As String
    Private t_surname As String

    ''' <summary>
    ''' The first address block and the contact fields are stored exactly as given, with no
    ''' trimming, length limit or format check, and an empty string and Nothing stay two different
    ''' values.
    ''' </summary>
    Private t_company As String
    Private t_add1 As String
    Private t_add2 As String
    Private t_add3 As String
    Private t_city As String
    Private t_postcode As String
    Private t_region As String
    Private t_country As String
    Private t_phone As String
    Private t_fax As String
    Private t_mobile As String
    Private t_email As String

    ''' <summary>
    ''' A second full address block, kept separately from the first. Nothing copies one block into
    ''' the other.
    ''' </summary>
    Private t_add1_1 As String
    Private t_add2_1 As String
    Private t_add3_1 As String
    Private t_city_1 As String
    Private t_postcode_1 As String
    Private t_region_1 As String
    Private t_country_1 As String

    ''' <summary>
    ''' t_account and t_show are Integers, not Booleans, so any value other than 0 or 1 is also
    ''' accepted here.
    ''' </summary>
    Private t_account As Integer
    ''' <summary>
    ''' Date is a structure, so this field can never be Nothing; an unset value can only be told
    ''' apart from a real one by comparing it with the default value.
    ''' </summary>
    Private t_date As Date
    Private t_show As Integer

    ''' <summary>
    ''' Vehicle details are free text with no format check.
    ''' </summary>
    Private t_rego As String
    ''' <summary>
    ''' Make and model are separate fields with no link between them, so nothing stops a model being
    ''' stored against any make.
    ''' </summary>
    Private t_model As String
    Private t_make As String

    ''' <summary>
    ''' The loyalty discount is a Double, with the same binary rounding as other Doubles, so round
    ''' before using it in money sums.
    ''' </summary>
    Private t_loyaltyID As Integer
    ''' <summary>
    ''' The setter takes any Double, including negatives, NaN and infinity, and this class doesn't
    ''' fix whether a value such as 10 means a percentage or a factor.
    ''' </summary>
    Private t_loyaltyDiscount As Double

    ''' <summary>
    ''' Each property is a plain pass-through: the getter returns its field and the setter
    ''' overwrites it, with no validation, change notification or side effect, so setting one
    ''' property never updates another.
    ''' </summary>
    Public Property t_customerIDProperty() As Integer
        Get
            Return t_customerID
        End Get
        Set(ByVal Value As Integer)
            t_customerID = Value
        End Set
    End Property

    Public Property t_companyProperty() As String
        Get
            Return t_company
        End Get
        Set(ByVal Value As String)
            t_company = Value
        End Set
    End Property

    Public Property t_nameProperty() As String
        Get
            Return t_name
        End Get
        Set(ByVal Value As String)
            t_name = Value
        End Set
    End Property

    Public Property t_surnameProperty() As String
        Get
            Return t_surname
        End Get
        Set(ByVal Value As String)
            t_surname = Value
        End Set
    End Property

    Public Property t_add1Property() As String
        Get
            Return t_add1
        End Get
        Set(ByVal Value As String)
            t_add1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever Integer was stored, so a caller treating it as a flag should decide whether
    ''' to test = 1 or &lt;&gt; 0, because a stored 2 passes the second test and fails the first.
    ''' </summary>
    Public Property t_accountProperty() As Integer
        Get
            Return t_account
        End Get
        Set(ByVal Value As Integer)
            t_account = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the first block never fills this one; for example, after t_add1Property is set to
    ''' "A", this getter still returns Nothing until it is set itself.
    ''' </summary>
    Public Property t_add1_1Property() As String
        Get
            Return t_add1_1
        End Get
        Set(ByVal Value As String)
            t_add1_1 = Value
        End Set
    End Property

    Public Property t_add2_1Property() As String
        Get
            Return t_add2_1
        End Get
        Set(ByVal Value As String)
            t_add2_1 = Value
        End Set
    End Property

    Public Property t_add2Property() As String
        Get
            Return t_add2
        End Get
        Set(ByVal Value As String)
            t_add2 = Value
        End Set
    End Property

    Public Property t_add3_1Property() As String
        Get
            Return t_add3_1
        End Get
        Set(ByVal Value As String)
            t_add3_1 = Value
        End Set
    End Property

    Public Property t_add3Property() As String
        Get
            Return t_add3
        End Get
        Set(ByVal Value As String)
            t_add3 = Value
        End Set
    End Property

    Public Property t_city_1Property() As String
        Get
            Return t_city_1
        End Get
        Set(ByVal Value As String)
            t_city_1 = Value
        End Set
    End Property

    Public Property t_postcode_1Property() As String
        Get
            Return t_postcode_1
        End Get
        Set(ByVal Value As String)
            t_postcode_1 = Value
        End Set
    End Property

    Public Property t_region_1Property() As String
        Get
            Return t_region_1
        End Get
        Set(ByVal Value As String)
            t_region_1 = Value
        End Set
    End Property

    Public Property t_country_1Property() As String
        Get
            Return t_country_1
        End Get
        Set(ByVal Value As String)
            t_country_1 = Value
        End Set
    End Property

    Public Property t_cityProperty() As String
        Get
            Return t_city
        End Get
        Set(ByVal Value As String)
            t_city = Value
        End Set
    End Property

    Public Property t_postcodeProperty() As String
        Get
            Return t_postcode
        End Get
        Set(ByVal Value As String)
            t_postcode = Value
        End Set
    End Property

    Public Property t_regionProperty() As String
        Get
            Return t_region
        End Get
        Set(ByVal Value As String)
            t_region = Value
        End Set
    End Property

    Public Property t_countryProperty() As String
        Get
            Return t_country
        End Get
        Set(ByVal Value As String)
            t_country = Value
        End Set
    End Property

    ''' <summary>
    ''' Until set, this is Date.MinValue, which is below the lowest value SQL Server's datetime type
    ''' accepts.
    ''' </summary>
    Public Property t_dateProperty() As Date
        Get
            ' Date is a value type, so the getter hands back a copy; calling AddDays on the result
            ' returns a new Date and leaves this field unchanged until the setter is called.
            Return t_date
        End Get
        Set(ByVal Value As Date)
            t_date = Value
        End Set
    End Property

    Public Property t_emailProperty() As String
        Get
            Return t_email
        End Get
        Set(ByVal Value As String)
            t_email = Value
        End Set
    End Property

    Public Property t_faxProperty() As String
        Get
            Return t_fax
        End Get
        Set(ByVal Value As String)
            t_fax = Value
        End Set
    End Property

    Public Property t_mobileProperty() As String
        Get
            Return t_mobile
        End Get
        Set(ByVal Value As String)
            t_mobile = Value
        End Set
    End Property

    Public Property t_phoneProperty() As String
        Get
            Return t_phone
        End Get
        Set(ByVal Value As String)
            t_phone = Value
        End Set
    End Property

    Public Property t_salutProperty() As String
        Get
            Return t_salut
        End Get
        Set(ByVal Value As String)
            t_salut = Value
        End Set
    End Property

    ''' <summary>
    ''' Like t_accountProperty, this passes any Integer through, so a test written as = 1 and one
    ''' written as &lt;&gt; 0 disagree for values such as 2 or -1.
    ''' </summary>
    Public Property t_showProperty() As Integer
        Get
            Return t_show
        End Get
        Set(ByVal Value As Integer)
            t_show = Value
        End Set
    End Property

    Public Property t_regoProperty() As String
        Get
            Return t_rego
        End Get
        Set(ByVal Value As String)
            ' The text is stored as typed, so "abc 123" and "ABC123" are two different values to
            ' an ordinary string comparison.
            t_rego = Value
        End Set
    End Property

    Public Property t_modelProperty() As String
        Get
            Return t_model
        End Get
        Set(ByVal Value As String)
            t_model = Value
        End Set
    End Property

    Public Property t_makeProperty() As String
        Get
            Return t_make
        End Get
        Set(ByVal Value As String)
            t_make = Value
        End Set
    End Property

    ''' <summary>
    ''' 0 is both the default and a value the setter accepts, so this property alone can't show
    ''' whether a loyalty record was ever assigned.
    ''' </summary>
    Public Property t_loyaltyIDProperty() As Integer
        Get
            Return t_loyaltyID
        End Get
        Set(ByVal Value As Integer)
            t_loyaltyID = Value
        End Set
    End Property

    ''' <summary>
    ''' For example, 0.1 stored here and multiplied by 3 gives 0.30000000000000004, so pass the
    ''' result through Math.Round before storing or showing it.
    ''' </summary>
    Public Property t_loyaltyDiscountProperty() As Double
        Get
            Return t_loyaltyDiscount
        End Get
        Set(ByVal Value As Double)
            t_loyaltyDiscount = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its default, so an instance is filled one property at a time and
    ''' nothing requires any field to be set before use. The class doesn't override Equals or
    ''' GetHashCode, so two instances with identical values are still unequal to Equals and to Is;
    ''' compare IDs or individual properties instead.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' This parameter list covers neither t_rego, t_model, t_make nor the loyalty fields.
    ''' </summary>
    Public Sub New(ByVal t_customerID As Integer, _
                   ByVal t_salut As String, _
                   ByVal t_name As String, _
                   ByVal t_surname As String, _
                   ByVal t_company As String, _
                   ByVal t_add1 As String, _
                   ByVal t_add2 As String, _
                   ByVal t_add3 As String, _
                   ByVal t_city As String, _
                   ByVal t_postcode As String, _
                   ByVal t_region As String, _
                   ByVal t_country As String, _
                   ByVal t_phone As String, _
                   ByVal t_fax As String, _
                   ByVal t_mobile As String, _
                   ByVal t_email As String, _
                   ByVal t_add1_1 As String, _
                   ByVal t_add2_1 As String, _
                   ByVal t_add3_1 As String, _
                   ByVal t_city_1 As String, _
                   ByVal t_postcode_1 As String, _
                   ByVal t_region_1 As String, _
                   ByVal t_country_1 As String, _
                   ByVal t_account As Integer, _
                   ByVal t_date As Date, ByVal t_show As Integer)

    End Sub


End Class
End Namespace
