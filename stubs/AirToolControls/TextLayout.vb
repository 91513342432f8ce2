' Shared by the stand-ins: text drawing flags for a ContentAlignment.
Friend Module TextLayout

    Friend Function Flags(ByVal alignment As ContentAlignment) As TextFormatFlags
        Dim a = CInt(alignment), result = TextFormatFlags.WordBreak
        If (a And &H222) <> 0 Then result = result Or TextFormatFlags.HorizontalCenter
        If (a And &H444) <> 0 Then result = result Or TextFormatFlags.Right
        If (a And &H70) <> 0 Then result = result Or TextFormatFlags.VerticalCenter
        If (a And &H700) <> 0 Then result = result Or TextFormatFlags.Bottom
        Return result
    End Function
End Module
