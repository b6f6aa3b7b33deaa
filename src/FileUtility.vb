' Counts the lines of a text file read in the system default encoding, returning 0 for an empty
' file name. Errors are logged and rethrown, and the reader is closed in Finally on every path.
Imports System.IO

Public Class FileTool


End Class

#Region "FileUtil"
Module FileUtil

#Region "ファイルの行数を返す"
    Public Function getFileCount(ByVal fileName As String) As Integer
        Dim sTrace As String = "getFileCount"
        My.Application.Log.WriteEntry(sTrace, TraceEventType.Start)


        Dim ReadObj As StreamReader = Nothing
        Dim readStr As String

        Try

            getFileCount = 0

            If fileName = "" Then
                Return getFileCount
            End If

            ReadObj = New StreamReader(fileName, System.Text.Encoding.Default)
            readStr = ReadObj.ReadLine()

            ' ReadLine returns Nothing only at end of file, so a last line without a newline still
            ' counts and an empty file gives 0.
            Do While (Not (readStr Is Nothing))
                getFileCount += 1
                readStr = ReadObj.ReadLine()
            Loop

            ReadObj.Close()

            My.Application.Log.WriteEntry(sTrace, TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & sTrace)
            Throw ex
        Finally
            If ReadObj IsNot Nothing Then ReadObj.Close()
        End Try

    End Function
#End Region

End Module
#End Region
