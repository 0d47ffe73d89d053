Namespace My.Resources
    ''' <summary>
    ''' The images of Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private ReadOnly _ResourceManager As New Global.System.Resources.ResourceManager("DK11402_2.Resources", GetType(Resources).Assembly)

        Friend ReadOnly Property _32x32 As System.Drawing.Bitmap
            Get
                Return CType(_ResourceManager.GetObject("32x32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
