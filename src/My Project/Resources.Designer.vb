Namespace My.Resources

    'Strongly typed access to the resources of My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Kviz.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        'The header picture across the top of f_kviz (a blank placeholder).
        Friend ReadOnly Property header() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("header"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
