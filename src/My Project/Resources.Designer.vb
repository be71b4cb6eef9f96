Namespace My.Resources
    ' The program's images, embedded from src/Resources (blank placeholders).
    Friend Module Resources
        Private Function F_image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("zenbevex." & name & ".png"))
        End Function

        Friend ReadOnly Property kStart() As Global.System.Drawing.Bitmap
            Get
                Return F_image("kStart")
            End Get
        End Property

        Friend ReadOnly Property logo_ixlalin() As Global.System.Drawing.Bitmap
            Get
                Return F_image("logo_ixlalin")
            End Get
        End Property
    End Module
End Namespace
