Namespace WELDATIA
    ''' <summary>
    ''' ウィンドウ配置の取得 (user32 の GetWindowPlacement に当たるもの)
    ''' </summary>
    ''' <remarks>
    ''' user32 は Mono に無いため、配置はハンドルの持ち主のフォームから求めます。
    ''' </remarks>
    Public Class WindowsAPI

        ''' <summary>矩形</summary>
        Public Structure RECT
            Public left As Int32
            Public top As Int32
            Public right As Int32
            Public bottom As Int32
        End Structure

        ''' <summary>ウィンドウ配置</summary>
        Public Structure WINDOWPLACEMENT
            Public length As UInt32
            ''' <summary>通常表示時の位置</summary>
            Public rcNormalPosition As RECT
        End Structure

        ''' <summary>
        ''' ウィンドウの通常表示時の位置を取得します
        ''' </summary>
        ''' <param name="hWnd">フォームのハンドル</param>
        ''' <param name="wpl">ウィンドウ配置</param>
        ''' <returns>取得できたら True</returns>
        Public Shared Function GetWindowPlacement(ByVal hWnd As IntPtr, ByRef wpl As WINDOWPLACEMENT) As Boolean
            Dim form As Form = TryCast(Control.FromHandle(hWnd), Form)
            If form Is Nothing Then Return False

            ' A minimized or maximized form gives the bounds it returns to.
            Dim bounds As Rectangle = form.Bounds
            If form.WindowState <> FormWindowState.Normal Then bounds = form.RestoreBounds

            wpl.rcNormalPosition.left = bounds.Left
            wpl.rcNormalPosition.top = bounds.Top
            wpl.rcNormalPosition.right = bounds.Right
            wpl.rcNormalPosition.bottom = bounds.Bottom
            Return True
        End Function

    End Class
End Namespace
