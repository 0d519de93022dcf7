Imports System.Net

''' <summary>
''' Holds an IPv4 address as four Long octet fields kept in step with four text boxes; the
''' TextChanged handler rebuilds the dotted string from the fields and raises IpAddr_ValueChange.
''' </summary>
Public Class IpAddr
    Private _Addr1 As Long = 192
    Private _Addr2 As Long = 168
    Private _Addr3 As Long = 0
    Private _Addr4 As Long = 1

    Public Property Addr1() As Long
        Get
            Return _Addr1
        End Get
        Set(ByVal Value As Long)
            _Addr1 = Value
            ' This raises TextChanged, which caps values above 255 and stores the capped value
            ' back into the field.
            txtIp1.Text = _Addr1
        End Set
    End Property

    Public Property Addr2() As Long
        Get
            Return _Addr2
        End Get
        Set(ByVal Value As Long)
            _Addr2 = Value
            txtIp2.Text = _Addr2
        End Set
    End Property

    Public Property Addr3() As Long
        Get
            Return _Addr3
        End Get
        Set(ByVal Value As Long)
            _Addr3 = Value
            txtIp3.Text = _Addr3
        End Set
    End Property

    Public Property Addr4() As Long
        Get
            Return _Addr4
        End Get
        Set(ByVal Value As Long)
            _Addr4 = Value
            txtIp4.Text = _Addr4
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until a box's text changes or the IpAddress setter succeeds.
    ''' </summary>
    Private _IpAddress As String
    Public Property IpAddress() As String
        Get
            Return _IpAddress
        End Get
        Set(ByVal Value As String)
            Try
                Dim IpTemp As IPAddress = System.Net.IPAddress.Parse(Value)
                ' Only an IPv4 result has four dot-separated parts. Other input throws here or in
                ' Parse, and ends in the message box.
                Dim IpStr() As String = IpTemp.ToString.Split(".")
                txtIp1.Text = IpStr(0)
                txtIp2.Text = IpStr(1)
                txtIp3.Text = IpStr(2)
                txtIp4.Text = IpStr(3)
                _IpAddress = Value
            Catch ex As Exception
                ' ModName is the title of the message box.
                MsgBox("Ip Error", MsgBoxStyle.Information, ModName)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Field values set before loading, or the defaults, reach the boxes here, and each assignment
    ''' goes through TextChanged.
    ''' </summary>
    Private Sub IpAddr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtIp1.Text = _Addr1
        txtIp2.Text = _Addr2
        txtIp3.Text = _Addr3
        txtIp4.Text = _Addr4
    End Sub

    ''' <summary>第三位数字后焦点已自动移到下一格，紧接着输入的 "." 不再移动</summary>
    Private AutoMoved As Boolean

    Private Sub txtIp1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIp1.KeyPress, txtIp2.KeyPress, txtIp3.KeyPress, txtIp4.KeyPress
        ' Enter or "." jumps to the next box. It is marked handled first so "." is never typed and
        ' Enter makes no sound.
        Dim moved As Boolean = AutoMoved
        AutoMoved = False
        If e.KeyChar = vbCr Or e.KeyChar = "." Then
            e.Handled = True '点击回车后,不会发出咚的声音
            If moved And e.KeyChar = "." Then Return
            ' The box's name is read late-bound from sender. Enter or "." in the fourth box has no
            ' next box and does nothing.
            Select Case sender.name
                Case txtIp1.Name
                    txtIp2.Focus()
                    txtIp2.SelectAll()
                Case txtIp2.Name
                    txtIp3.Focus()
                    txtIp3.SelectAll()
                Case txtIp3.Name
                    txtIp4.Focus()
                    txtIp4.SelectAll()
                Case Else
                    Return
            End Select
        Else
            Select Case e.KeyChar
                ' Digits and Backspace pass through. Any other character, such as "a" or a space,
                ' is blocked.
                Case "0" To "9", vbBack, "."
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

    Private Sub txtIp1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIp1.KeyUp, txtIp2.KeyUp, txtIp3.KeyUp, txtIp4.KeyUp
        ' A third digit, from the keypad or the top row, moves the focus on.
        If (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Or (e.KeyValue >= Keys.D0 And e.KeyValue <= Keys.D9) Then
            ' KeyUp runs after the text has been updated, so a length of 3 means the third digit
            ' is already in. Typing 1, 9, 2 in the first box moves to the second when the "2" key
            ' is released.
            If Len(sender.text) >= 3 And Not (e.KeyValue = Keys.Back) Then
                AutoMoved = True
                Select Case sender.name
                    Case txtIp1.Name
                        txtIp2.Focus()
                        txtIp2.SelectAll()
                    Case txtIp2.Name
                        txtIp3.Focus()
                        txtIp3.SelectAll()
                    Case txtIp3.Name
                        txtIp4.Focus()
                        txtIp4.SelectAll()
                    Case Else
                        Return
                End Select
            End If
        End If
    End Sub

    Private Sub txtIp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIp1.KeyDown, txtIp2.KeyDown, txtIp3.KeyDown, txtIp4.KeyDown
        ' Backspace or Left at the start of a box moves back to the end of the previous one.
        If (e.KeyValue >= Keys.NumPad0 And e.KeyValue <= Keys.NumPad9) Or e.KeyValue = Keys.Back Or e.KeyValue = Keys.Left Then
            ' Moving back happens when the box is empty or the caret is at position 0. The caret
            ' is then placed after the last character of the previous box. The first box has no
            ' previous box and stays put.
            If (Len(sender.text) = 0 Or sender.SelectionStart = 0) And (e.KeyValue = Keys.Back Or e.KeyValue = Keys.Left) Then
                Select Case sender.name
                    Case txtIp2.Name
                        txtIp1.Focus()
                        txtIp1.SelectionStart = Len(txtIp1.Text)
                    Case txtIp3.Name
                        txtIp2.Focus()
                        txtIp2.SelectionStart = Len(txtIp2.Text)
                    Case txtIp4.Name
                        txtIp3.Focus()
                        txtIp3.SelectionStart = Len(txtIp3.Text)
                    Case Else
                        Return
                End Select
            End If
        End If
    End Sub

    Private Sub txtIp1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIp1.TextChanged, txtIp2.TextChanged, txtIp3.TextChanged, txtIp4.TextChanged
        ' Writing the text here re-enters this handler, so a clamped box raises the change event
        ' twice. Val reads non-digits as 0, so an empty box stores 0.
        If Val(sender.text) > 255 Then
            sender.text = "255"
        End If

        Select Case sender.name
            Case txtIp1.Name
                _Addr1 = Val(sender.text)
            Case txtIp2.Name
                _Addr2 = Val(sender.text)
            Case txtIp3.Name
                _Addr3 = Val(sender.text)
            Case txtIp4.Name
                _Addr4 = Val(sender.text)
        End Select

        _IpAddress = _Addr1 & "." & _Addr2 & "." & _Addr3 & "." & _Addr4
        OnIpAddr_ValueChange(e)
    End Sub

    Public Event IpAddr_ValueChange As EventHandler

    ''' <summary>
    ''' Overridable, so a derived class can act on every value change before or instead of raising
    ''' the event. The args passed are those of the box's TextChanged event.
    ''' </summary>
    Protected Overridable Sub OnIpAddr_ValueChange(ByRef e As System.EventArgs)
        RaiseEvent IpAddr_ValueChange(Me, e)
    End Sub

End Class
