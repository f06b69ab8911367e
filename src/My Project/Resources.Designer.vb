Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Friend ReadOnly Property ResourceManager As New Global.System.Resources.ResourceManager("Peachtree.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property header__Peachtree2 As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("header__Peachtree2"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
