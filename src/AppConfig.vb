' Keeps one shared AppConfig, created on the first Instance call and returned on every later one.
' Through it forms reach each other: eight public form fields, a slot table read and written by
' FormType, and GoToNo, which starts at -1.
Imports System.Windows.Forms

Public Class AppConfig

''アプリケーション共通クラス

    Private Shared _instance As AppConfig

    ''' <summary>
    ''' Bounds 0 to 10 give eleven slots, but FormType defines only indices 0 and 1.
    ''' </summary>
    Private _frmList(10) As Form
#Region "使用するフォーム"
    Public FrmRobotSelect As RobotSelect
    Public FrmLanguageSelect As LanguageSelect
    Public FrmModeSelect As ModeSelect
    Public FrmRobotArmKeyDirect As RobotArmKeyDirect
    Public FrmRobotArmProgram As RobotArmProgram
    Public FrmPmotSelect As PmotSelect
    Public FrmPmotSimulation As PmotSimulation
    Public FrmPmotEasy As PmotEasy
#End Region
#Region "定数"
    Public Enum FormType As Integer
        RobotSelect
        LanguageSelect
    End Enum
#End Region

#Region "コンストラクタ"
    Private Sub New()

    End Sub
#End Region

#Region "メソッド"
    Public Shared Function Instance() As AppConfig

        If _instance Is Nothing Then
            _instance = New AppConfig()
        End If

        Return _instance
    End Function
#End Region

    Public Function getForm(ByVal value As FormType) As Form

        Return _frmList(value)

    End Function

    Public Sub setForm(ByVal formType As FormType, ByVal formObject As Form)

        _frmList(formType) = formObject

    End Sub

    Public GoToNo As Integer = -1

End Class
