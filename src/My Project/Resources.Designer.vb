Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("My.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property mainico() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("mainico"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property add24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property send32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("send32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gear32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gear32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gear16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gear16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property send16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("send16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property error16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("error16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info16"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
