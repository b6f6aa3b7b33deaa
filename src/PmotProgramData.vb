''' <summary>
''' Defines DataType, 35 command codes numbered 0 to 34 that begin with PMP_key0 to PMP_key9. The
''' class holds three parallel 61-entry tables sized by _DATA_MAX (two Integer, one String), an
''' insert position starting at 0 and an 11-entry input buffer. The constructor zeroes the integer
''' tables, empties the strings and then clears the input buffer through DelInputData.
''' </summary>
Public Class PmotProgramData

    Public Enum DataType As Integer
        PMP_key0
        PMP_key1
        PMP_key2
        PMP_key3
        PMP_key4
        PMP_key5
        PMP_key6
        PMP_key7
        PMP_key8
        PMP_key9
        PMP_FD
        PMP_BK
        PMP_LT
        PMP_RT
        PMP_LR
        PMP_RR
        PMP_Low
        PMP_Hi
        PMP_Label
        PMP_Next
        PMP_End
        PMP_Stop
        PMP_For
        PMP_If
        PMP_Then
        PMP_Else
        PMP_BUZZ
        PMP_IRL
        PMP_IRR
        PMP_UFL
        PMP_UFR
        PMP_UBL
        PMP_UBR
        PMP_On
        PMP_Off
    End Enum

    
    Private Const _DATA_MAX As Integer = 60
    Private _pData1(_DATA_MAX) As Integer
    Private _pData2(_DATA_MAX) As Integer
    Private _pDataStr(_DATA_MAX) As String
    Private _intInsert As Integer = 0
    Private _inputData(10) As Integer

    Public Sub New()
        Dim intI As Integer
        
        For intI = 0 To _pData1.Length - 1
            _pData1(intI) = 0
            _pData2(intI) = 0
            _pDataStr(intI) = ""
        Next

        Me.DelInputData()


    End Sub
    
    Private Sub DelInputData()
        Dim intI As Integer
        For intI = 0 To _inputData.Length - 1
            _inputData(intI) = 0
        Next
    End Sub
End Class
