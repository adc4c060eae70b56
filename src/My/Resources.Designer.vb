Namespace My.Resources

    'A strongly-typed resource class for the images in My/Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PririTro.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property CL1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CL1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CL2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CL2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CL3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CL3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CS1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CS1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CS2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CS2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CS3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CS3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SL1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SL1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SL2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SL2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SL3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SL3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SS1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SS1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SS2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SS2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SS3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SS3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DL1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DL1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DL2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DL2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DL3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DL3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DS1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DS1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DS2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DS2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DS3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DS3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StL1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StL1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StL2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StL2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StL3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StL3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StS1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StS1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StS2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StS2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StS3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StS3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FreeText() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FreeText", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MuteX() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MuteX", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PENCIL01() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PENCIL01", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UpButton() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UpButton", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DownButton() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DownButton", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property trashcan1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("trashcan1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Arrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RArrow() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RArrow", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
