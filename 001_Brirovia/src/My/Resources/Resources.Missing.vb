Namespace My.Resources
    ' Login's designer reads this image, which Resources.Designer.vb lacks; Resources.resx holds it.
    Partial Friend Module Resources
        Friend ReadOnly Property BELRAVIO_Medium() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BELRAVIO_Medium", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
