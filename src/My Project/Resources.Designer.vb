Namespace My.Resources

    ''' <summary>
    ''' The project's images (Resources.resx): the keypad windows' background and close button.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ADP1051.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
