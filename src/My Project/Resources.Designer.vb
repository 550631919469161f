Namespace My.Resources

    ''' <summary>
    ''' The library's images, read from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("JK_Biblioteka_3_5.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Czerwony() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Czerwony"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zielony() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zielony"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Szary() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Szary"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grad_niebieski_Jasny31() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Grad_niebieski_Jasny31"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grad_niebieski_Jasny2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Grad_niebieski_Jasny2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZAMKNIJ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAMKNIJ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZAPISZ_OK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAPISZ_OK"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cofnij() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cofnij"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PLUS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PLUS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Informacja() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Informacja"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Uwaga() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Uwaga"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pytanie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pytanie"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property koperta_zamknieta_16x16x32bit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("koperta_zamknieta_16x16x32bit"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
