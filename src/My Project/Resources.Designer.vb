Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up the images in Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("J_Secure.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property J_Secure11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J_Secure11"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property J_SecureBackground() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("J_SecureBackground"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning_icon_172115() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning_icon_172115"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
