<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PmotEasy
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdCut As PictureBoxButton
    Friend WithEvents cmdCopy As PictureBoxButton
    Friend WithEvents cmdPaste As PictureBoxButton
    Friend WithEvents cmdDelete As PictureBoxButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radLineOverride As System.Windows.Forms.RadioButton
    Friend WithEvents radLineEnd As System.Windows.Forms.RadioButton
    Friend WithEvents radLineAfter As System.Windows.Forms.RadioButton
    Friend WithEvents cmdNew As PictureBoxButton
    Friend WithEvents cmdOpen As PictureBoxButton
    Friend WithEvents cmdSave As PictureBoxButton
    Friend WithEvents cmdSaveAs As PictureBoxButton
    Friend WithEvents cmdClose As PictureBoxButton
    Friend WithEvents cmdSend As PictureBoxButton
    Friend WithEvents cmdSimulation As PictureBoxButton
    Friend WithEvents Pnl10Key As System.Windows.Forms.Panel
    Friend WithEvents cmdKey8 As PictureBoxButton
    Friend WithEvents cmdKey7 As PictureBoxButton
    Friend WithEvents cmdKey9 As PictureBoxButton
    Friend WithEvents cmdKey1 As PictureBoxButton
    Friend WithEvents cmdKey6 As PictureBoxButton
    Friend WithEvents cmdKey5 As PictureBoxButton
    Friend WithEvents cmdKey4 As PictureBoxButton
    Friend WithEvents cmdKey0 As PictureBoxButton
    Friend WithEvents cmdKey3 As PictureBoxButton
    Friend WithEvents cmdKey2 As PictureBoxButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdFD As PictureBoxButton
    Friend WithEvents cmdLT As PictureBoxButton
    Friend WithEvents cmdFor As PictureBoxButton
    Friend WithEvents cmdBK As PictureBoxButton
    Friend WithEvents cmdStop As PictureBoxButton
    Friend WithEvents cmdHI As PictureBoxButton
    Friend WithEvents cmdLow As PictureBoxButton
    Friend WithEvents cmdBuzz As PictureBoxButton
    Friend WithEvents cmdRR As PictureBoxButton
    Friend WithEvents cmdLR As PictureBoxButton
    Friend WithEvents cmdRT As PictureBoxButton
    Friend WithEvents cmdThen As PictureBoxButton
    Friend WithEvents cmdIf As PictureBoxButton
    Friend WithEvents cmdNext As PictureBoxButton
    Friend WithEvents cmdLabel As PictureBoxButton
    Friend WithEvents cmdEnter As PictureBoxButton
    Friend WithEvents cmdElse As PictureBoxButton
    Friend WithEvents lstList As System.Windows.Forms.ListBox
    Friend WithEvents lblRowInfo As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdEnd As PictureBoxButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboUsbIo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUsbNo As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As PictureBoxButton

    Private Const _USB_SEND_STB_HI As Integer = 16
    Private Const _USB_SEND_ALL_HI As Integer = 255

    Private _cmd10key(9) As PictureBoxButton
    Private _cmdFile(_CmdFileType.PMP_Send) As PictureBoxButton
    Private _cmdEdit(_CmdEditType.PMP_Delete) As PictureBoxButton
    Private _cmdProg(_CmdProgType.PMP_Enter) As PictureBoxButton
    Private _keyMode1 As _CmdProgType
    Private _keyLebel As Integer
    Private _inputData(10) As String
    Private _inputDataPoint As Integer = -1
    Private _bol10key As Boolean = False
    Private _intInputType As _CmdInputType
    Private _udtCopyItem As PmotProgramItem = Nothing
    Private _CopyItem(60) As PmotProgramItem
    Private _CopyItemMax As Integer
    Private _SelectItem(60) As Integer
    Private _SelectItemMax As Integer
    Private _bolDirty As Boolean = False
    Private _SaveFileName As String
    Private _sendRow As Integer
    Private _sendRowMax As Integer
    Private _sendByte As Integer
    Private _sendCount As Integer
    Private _sendStatus As _SendStatusType
    Private _sendStatusOld As _SendStatusType
    Private _sendData As Integer
    Private _sendDataList(60) As String
    Private _intUsbMax As Integer = 0
    Private _log As String
    Private _ForCount As Integer
    Private _NextCount As Integer
    Private _ForData(59, 3) As Integer
    Private _oldListRow As Integer

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
