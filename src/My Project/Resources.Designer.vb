Namespace My.Resources

    ''' <summary>
    ''' The images that the forms' designers read; each is a blank placeholder.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Taltalia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property checkmark() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkmark"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_16_16_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close_16_16_"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pic_n_go_icon_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pic_n_go_icon_5"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rate() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rate"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
