Namespace My.Resources

    'The typed access to Resources.resx, as My.Resources.X and My.Resources.Resources.X.
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MyFTPCloud.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Download__5_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Download__5_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_803718_640() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_803718_640"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kreuz() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kreuz"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zahnrad2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zahnrad2"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
