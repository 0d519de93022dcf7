''' <summary>
''' 主窗口：导航树、页面区(MDI)、串口/USB 连接、通讯周期定时器、读写配置、打开保存配置文件和语言选择。
''' 把 Common 的共用成员(窗口、进度条、取消按钮、串口)交给控制器插件。
''' </summary>
Public Class Frm_Main
    ''' <summary>
    ''' This is the controller plugin supplied at construction, and all tree, file and cycle work
    ''' goes through it.
    ''' </summary>
    Private plugin As Common
    ''' <summary>
    ''' While this is False, the read and write menus refuse to queue commands.
    ''' </summary>
    Private Connected As Boolean
    ''' <summary>
    ''' This keeps a second Main_Cycle from starting while one is still running, which DoEvents
    ''' during a transfer would otherwise allow.
    ''' </summary>
    Private InCycle As Boolean

    Public Sub New(ByVal _plugin As Common)
        InitializeComponent()
        plugin = _plugin
        ' The form's controls are published in Common's shared fields before any plugin code runs,
        ' so pages can drive the progress bar and the cancel button.
        Common.frmMain = Me
        Common.Frm_MDI = Me
        Common.TopLabel = LblTop
        Common.ProgressBar = ProgressBar1
        Common.BtnCancel = BtnCancel
        ' One SerialPort object serves the whole session. Each connect only reconfigures and
        ' reopens it.
        Common.COM = New System.IO.Ports.SerialPort
    End Sub

    Private Sub Frm_Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Common.ContrConfigName
        ' The list holds only the ports present at start-up.
        CmbPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If CmbPort.Items.Count > 0 Then CmbPort.SelectedIndex = 0
        CmbBaud.SelectedItem = CStr(Common._BaudRate)
        NumAddr.Value = Common.ModAddr
        Linguister()
        ' AfterSelect 先接好，LoadTree 选中第一个节点时即打开第一页
        AddHandler TreeView1.AfterSelect, Sub(s As Object, ev As TreeViewEventArgs) plugin.TreeViewEvents(ev)
        plugin.LoadTree(TreeView1)
    End Sub

    ''' <summary>
    ''' Mono 不能绘制按内容缩放(GrowAndShrink)的最大化子窗口，页面显示后取消自动大小。
    ''' </summary>
    Private Sub Frm_Main_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        If ActiveMdiChild IsNot Nothing Then ActiveMdiChild.AutoSize = False
    End Sub

    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnConnect.Click
        If Connected Then
            Timer1.Stop()
            Connected = False
            ' Disconnect closes whichever link is open, and USB_Com tells whether the HID device
            ' was used.
            If Common.COM.IsOpen Then Common.COM.Close()
            If Common.USB_Com Then USB_HID_ACC4100.CloseUsb()
        Else
            Common.ModAddr = NumAddr.Value
            Try
                If RadUSB.Checked Then
                    Common.ComStyle = Common._ComType.HIDUSB
                    Common.USB_Com = True
                    ' A missing HID device is turned into an exception, so both link types share
                    ' the failure message below.
                    If Not USB_HID_ACC4100.FindTheHid() Then Throw New System.IO.IOException("USB")
                Else
                    Common.ComStyle = Common._ComType.SerialPort
                    Common.USB_Com = False
                    Common._BaudRate = CInt(CmbBaud.Text)
                    ' If opening fails, ComStyle, USB_Com, ModAddr and _BaudRate keep their new
                    ' values while Connected stays False.
                    Common._Parity = CmbParity.SelectedIndex
                    Common.COM.PortName = CmbPort.Text
                    Common.COM.BaudRate = Common._BaudRate
                    Common.COM.Parity = Common._Parity
                    Common.COM.Open()
                End If
            Catch ex As Exception
                Common.debugPrint("connect " & ex.Message)
                MsgBox(Info(info_Text.通讯失败), MsgBoxStyle.Exclamation, Common.ModName)
                Exit Sub
            End Try
            ' This clears a no-reply error left from an earlier session before the first cycle.
            Common.Com_Err = False
            Connected = True
            Timer1.Start()
        End If
        ' The texts are refreshed so the connect button caption matches the new state.
        Linguister()
    End Sub

    ''' <summary>
    ''' 通讯周期：传输过程中会处理消息，所以上一周期或页面的传输未结束时不进入。
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' A tick that arrives while a page's ModbusRequest is waiting is dropped, not queued; a
        ' later tick tries again.
        If InCycle OrElse Common.InTransfer Then Exit Sub
        InCycle = True
        Try
            plugin.Main_Cycle()
        Catch ex As Exception
            Common.debugPrint("Main_Cycle " & ex.ToString)
        Finally
            ' The Finally clears InCycle even when Main_Cycle throws, so one failure does not
            ' block every later cycle.
            InCycle = False
        End Try
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        ' The click only raises the flag, so a running operation must poll CancelFlag to stop.
        Common.CancelFlag = True
    End Sub

    Private Sub MenuRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuRead.Click
        If Not Connected Then
            MsgBox(Info(info_Text.未连接), MsgBoxStyle.Exclamation, Common.ModName)
            Exit Sub
        End If
        ' The bar is reset and shown before the cycle picks up RConfig.
        Common.ProgressBar.Value = 0
        Common.ProgressBar.Visible = True
        Common.ComCmd.RConfig = True
    End Sub

    Private Sub MenuWrite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuWrite.Click
        If Not Connected Then
            MsgBox(Info(info_Text.未连接), MsgBoxStyle.Exclamation, Common.ModName)
            Exit Sub
        End If
        If MsgBox(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, Info(info_Text.提示)) = MsgBoxResult.Ok Then
            ' CancelFlag is cleared so a cancel pressed during an earlier operation cannot end
            ' this write.
            Common.CancelFlag = False
            ' 每次写入都上传控制器还没有的标签字符
            Common.WriteZKFlag = True
            Common.ComCmd.WConfig = True
        End If
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuOpen.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "hgm files (*.hgm)|*.hgm"
        ' A cancelled dialog shows nothing; only a LoadFile that returns False shows the error.
        If dlg.ShowDialog() = DialogResult.OK AndAlso Not plugin.LoadFile(dlg.FileName) Then
            MsgBox(Info(info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(info_Text.错误))
        End If
    End Sub

    Private Sub MenuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuSave.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "hgm files (*.hgm)|*.hgm"
        If dlg.ShowDialog() = DialogResult.OK Then
            If plugin.SaveFile(dlg.FileName) Then
                MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Information, Info(info_Text.提示))
            Else
                MsgBox(Info(info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(info_Text.错误))
            End If
        End If
    End Sub

    Private Sub MenuCurve_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCurve.Click
        Dim frm As New frm_SelectCurve
        frm.ShowDialog()
    End Sub

    Private Sub MenuPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuPicture.Click
        Dim frm As New Frm_EditPic
        frm.ShowDialog()
    End Sub

    Private Sub MenuLanguage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuChinese.Click, MenuTraditional.Click, MenuEnglish.Click
        ' Any sender other than the two Chinese items is treated as English.
        If sender Is MenuChinese Then
            Common.Language = Common._Language.简体中文
        ElseIf sender Is MenuTraditional Then
            Common.Language = Common._Language.繁体中文
        Else
            Common.Language = Common._Language.English
        End If
        Linguister()
        ' LoadTree runs again so the tree texts follow the new language.
        plugin.LoadTree(TreeView1)
    End Sub

    Private Sub Linguister()
        Dim parity() As String
        MenuChinese.Checked = (Common.Language = Common._Language.简体中文)
        MenuTraditional.Checked = (Common.Language = Common._Language.繁体中文)
        MenuEnglish.Checked = (Common.Language = Common._Language.English)
        If Common.Language = Common._Language.简体中文 Then
            MenuFile.Text = "文件"
            MenuOpen.Text = "打开配置文件"
            MenuSave.Text = "保存配置文件"
            MenuCom.Text = "通讯"
            MenuRead.Text = "读取配置"
            MenuWrite.Text = "写入配置"
            MenuLanguage.Text = "语言"
            MenuTools.Text = "工具"
            MenuCurve.Text = "曲线库"
            MenuPicture.Text = "画面编辑"
            LblPort.Text = "端口"
            LblBaud.Text = "波特率"
            LblParity.Text = "校验"
            LblAddr.Text = "地址"
            RadSerial.Text = "串口"
            BtnConnect.Text = IIf(Connected, "断开", "连接")
            BtnCancel.Text = "取消"
            parity = {"无", "奇", "偶"}
        ElseIf Common.Language = Common._Language.繁体中文 Then
            MenuFile.Text = "文件"
            MenuOpen.Text = "打開配置文件"
            MenuSave.Text = "保存配置文件"
            MenuCom.Text = "通訊"
            MenuRead.Text = "讀取配置"
            MenuWrite.Text = "寫入配置"
            MenuLanguage.Text = "語言"
            MenuTools.Text = "工具"
            MenuCurve.Text = "曲綫庫"
            MenuPicture.Text = "畫面編輯"
            LblPort.Text = "端口"
            LblBaud.Text = "波特率"
            LblParity.Text = "校驗"
            LblAddr.Text = "地址"
            RadSerial.Text = "串口"
            BtnConnect.Text = IIf(Connected, "斷開", "連接")
            BtnCancel.Text = "取消"
            parity = {"無", "奇", "偶"}
        Else
            MenuFile.Text = "File"
            MenuOpen.Text = "Open Configuration"
            MenuSave.Text = "Save Configuration"
            MenuCom.Text = "Communication"
            MenuRead.Text = "Read Configuration"
            MenuWrite.Text = "Write Configuration"
            MenuLanguage.Text = "Language"
            MenuTools.Text = "Tools"
            MenuCurve.Text = "Curve Library"
            MenuPicture.Text = "Picture Editor"
            LblPort.Text = "Port"
            LblBaud.Text = "Baud"
            LblParity.Text = "Parity"
            LblAddr.Text = "Address"
            RadSerial.Text = "Serial"
            BtnConnect.Text = IIf(Connected, "Disconnect", "Connect")
            BtnCancel.Text = "Cancel"
            parity = {"None", "Odd", "Even"}
        End If
        ' 与 System.IO.Ports.Parity 的 None、Odd、Even 同序
        Dim index As Integer = IIf(CmbParity.SelectedIndex < 0, Common._Parity, CmbParity.SelectedIndex)
        ' Clearing the items resets the selection, which is why index is saved first.
        CmbParity.Items.Clear()
        CmbParity.Items.AddRange(parity)
        CmbParity.SelectedIndex = index
    End Sub
End Class
