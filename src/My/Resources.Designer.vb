Namespace My.Resources

    ''' <summary>
    ''' The images of My/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("OpenTypeFeaturesEditor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property font() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("font"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
