Namespace My.Resources
    ' The program's own resources (My Project\Resources.resx). The art is missing: every entry
    ' refers to one blank placeholder image.
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DORNEMEX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Select_single_from_Dropdown() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Select_single_from_Dropdown", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Select_Multiple_from_List() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Select_Multiple_from_List", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WA_36() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WA_36", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paste", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("download", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
