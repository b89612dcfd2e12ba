Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The project's images: blank placeholders, read from Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("calvaDex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property CarWashIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CarWashIcon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EditItem() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EditItem", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Important() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Important", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pin", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ticket() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ticket", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property attention() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("attention", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnFirst() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnFirst", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnLast() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnLast", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnNext() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnNext", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btnPrevious() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnPrevious", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clearSale() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clearSale", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property discount() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("discount", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property docketBook() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("docketBook", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property downArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("downArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property excel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("excel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exitIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exitIcon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportExcel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exportExcel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportPDF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exportPDF", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property leftArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("leftArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minus1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minus1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property noPict() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("noPict", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property payAccount() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("payAccount", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property payCash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("payCash", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property payEftpos() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("payEftpos", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property removeProduct() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("removeProduct", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rightArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rightArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sampleProduct() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sampleProduct", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property selectIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("selectIcon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property upArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("upArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
