' Stand-in for the eSign3 signature pad library's type library (Interop.eSign3): the image formats
' that AxesCapture.GetImageBytes writes.
Namespace eSign3
    Public Enum FILETYPE
        FMT_TIF
        FMT_JPG
    End Enum
End Namespace
