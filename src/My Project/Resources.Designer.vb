Namespace My.Resources

    ' The project's resources (My Project\Resources.resx): the moon phase pictures _1 to _29.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DrasaRex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_5", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_7", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _8() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_8", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _9() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_9", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_10", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_11", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _12() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_12", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _13() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_13", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _14() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_14", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _15() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_15", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _17() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_17", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _18() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_18", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _19() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_19", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_20", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_21", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _22() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_22", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _23() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_23", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _25() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_25", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _26() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_26", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _27() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_27", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _28() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_28", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _29() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_29", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
