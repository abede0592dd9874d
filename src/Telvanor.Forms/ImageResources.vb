''' <summary>
''' Pictures the forms show; the art is missing, so each is a blank placeholder.
''' </summary>
Friend Module ImageResources
    Private Function Blank() As Image
        Return New Bitmap(16, 16)
    End Function

    Friend ReadOnly Property sir As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property worm As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property Arg2 As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property secretary_lady As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property Logo As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property Logo_EN As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property logo_de As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property al As Image
        Get
            Return Blank()
        End Get
    End Property
    Friend ReadOnly Property Telvanor_16x16_New_Document As Image
        Get
            Return Blank()
        End Get
    End Property
End Module
