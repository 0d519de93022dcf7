Imports System.Windows.Forms
Imports NorleNix.Common
Imports NorleNix

Public Class BigConfig
  Private _Addr As UInt32
  Private _Name As String
  Private _IfRWValue As Boolean
  Private _ConfigList As New List(Of Config)
  Property Addr() As UInt32
    Get
      Return _Addr
    End Get
    Set(ByVal value As UInt32)
      _Addr = value
    End Set
  End Property
  Property Name() As String
    Get
      Return _Name
    End Get
    Set(ByVal value As String)
      _Name = value
    End Set
  End Property
  Property IfRWValue() As Boolean
    Get
      Return _IfRWValue
    End Get
    Set(ByVal value As Boolean)
      _IfRWValue = value
    End Set
  End Property
  Property ConfigList() As List(Of Config)
    Get
      Return _ConfigList
    End Get
    Set(ByVal value As List(Of Config))
      _ConfigList = value
    End Set
  End Property

  Sub New(ByVal InitValue() As UInt16, ByVal BigConfigAddr As UInt32, ByVal ConfigNum As Short, ByVal _Name As String)
    Addr = BigConfigAddr
    Name = _Name
    Dim i As Integer
    Dim cfg As Config
    For i = 0 To ConfigNum - 1
      cfg = New Config
      ' InitValue must hold at least ConfigNum entries.
      cfg.InitValue = InitValue(i)
      cfg.IndataValue = InitValue(i)
      cfg.ModValue = InitValue(i)
      ' Address is UInt16, so Addr plus the count must stay within 16 bits.
      cfg.Address = Addr + i
      ConfigList.Add(cfg)
    Next i
  End Sub
  Public Function ReadConfig() As Boolean
    If ConfigList Is Nothing Then Return False
    If Common_HEM4100EX.ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, Addr, ConfigList.Count, 0) Then
      For i As Integer = 0 To ConfigList.Count - 1
        ConfigList(i).IndataValue = Define_HEM4100EX.InData(i)
        ' Both values take the device data, so after a read nothing is pending to write.
        ConfigList(i).ModValue = Define_HEM4100EX.InData(i)
        debugPrint(CStr(ConfigList(i).Address) & vbTab & CStr(ConfigList(i).InitValue) & vbTab & CStr(ConfigList(i).IndataValue) & IIf(ConfigList(i).InitValue.Equals(ConfigList(i).IndataValue), "", vbTab & "我们不一样"), False)
      Next i
      Return True
    Else
      Return False
    End If
  End Function
  Public Function ReadModValue() As Boolean
    Dim prompt As String = ""
    If ConfigList Is Nothing Then Return False
    If Common_HEM4100EX.ReadWriteData(ModAddr, Enum_Modbus_FunCode.ReadHoldingRegisters, Addr, ConfigList.Count, 0) Then
      For i As Integer = 0 To ConfigList.Count - 1
        ' Only the device copy is refreshed; pending edits in IndataValue are kept.
        ConfigList(i).ModValue = Define_HEM4100EX.InData(i)
        prompt = IIf(ConfigList(i).ModValue.Equals(ConfigList(i).IndataValue), "", vbTab & "我们不一样")
        debugPrint(CStr(ConfigList(i).Address) & vbTab & CStr(ConfigList(i).IndataValue) & vbTab & CStr(ConfigList(i).ModValue) & prompt, False)
      Next i
      Return True
    Else
      Return False
    End If
  End Function
  Public Function WriteConfig(ByVal BarValue As Byte, ByVal AvgBar As Byte) As Boolean
    ' Progress share per register, e.g. AvgBar 20 over 10 registers gives 2 per register.
    Dim BarPerRegister As Double = CDbl(AvgBar) / ConfigList.Count
    Dim i As Int16
    For i = 0 To ConfigList.Count - 1
      ' Only registers whose pending value differs from the last device read are written.
      If ConfigList.Item(i).IndataValue <> ConfigList.Item(i).ModValue Then
        ' Register index 3 of the module block is skipped unless writing the controller password
        ' is enabled.
        If Me Is Define_HEM4100EX.BigConfig_Module AndAlso (i = 3 And Define_HEM4100EX.IFWriteContrPassword = False) Then
          Continue For
        End If
        debugPrint("写入参数地址" & CStr(ConfigList(i).Address) & vbTab & "新值是" & CStr(ConfigList(i).IndataValue) & vbTab & "旧值是" & CStr(ConfigList(i).ModValue), False)
        If CancelFlag = False Then
          If Not Common_HEM4100EX.ReadWriteData(0, Enum_Modbus_FunCode.WriteSingleHoldingRegister, ConfigList(i).Address, ConfigList.Item(i).IndataValue, 0) Then
            If MsgBox(Common_HEM4100EX.Info(ParaSet_HEM4100EX.info_Text.写入数据失败), vbExclamation + vbRetryCancel) = MsgBoxResult.Retry Then
              ' Stepping back one makes the loop's Next retry the same register.
              i = i - 1 : Continue For
            Else
              Return False
            End If
          End If
        ElseIf CancelFlag = True Then
          CancelFlag = False
          Return False
        End If
      End If

      ' The flag is cleared before returning, so the next write does not start cancelled.
      If CancelFlag = True Then CancelFlag = False : Return False
      NorleNix.Common.ProgressBar.Value = BarValue + CInt(i * BarPerRegister)
    Next
    Return True
  End Function
  Public Sub InitValue()
    For Each cfg In ConfigList
      ' Resetting pending values to defaults makes the next write send every default that differs
      ' from the device.
      cfg.IndataValue = cfg.InitValue
    Next
  End Sub
End Class
''' <summary>
''' 每个参数
''' </summary>
Public Class Config
  Property Name() As String
  Property Address() As UInt16
  Property InitValue() As UInt16
  Property ModValue() As UInt16
  Property IndataValue() As UInt16
End Class
