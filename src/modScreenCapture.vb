' Captures part or all of the primary screen into a managed Bitmap through GDI32 calls, which
' require Windows. GetScreenRectangleImage first clips the requested rectangle to the primary
' screen. It then copies the pixels from a display device context into a memory bitmap with
' BitBlt, builds a Bitmap from that, and deletes the GDI handles it created. GetFullScreen calls
' it with no arguments.
Option Explicit On
Option Strict On

Module modScreenCapture

    Private Declare Function CreateDC Lib "GDI32" Alias "CreateDCA" (ByVal lpDriverName As String, ByVal lpDeviceName As String, ByVal lpOutput As String, ByVal lpInitData As String) As IntPtr

    Private Declare Function CreateCompatibleDC Lib "GDI32" (ByVal hDC As IntPtr) As IntPtr

    Private Declare Function CreateCompatibleBitmap Lib "GDI32" (ByVal hDC As IntPtr, ByVal nWidth As Integer, ByVal nHeight As Integer) As IntPtr

    Private Declare Function SelectObject Lib "GDI32" (ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr

    Private Declare Function BitBlt Lib "GDI32" (ByVal destDC As IntPtr, ByVal destX As Integer, ByVal destY As Integer, ByVal srcW As Integer, ByVal srcH As Integer, ByVal srcDC As IntPtr, ByVal srcX As Integer, ByVal srcY As Integer, ByVal op As Integer) As Integer

    Private Declare Function DeleteDC Lib "GDI32" (ByVal hDC As IntPtr) As Integer

    Private Declare Function DeleteObject Lib "GDI32" (ByVal hObject As IntPtr) As Integer

    Private Const SRCCOPY As Integer = &HCC0020


    ''' <summary>
    ''' Omitted arguments capture the whole primary screen from its origin. A width or height of 0
    ''' counts as omitted.
    ''' </summary>
    Public Function GetScreenRectangleImage(Optional ByVal intSourceX As Integer = 0, Optional ByVal intSourceY As Integer = 0, _
                                       Optional ByVal intSourceWidth As Integer = 0, Optional ByVal intSourceHeight As Integer = 0) As Bitmap
        Dim intW As Integer = CInt(IIf(intSourceWidth = 0, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width, intSourceWidth))
        Dim intH As Integer = CInt(IIf(intSourceHeight = 0, System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height, intSourceHeight))

        ' Width and height are cut back so the rectangle ends at the primary screen's edge. For
        ' example, on a screen 1920 pixels wide, X 1800 with width 300 becomes width 120.
        If intSourceX + intW > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width Then
            intW = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - intSourceX
        End If

        If intSourceY + intH > System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height Then
            intH = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - intSourceY
        End If


        Dim hSDC As IntPtr
        Dim hDDC As IntPtr
        Dim hOldBmp As IntPtr
        Dim intResult As Integer

        ' The display DC covers the screen, and the memory DC with its compatible bitmap receives
        ' the copy; SRCCOPY makes BitBlt copy the pixels unchanged.
        hDDC = CreateDC("DISPLAY", "", "", "")
        hSDC = CreateCompatibleDC(hDDC)
        Dim hBmp As IntPtr = CreateCompatibleBitmap(hDDC, intW, intH)
        hOldBmp = SelectObject(hSDC, hBmp)
        intResult = BitBlt(hSDC, 0, 0, intW, intH, hDDC, intSourceX, intSourceY, SRCCOPY)
        ' Selecting the original bitmap back releases hBmp from the memory DC before that DC is
        ' deleted and the bitmap is converted.
        hBmp = SelectObject(hSDC, hOldBmp)
        intResult = DeleteDC(hDDC)
        intResult = DeleteDC(hSDC)
        ' After the managed Bitmap is built, the GDI bitmap handle is deleted so it is not leaked;
        ' the returned Bitmap belongs to the caller.
        Dim bmp As Bitmap = Bitmap.FromHbitmap(hBmp)

        DeleteObject(hBmp)
        Return bmp
    End Function
    Public Function GetFullScreen() As Bitmap
        Return GetScreenRectangleImage()
    End Function

End Module
