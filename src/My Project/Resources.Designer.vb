Namespace My.Resources

    'A strongly-typed resource class, for looking up the images in Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Citrix_Quick_Launch.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _000_Ica_fr5_combo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_000_Ica_fr5_combo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
