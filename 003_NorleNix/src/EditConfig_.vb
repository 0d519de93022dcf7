' Builds a labelled editor for one numeric setting. A TrackBar and a NumericUpDown are kept in
' step through a shared integer ratio, where the TrackBar value equals the NumericUpDown value
' times CNTScale. Bound setters push their limits through to both controls. Label3 shows the
' current number, formatted with the decimal-place mask and unit or as a duration. CValue and
' TrackBar1_ValueChanged both end in the CValueChange event, and the constructor sets IfInit only
' after seeding the controls so the ValueChanged handlers stay idle during setup.
Imports System.ComponentModel
Public Class EditConfig_
    ''' <summary>
    ''' Chooses how Label3 renders the value: 0 prints the formatted number plus unit, 1 passes it
    ''' through DisTime.
    ''' </summary>
    Public Enum CVType As Byte
        正常显示 = 0
        显示时间 = 1
        ''' <summary>
        ''' These three names are aliases of 0, so they behave exactly like 正常显示.
        ''' </summary>
        CView = 正常显示
        NumViewStyle = 正常显示
        TextBox = 正常显示
    End Enum

#Region "属性"
    Private _cName As String = "CName"
    <Description("配置项目名称")> _
    Public Property CName() As String
        Get
            Return _cName
        End Get
        Set(ByVal value As String)
            _cName = value
            Me.Label1.Text = _cName
        End Set
    End Property

    Private _cUnit As String = "CUnit"
    <Description("单位")> _
    Public Property CUnit() As String
        Get
            Return _cUnit
        End Get
        Set(ByVal value As String)
            _cUnit = value
            Me.Label2.Text = _cUnit
            ' Label3 is rebuilt here so a unit change shows at once rather than on the next value
            ' change.
            If _cViewStyle = CVType.正常显示 Then
                Me.Label3.Text = Format(Me.NumericUpDown1.Value, _strFormat) & _cUnit
            Else
                Me.Label3.Text = DisTime(CUInt(Me.NumericUpDown1.Value), 1)
            End If
        End Set
    End Property

    Private _cView As String = "CView"
    <Description("当前显示值")> _
    Public Property CView() As String
        Get
            Return _cView
        End Get
        Set(ByVal value As String)
            _cView = value
            Me.Label3.Text = _cView
        End Set
    End Property

    Private _cViewStyle As CVType = CVType.正常显示
    <Description("显示值是数值还是转换后的时间")> _
    Public Property CViewStyle() As CVType
        Get
            Return _cViewStyle
        End Get
        Set(ByVal value As CVType)
            ' Any byte other than 0 or 1 falls back to 0. Label3 is not redrawn here, so a new
            ' style shows on the next value or unit change.
            If value <> CVType.正常显示 And value <> CVType.显示时间 Then
                Me._cViewStyle = CVType.正常显示
            Else
                Me._cViewStyle = value
            End If
        End Set
    End Property

    Private _cRange As String = "(CRange)"
    <Description("配置范围")> _
    Public Property CRange() As String
        Get
            Return _cRange
        End Get
        Set(ByVal value As String)
            _cRange = value
            Me.Label4.Text = _cRange
        End Set
    End Property

    Private _numMax As Double = 1000
    <Description("NumericUpDown1控件最大值")> _
    Public Property CNumMax() As Double
        Get
            Return _numMax
        End Get
        Set(ByVal value As Double)
            ' Zero is replaced by 1, so the NumericUpDown never gets a zero maximum.
            If value = 0 Then
                Me._numMax = 1
            Else
                Me._numMax = value
            End If
            Me.NumericUpDown1.Maximum = CDec(Me._numMax)
        End Set
    End Property

    Private _numMin As Double = 0
    <Description("NumericUpDown1控件最小值")> _
    Public Property CNumMin() As Double
        Get
            Return _numMin
        End Get
        Set(ByVal value As Double)
            _numMin = value
            ' The current value is raised to the new floor before Minimum is set. That assignment
            ' fires NumericUpDown1_ValueChanged, which also moves TrackBar1.
            If CDbl(Me.NumericUpDown1.Value) < _numMin Then
                Me.NumericUpDown1.Value = _numMin
            End If
            Me.NumericUpDown1.Minimum = _numMin
        End Set
    End Property

    Private _numIncrement As Double = 1
    <Description("NumericUpDown1控件每次增加或减少数量")> _
    Public Property CNumIncrement() As Double
        Get
            Return _numIncrement
        End Get
        Set(ByVal value As Double)
            _numIncrement = value
            Me.NumericUpDown1.Increment = CDec(_numIncrement)
        End Set
    End Property

    Private _numPoint As Byte = 0
    Private _strFormat As String = "0"
    <Description("NumericUpDown1控件小数点位数")> _
    Public Property CNumPoint() As Double
        Get
            Return _numPoint
        End Get
        Set(ByVal value As Double)
            ' Builds the Format mask from the place count. For example, 2 adds "0" twice to give
            ' "00", then "0.00", so 1.5 is shown as "1.50". Zero places gives "0".
            _numPoint = value
            Me.NumericUpDown1.DecimalPlaces = _numPoint
            If _numPoint > 0 Then
                _strFormat = ""
                For i As Byte = 1 To _numPoint Step 1
                    _strFormat = Trim(_strFormat & "0")
                Next
                _strFormat = "0." & _strFormat
            Else
                _strFormat = "0"
            End If
        End Set
    End Property

    Private _trackMax As Double = 1000
    <Description("TrackBar1控件最大值")> _
    Public Property CTrackMax() As Double
        Get
            Return _trackMax
        End Get
        Set(ByVal value As Double)
            ' Zero becomes 1. The NumericUpDown maximum is then derived, for example TrackBar
            ' maximum 1000 with scale 10 gives 100.
            If value = 0 Then
                Me._trackMax = 1
            Else
                Me._trackMax = value
            End If
            Me.TrackBar1.Maximum = _trackMax
            Me.CNumMax = _trackMax / _ntScale
        End Set
    End Property

    Private _trackMin As Double = 0
    <Description("TrackBar1控件最小值")> _
    Public Property CTrackMin() As Double
        Get
            Return _trackMin
        End Get
        Set(ByVal value As Double)
            _trackMin = value
            ' Like CNumMin, the value is lifted before Minimum changes. The NumericUpDown floor is
            ' then the TrackBar floor divided by the scale.
            If Me.TrackBar1.Value < _trackMin Then
                Me.TrackBar1.Value = _trackMin
            End If
            Me.TrackBar1.Minimum = _trackMin
            Me.CNumMin = _trackMin / _ntScale
        End Set
    End Property

    Private _trackValue As Long = 0

    '一格TrackBar1值数和多少NumericUpDown1控件步进值的倍数
    Private _ntScale As Long = 1
    <Description("NumericUpDown1控件值和TrackBar1值的比例(倍数）")> _
    Public Property CNTScale() As Long
        Get
            Return _ntScale
        End Get
        Set(ByVal value As Long)
            ' Zero is replaced by 1 because every conversion divides by this ratio. With a scale
            ' of 4 and a TrackBar range of 0..1000, the NumericUpDown range becomes 0..250.
            If value = 0 Then
                _ntScale = 1
            Else
                _ntScale = value
            End If
            Me.CNumMax = _trackMax / _ntScale
            Me.CNumMin = _trackMin / _ntScale
        End Set
    End Property

    <Description("TrackBar1的值")> _
    Public Property CValue() As Long
        Get
            Return _trackValue
        End Get
        Set(ByVal value As Long)
            ' Clamps the requested value into TrackBar1's current Minimum..Maximum, so 5000
            ' against a maximum of 1000 is stored as 1000.
            _trackValue = value
            If _trackValue > Me.TrackBar1.Maximum Then
                _trackValue = Me.TrackBar1.Maximum
                value = Me.TrackBar1.Maximum
            End If
            If _trackValue < Me.TrackBar1.Minimum Then
                _trackValue = Me.TrackBar1.Minimum
                value = Me.TrackBar1.Minimum
            End If
            ' The NumericUpDown and Label3 are refreshed from TrackBar1's value as it stands at
            ' this point.
            Me.NumericUpDown1.Value = CDec(Me.TrackBar1.Value / _ntScale)
            If _cViewStyle = CVType.正常显示 Then
                Me.Label3.Text = Format(Me.NumericUpDown1.Value, _strFormat) & _cUnit
            Else
                Me.Label3.Text = DisTime(CUInt(Me.NumericUpDown1.Value), 1)
            End If
            ' If TrackBar1 already holds the value, no ValueChanged will fire, so the event is
            ' raised directly with Nothing as its argument. Otherwise the assignment fires
            ' TrackBar1_ValueChanged, which raises it.
            If Me.TrackBar1.Value = _trackValue Then
                Me.OnCValueChange(Nothing)
            Else
                Me.TrackBar1.Value = _trackValue
            End If
        End Set
    End Property

    Private _cNumRightMove As Long = 0
    <Description("NumericUpDown1控件向右移动距离")> _
    Public Property CNumRightMove() As Long
        Get
            Return _cNumRightMove
        End Get
        Set(ByVal value As Long)
            _cNumRightMove = value
            ' The panel is shifted right and narrowed by the same amount. With a move of 20 it
            ' gets Left 144 and Width Panel1.Width-145, so its right edge stays at Panel1.Width-1.
            Me.Panel2.Left = panel2Left + _cNumRightMove
            Me.Panel2.Width = Me.Panel1.Width - 125 - _cNumRightMove
        End Set
    End Property

    Private _cRangeRightMove As Long = 0
    <Description("cRang范围控件向右移动距离")> _
    Public Property CRangeRightMove() As Long
        Get
            Return _cRangeRightMove
        End Get
        Set(ByVal value As Long)
            _cRangeRightMove = value
            ' Label4 is placed 90 pixels right of Label3's left edge, plus the extra offset.
            Me.Label4.Left = Me.Label3.Left + 90 + _cRangeRightMove
        End Set
    End Property

#End Region

#Region "事件"

    'CValue属性值改变事件
    <Description("CValue值发生变化时发生")> _
    Public Event CValueChange As EventHandler
    ''' <summary>
    ''' e is Nothing when this is called from the CValue setter, so handlers must not rely on it
    ''' there.
    ''' </summary>
    Protected Overridable Sub OnCValueChange(ByRef e As System.EventArgs)
        RaiseEvent CValueChange(Me, e)
    End Sub

#End Region

#Region "方法"
    ''' <summary>
    ''' panel2Left is the base left position of Panel2 that CNumRightMove offsets. IfInit gates both
    ''' ValueChanged handlers.
    ''' </summary>
    Dim panel2Left As Long = 124
    Dim IfInit As Boolean = False
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Me.SuspendLayout()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.Font = New Font("宋体", 9, FontStyle.Regular, GraphicsUnit.Point)
        Me.Label1.Text = _cName
        Me.Label2.Text = _cUnit
        Me.Label3.Text = _cView
        Me.Label4.Text = _cRange

        ' The controls are seeded from the field defaults while IfInit is still False, so these
        ' assignments trigger no syncing or events.
        Me.NumericUpDown1.Maximum = _numMax
        Me.NumericUpDown1.Minimum = _numMin
        Me.NumericUpDown1.Increment = _numIncrement
        Me.NumericUpDown1.DecimalPlaces = _numPoint

        Me.TrackBar1.Maximum = _trackMax
        Me.TrackBar1.Minimum = _trackMin

        Me.Panel2.Left = panel2Left + _cNumRightMove
        Me.Label4.Left = Me.Label3.Left + 90 + _cRangeRightMove
        IfInit = True
        Me.Refresh()
        Me.ResumeLayout()
    End Sub

    Private Sub EditConfig__Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' Ignores changes made before the constructor finishes.
        If Not IfInit Then Exit Sub
        Try
            If _cViewStyle = CVType.正常显示 Then
                Me.Label3.Text = Format(Me.NumericUpDown1.Value, _strFormat) & _cUnit
            Else
                Me.Label3.Text = DisTime(CUInt(Me.NumericUpDown1.Value), 1)
            End If
            ' Pushes the scaled value to TrackBar1, for example 2.5 times 10 gives 25. That fires
            ' TrackBar1_ValueChanged, which writes 2.5 back; the NumericUpDown only raises
            ' ValueChanged when its value actually changes, so the round trip stops there. Any
            ' exception is shown in a message box instead of propagating.
            Me.TrackBar1.Value = Me.NumericUpDown1.Value * _ntScale
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, ModName)
        End Try
    End Sub

    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.ValueChanged
        If Not IfInit Then Exit Sub
        Try
            ' Records the new TrackBar value as CValue, mirrors it into the NumericUpDown divided
            ' by the scale, then notifies listeners.
            _trackValue = Me.TrackBar1.Value
            Me.NumericUpDown1.Value = CDec(Me.TrackBar1.Value / _ntScale)
            Me.OnCValueChange(e)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, ModName)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a second count, scaled by multiple, into a compact duration. Under 60 gives "45s",
    ''' under an hour "1min 30s", and a whole-minute value drops the seconds part, as in "2min ".
    ''' </summary>
    Private Function DisTime(ByVal [Sec] As UInt32, Optional ByVal multiple As Decimal = 1) As String
        Dim D1 As Decimal = multiple * [Sec]
        If D1 < 60 Then
            Return D1 & "s"
        ElseIf D1 < 3600 Then
            If D1 Mod 60 = 0 Then
                Return CLng(Int(D1)) \ 60 & "min "
            Else
                Return CLng(Int(D1)) \ 60 & "min " & D1 Mod 60 & "s"
            End If
        ElseIf D1 < 86400 Then
            ' Within a day, a zero minute part is skipped, so 3605 becomes "1h 5s" and 3600
            ' becomes "1h ". 3725 becomes "1h 2min 5s".
            If CLng(Int(D1 Mod 3600)) \ 60 = 0 Then
                If D1 Mod 3600 Mod 60 = 0 Then
                    Return CLng(Int(D1)) \ 3600 & "h "
                Else
                    Return CLng(Int(D1)) \ 3600 & "h " & D1 Mod 3600 Mod 60 & "s"
                End If
            Else
                If D1 Mod 3600 Mod 60 = 0 Then
                    Return CLng(Int(D1)) \ 3600 & "h " & CLng(Int(D1 Mod 3600)) \ 60 & "min "
                Else
                    Return CLng(Int(D1)) \ 3600 & "h " & CLng(Int(D1 Mod 3600)) \ 60 & "min " & D1 Mod 3600 Mod 60 & "s"
                End If
            End If
        Else
            ' At a day or more every unit is printed even when zero. For example, 90061 gives 1
            ' day, remainder 3661, 1 hour, remainder 61, 1 minute and 1 second, which is "1d 1h
            ' 1min 1s".
            Return CLng(Int(D1)) \ 86400 & "d " & CLng(Int(D1 Mod 86400)) \ 3600 & "h " & CLng(Int(D1 Mod 86400 Mod 3600)) \ 60 & "min " & D1 Mod 86400 Mod 3600 Mod 60 & "s"
        End If
    End Function
#End Region

End Class
