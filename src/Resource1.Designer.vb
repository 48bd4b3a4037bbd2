Namespace My.Resources

    ''' <summary>
    ''' The images of Resource1.resx, read by name. They are blank placeholders: the row-state dots
    ''' are plain fills of their colour and the System_Cleanup logo is plain white.
    ''' </summary>
    Friend Module Resource1

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("System_Cleanup.Resource1", GetType(Resource1).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Blue_Dot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Blue_Dot"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gray_Dot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gray_Dot"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_Dot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_Dot"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Red_Dot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Red_Dot"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property System_Cleanup() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("System_Cleanup"), Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yellow_Dot() As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yellow_Dot"), Bitmap)
            End Get
        End Property
    End Module
End Namespace
