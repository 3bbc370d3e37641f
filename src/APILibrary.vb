' Declares two Windows API functions: one builds an elliptical region from a bounding box, the
' other clips a window to a region.
Imports System.Runtime.InteropServices

Module APILibrary

        Public Declare Function CreateEllipticRgn Lib "gdi32" _
        (ByVal X1 As Integer, ByVal Y1 As Integer, _
        ByVal X2 As Integer, ByVal Y2 As Integer) As Integer

        Public Declare Function SetWindowRgn Lib "user32" _
        (ByVal hwnd As Integer, ByVal hRgn As Integer, _
         ByVal bRedraw As Boolean) As Integer


End Module
