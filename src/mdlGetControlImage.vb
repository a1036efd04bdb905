''' <summary>
''' Copies what a control currently shows on screen into a bitmap by blitting between GDI device
''' contexts. Each overload gets a Graphics for the control and one over the target bitmap, takes a
''' raw HDC from each, calls BitBlt, releases both HDCs and then disposes both Graphics objects. The
''' overloads differ in what is copied and where: the client area from the origin, a w by h area
''' starting at x, y, or a region from the origin into a caller-given rectangle of an existing
''' bitmap.
''' </summary>
Module mdlGetControlImage

    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, _
                                                    ByVal nXDest As Int32, _
                                                    ByVal nYDest As Int32, _
                                                    ByVal nWidth As Int32, _
                                                    ByVal nHeight As Int32, _
                                                    ByVal hdcSrc As IntPtr, _
                                                    ByVal nXSrc As Int32, _
                                                    ByVal nYSrc As Int32, _
                                                    ByVal dwRop As Int32) As Int64

    Public Function GetControlImage(ByVal control As Control) As Bitmap

        Dim controlGraphics As Drawing.Graphics = control.CreateGraphics
        Dim controlSize As Size = control.Size
        ' The bitmap takes its size from control.Size, but the copy below uses the ClientRectangle
        ' width and height, so any pixels outside those client dimensions are not written by the
        ' blit.
        Dim RetVal As New Bitmap(controlSize.Width, controlSize.Height, controlGraphics)
        Dim controlImage As Drawing.Graphics = Drawing.Graphics.FromImage(RetVal)
        Dim controlGraphicsHdc As IntPtr = controlGraphics.GetHdc
        Dim controlImageHdc As IntPtr = controlImage.GetHdc

        BitBlt(controlImageHdc, 0, 0, control.ClientRectangle.Width, control.ClientRectangle.Height, controlGraphicsHdc, 0, 0, &HCC0020)
        ' Each HDC is released before its Graphics is disposed, because GDI+ calls on a Graphics
        ' fail while its HDC is held.
        controlGraphics.ReleaseHdc(controlGraphicsHdc)
        controlImage.ReleaseHdc(controlImageHdc)
        controlImage.Dispose()
        controlGraphics.Dispose()
        ' To view the internals, add a "watch" for RetVal, 
        ' right-click on the watch result, and click "Image Visualizer"
        Return RetVal
    End Function

    Public Function GetControlImage(ByVal control As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer) As Bitmap

        Dim controlGraphics As Drawing.Graphics = control.CreateGraphics
        Dim controlSize As Size = control.Size
        ' The x and y offsets apply only to the source, so the copied area always lands at the
        ' bitmap's top-left corner.
        Dim RetVal As New Bitmap(w, h, controlGraphics)
        Dim controlImage As Drawing.Graphics = Drawing.Graphics.FromImage(RetVal)
        Dim controlGraphicsHdc As IntPtr = controlGraphics.GetHdc
        Dim controlImageHdc As IntPtr = controlImage.GetHdc

        BitBlt(controlImageHdc, 0, 0, w, h, controlGraphicsHdc, x, y, &HCC0020)
        controlGraphics.ReleaseHdc(controlGraphicsHdc)
        controlImage.ReleaseHdc(controlImageHdc)
        controlImage.Dispose()
        controlGraphics.Dispose()
        ' To view the internals, add a "watch" for RetVal, 
        ' right-click on the watch result, and click "Image Visualizer"
        Return RetVal
    End Function

    Public Sub GetControlImage(ByVal control As Control, ByVal bitmap As Bitmap, ByVal targetBounds As Rectangle)

        Dim controlGraphics As Drawing.Graphics = control.CreateGraphics
        Dim controlSize As Size = control.Size
        ' The caller keeps ownership of the bitmap, and only the Graphics created here is
        ' disposed.
        Dim controlImage As Drawing.Graphics = Drawing.Graphics.FromImage(bitmap)
        Dim controlGraphicsHdc As IntPtr = controlGraphics.GetHdc
        Dim controlImageHdc As IntPtr = controlImage.GetHdc

        ' The source always starts at the control's origin, so targetBounds (10, 20, 50, 30)
        ' copies the control's top-left 50 by 30 pixels into the bitmap at 10, 20.
        BitBlt(controlImageHdc, targetBounds.X, targetBounds.Y, targetBounds.Width, targetBounds.Height, controlGraphicsHdc, 0, 0, &HCC0020)
        controlGraphics.ReleaseHdc(controlGraphicsHdc)
        controlImage.ReleaseHdc(controlImageHdc)
        controlImage.Dispose()
        controlGraphics.Dispose()
    End Sub
End Module
