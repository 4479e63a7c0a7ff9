Namespace My.Resources

    ''' <summary>
    ''' Programın görselleri. Gerçek görseller bu depoda yok: her biri kendi boyutunda boş bir yer
    ''' tutucudur.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private Function Bos(ByVal boyut As Integer) As Bitmap
            Return New Bitmap(boyut, boyut)
        End Function

        Friend ReadOnly Property additem_16x16() As Bitmap
            Get
                Return Bos(16)
            End Get
        End Property

        Friend ReadOnly Property additem_32x32() As Bitmap
            Get
                Return Bos(32)
            End Get
        End Property

        Friend ReadOnly Property deletelist_16x16() As Bitmap
            Get
                Return Bos(16)
            End Get
        End Property

        Friend ReadOnly Property deletelist_32x32() As Bitmap
            Get
                Return Bos(32)
            End Get
        End Property

        Friend ReadOnly Property close_16x16() As Bitmap
            Get
                Return Bos(16)
            End Get
        End Property

        Friend ReadOnly Property close_32x32() As Bitmap
            Get
                Return Bos(32)
            End Get
        End Property

        Friend ReadOnly Property export_16x16() As Bitmap
            Get
                Return Bos(16)
            End Get
        End Property

        Friend ReadOnly Property picturebox_16x16() As Bitmap
            Get
                Return Bos(16)
            End Get
        End Property

        Friend ReadOnly Property contact_32x32() As Bitmap
            Get
                Return Bos(32)
            End Get
        End Property

        Friend ReadOnly Property othercharts_32x32() As Bitmap
            Get
                Return Bos(32)
            End Get
        End Property

        Friend ReadOnly Property ResimYok() As Bitmap
            Get
                Return Bos(128)
            End Get
        End Property

    End Module

End Namespace
