Namespace My.Resources

    'The typed access to Resources.resx, as My.Resources.X and My.Resources.Resources.X. Each image is
    'loaded once and then shared, as Form1's background threads set them again and again.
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

        Private ReadOnly images As New Global.System.Collections.Generic.Dictionary(Of String, Global.System.Drawing.Bitmap)

        Private Function Image(name As String) As Global.System.Drawing.Bitmap
            SyncLock images
                If Not images.ContainsKey(name) Then
                    images(name) = CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
                End If
                Return images(name)
            End SyncLock
        End Function

        Friend ReadOnly Property Download__5_() As Global.System.Drawing.Bitmap
            Get
                Return Image("Download__5_")
            End Get
        End Property

        Friend ReadOnly Property icon_803718_640() As Global.System.Drawing.Bitmap
            Get
                Return Image("icon_803718_640")
            End Get
        End Property

        Friend ReadOnly Property kreuz() As Global.System.Drawing.Bitmap
            Get
                Return Image("kreuz")
            End Get
        End Property

        Friend ReadOnly Property zahnrad2() As Global.System.Drawing.Bitmap
            Get
                Return Image("zahnrad2")
            End Get
        End Property
    End Module
End Namespace
