' Holds shared state for a 132 by 64 picture: its byte data, a load flag, the selected bitmap,
' five fonts and a warning form.
Imports System.Drawing

Public Class PicDefine
    Public Const picWidth As Integer = 132
    Public Const picHeight As Integer = 64
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 8 by 132 bytes; the 132 matches picWidth.
    ''' </summary>
    Public Shared PicData(7, 131) As Byte
    Public Shared isLoadPicture As Boolean
    Public Shared selectPic As System.Drawing.Bitmap
    Public Shared Font1 As System.Drawing.Font
    Public Shared Font2 As System.Drawing.Font
    Public Shared Font3 As System.Drawing.Font
    Public Shared Font4 As System.Drawing.Font
    Public Shared Font5 As System.Drawing.Font
    Public Shared warnFrmShow As Boolean
    Public Shared warnFrm As Windows.Forms.Form

    '用户页面BMP图
    Public Shared userPagePic As Bitmap

End Class
