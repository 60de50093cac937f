Namespace My.Resources

    ''' <summary>
    ''' The program's own images, read from My Project/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PPB.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property icons8_connected_40() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_connected_40"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_disconnected_40() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_disconnected_40"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gear1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gear1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gear_static() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gear_static"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pegasus_logo_2018() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pegasus_logo_2018"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property firmware_icon_22() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("firmware_icon_22"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
