Namespace My.Resources

    ' Изображения столбца «Получатель» в списке лиц (Resources.resx)
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("XMLforOMS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ok() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property none() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("none"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
