Friend Module WindowsUtil
    ''' <summary>
    ''' クライアントサイズをWindowsサイズに変換
    ''' </summary>
    ''' <param name="bkSize">クライアントサイズ</param>
    ''' <returns>Windowsサイズ</returns>
    ''' <remarks></remarks>
    Public Function GetWinSize(ByVal bkSize As Size) As Size
        My.Application.Log.WriteEntry("GetWinSize", TraceEventType.Start)
        Try

            ' Grow the height by the caption bar plus top and bottom borders, and the width by
            ' both side borders of a FixedSingle window, so the client area ends up at bkSize.
            bkSize.Height += SystemInformation.CaptionHeight + (SystemInformation.FixedFrameBorderSize.Height * 2)
            bkSize.Width += (SystemInformation.FixedFrameBorderSize.Width * 2)

            Return bkSize
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetWinSize")
            Throw ex
        End Try
    End Function

End Module
