Namespace My.Resources

    ''' <summary>
    ''' Reads the project's resources from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("pelmeRo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property background2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("background2"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
