' Partial Windows Forms form class that holds the designer's component container, its disposal,
' and the fields for the form's controls and run state. The constructor builds the controls first,
' then attaches the Load and FormClosing handlers. The control arrays declared here stay empty
' until code outside this file fills them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RobotArmProgram
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the explicit-dispose path, where disposing is True, and
        ' only if the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container exists, so the form's own controls and
        ' window handle are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
        ' Load is raised when the form is first shown, after InitializeComponent has already
        ' created every control that the handler may touch.
        AddHandler Load, AddressOf RobotArmProgram_Load
        AddHandler FormClosing, AddressOf RobotArmProgram_FormClosing
    End Sub

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdNew As FenbeVio.PictureBoxButton
    Friend WithEvents cmdRun As FenbeVio.PictureBoxButton
    Friend WithEvents cmdOpen As FenbeVio.PictureBoxButton
    Friend WithEvents cmdStop As FenbeVio.PictureBoxButton
    Friend WithEvents cmdSave As FenbeVio.PictureBoxButton
    Friend WithEvents cmdClear As FenbeVio.PictureBoxButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cboUsbIo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lblMoveG As System.Windows.Forms.Label
    Friend WithEvents lblMoveB As System.Windows.Forms.Label
    Friend WithEvents lblMoveS As System.Windows.Forms.Label
    Friend WithEvents lblMoveW As System.Windows.Forms.Label
    Friend WithEvents lblMoveE As System.Windows.Forms.Label
    Friend WithEvents picRAO As System.Windows.Forms.PictureBox
    Friend WithEvents chkSelectIf As System.Windows.Forms.CheckBox
    Friend WithEvents cmdHelp As FenbeVio.PictureBoxButton
    Friend WithEvents cmdReset As System.Windows.Forms.Button

    ''' <summary>
    ''' These control arrays are sized before InitializeComponent and filled in the load handler;
    ''' a handler raised before that finds Nothing in them.
    ''' </summary>
    Private _barMove(4) As PictureBoxTrackBar
    ''' <summary>
    ''' In VB the number in parentheses is the upper bound, not the count, so (4) gives indices 0 to
    ''' 4, five elements.
    ''' </summary>
    Private _nupMove(4) As NumericUpDown
    ''' <summary>
    ''' Bounds (4, 2) give a 5 by 3 grid of 15 radio buttons.
    ''' </summary>
    Private _radListMove(4, 2) As RadioButton
    Private _radLine(2) As RadioButton

    Private _udtLogical As RAP_ViewLogicalType
    Private _chkLogical(4) As PictureBoxCheckBox
    ''' <summary>
    ''' The upper bound of 10 gives eleven button slots.
    ''' </summary>
    Private _cmdLogical(10) As PictureBoxButton
    Private _plnLogical(4) As Panel
    Private _poiLogicalView As Point
    Private _poiLogicalSize As Size
    Private _poiLogicalViewTaihi As Point
    Private _poiLogicalViewTaihi1 As Point
    Private _poiLogicalViewTaihi2 As Point
    Private _poiLogicalViewTaihi3 As Point

    Private _blnMoveDirection As Boolean
    ''' <summary>
    ''' Arrays declared without bounds stay Nothing until assigned, so indexing them before
    ''' assignment throws NullReferenceException.
    ''' </summary>
    Private _intMoveType As Integer()
    Private _intMoveCount As Integer()
    Private _intRun As Integer
    Private _udtAutoRun As UsbIoAutoRun
    Private _udtAutoRun2 As UsbIoAutoRun2
    Private _intRunRow2 As Integer
    Private _intUsbMax As Integer
    Private _CHANGING_LINE As Point

    Private _UpDownButton As RAP_UpDownButtonType
    ''' <summary>
    ''' Like _intMoveType, this array is Nothing until code assigns it.
    ''' </summary>
    Private _RunMoveType As Integer()
    Private _RunMoveCount As Integer()
    Private _log As String
    Private _bolDirty As Boolean
    Private _SaveFileName As String
End Class
