Namespace My.Resources

    'The project's images, kept as PNG files in My Project\Resources and embedded
    'under their file names (see AirTool.vbproj).
    Friend Module Resources

        Private Function LoadPng(ByVal name As String) As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream(name & ".png"))
        End Function

        Friend ReadOnly Property computer_chips As System.Drawing.Bitmap = LoadPng("computer_chips")
        Friend ReadOnly Property consumables As System.Drawing.Bitmap = LoadPng("consumables")
        Friend ReadOnly Property engine_128px As System.Drawing.Bitmap = LoadPng("engine_128px")
        Friend ReadOnly Property factory_60px As System.Drawing.Bitmap = LoadPng("factory_60px")
        Friend ReadOnly Property flight_seat_100px As System.Drawing.Bitmap = LoadPng("flight_seat_100px")
        Friend ReadOnly Property furniture As System.Drawing.Bitmap = LoadPng("furniture")
        Friend ReadOnly Property goods As System.Drawing.Bitmap = LoadPng("goods")
        Friend ReadOnly Property jewelry As System.Drawing.Bitmap = LoadPng("jewelry")
        Friend ReadOnly Property medical As System.Drawing.Bitmap = LoadPng("medical")
        Friend ReadOnly Property metal As System.Drawing.Bitmap = LoadPng("metal")
        Friend ReadOnly Property msg_read As System.Drawing.Bitmap = LoadPng("msg_read")
        Friend ReadOnly Property rubber As System.Drawing.Bitmap = LoadPng("rubber")
        Friend ReadOnly Property seafood As System.Drawing.Bitmap = LoadPng("seafood")
        Friend ReadOnly Property silicone As System.Drawing.Bitmap = LoadPng("silicone")
        Friend ReadOnly Property tire_64px As System.Drawing.Bitmap = LoadPng("tire_64px")
        Friend ReadOnly Property wood As System.Drawing.Bitmap = LoadPng("wood")
    End Module
End Namespace
