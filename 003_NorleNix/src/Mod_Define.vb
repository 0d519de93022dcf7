''' <summary>
''' Holds the program's message texts in three languages and returns the one for the current
''' language. Info takes an info_Text member, uses its numeric value as an index into the simplified
''' Chinese, traditional Chinese or English array according to Language, and returns that string;
''' the enum and all three arrays therefore have to stay aligned position by position.
''' </summary>
Module Mod_Define
    ''' <summary>
    ''' Members take the values 0 to 72 in declaration order, and each value is the index Info reads
    ''' from every text array. Add a member only together with a string at the same position in all
    ''' three arrays: a new member at the end without matching strings makes Info throw
    ''' IndexOutOfRangeException, and one inserted in the middle shifts every later message onto the
    ''' wrong text.
    ''' </summary>
    Public Enum info_Text
        通讯失败
        读取数据失败
        写入数据失败
        文件类型错误
        打开文件时出错
        提示
        警告
        错误
        读取配置完成
        模块配置写入完成
        未连接
        已连接
        清除历史记录提示
        字符不存在_请选用其它字符
        误差太大_不能写入
        警告报警
        停机报警
        跳闸报警
        关于
        同样的设置已经存在输入口
        确认将配置写入模块_非专业人员请勿操作
        清除历史记录失败
        清除历史记录成功
        读取配置数据错误
        初始化配置文件不存在_请与厂家联系
        修改
        的默认配置后再重新起动
        初始化错误
        保存
        文件保存成功
        文件不存在
        缺少字库文件_请与厂家联系
        保存历史记录成功
        没有要保存的内容
        新建
        密码输入不一致
        密码错误或无权操作
        跳闸不停机
        字库不正确_请与厂家联系
        确定要取消
        读历史记录成功
        读历史记录失败
        开停机事件
        停机报警事件
        跳闸停机报警
        网络检测失败
        跳闸不停机报警
        输入显示内容
        输入站点信息
        退出
        输入传感器名称
        是否打开此应用程序
        打印完毕
        打印发生错误
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        输入维护报警显示字符串
        输出口备注显示字符串
        请选择正确的控制器型号
        传感器公共端是否已接地
        文件错误请与厂家联系
        该型号控制器的测试软件尚未上传
        网络连接超时
        输入显示内容9560
        跳闸报警2
        模块状态事件
        输入控制器描述
        确定删除该曲线吗
        请输入曲线名称
        该点的坐标不能小于前一个坐标点
        确定删除吗
        只能通过USB连接后写入
        通讯已连接是否读取配置
        曲线已更改是否保存
    End Enum

    ''' <summary>
    ''' Simplified Chinese texts, one per info_Text member in the same order. Chr(13) &amp; Chr(10)
    ''' inserts a carriage return and line feed, so the clear-log prompt shows on two lines. The
    ''' underscore at a line end only continues the expression; the commas separate the items.
    ''' </summary>
    Public info_Text_C() As String =
     {
    "通讯失败!", "读取数据失败!", "写入数据失败!", "文件类型错误!", "打开文件时出错!", "提示", "警告", "错误", "读取配置完成!", "模块配置写入完成!" _
    , "通讯故障", "已连接", _
    "此次操作将会从模块中彻底删除所" & Chr(13) & Chr(10) & "有的事件日志,你确信这样做吗?" _
    , "字符不存在,请选用其它字符!", "误差太大,不能写入!", " 警 告 报 警 ", " 停 机 报 警 ", " 跳 闸 报 警 ", "关于", "同样的设置已经存在输入口", "确认将配置写入模块?非专业人员请勿操作!", "清除历史记录失败" _
     , "清除历史记录成功", "读取配置数据错误", "初始化配置文件不存在,请与厂家联系!" _
     , "修改", "的默认配置后再重新起动!", "初始化错误", "保存", "文件保存成功!", "文件不存在", "缺少字库文件,请与厂家联系!", "保存历史记录成功", "没有要保存的内容" _
     , "此次操作将新建模块,你确信这样做吗?", "密码输入不一致!", "密码错误或无权操作!", "跳闸不停机", "字库不正确,请与厂家联系!", "确定要取消?", "读历史记录成功" _
     , "读历史记录失败", "开停机事件", "停机报警", "跳闸停机报警", "网络检测失败!", "跳闸不停机报警" _
     , "输入显示内容,如：温度高警告", "输入站点信息,如：北城区2号机组.", "你确信退出iGMP6吗?", "输入传感器名称,如：温度传感器2" _
     , "已经打开此程序!", "打印完毕!", "打印发生错误!", "用户自定标签中存在以下新的字符,您可以通过USB连接后写入，或者您选择其它字符代替", "输入显示内容,如：维护时间到", "输入输出备注,如：预热控制", "请选择正确的控制器型号", "确定传感器公共端是否已接地!" _
     , "文件错误,请与厂家联系", "该型号控制器的测试软件尚未上传,请通知厂商添加!", "网络连接超时!" _
     , "输入显示内容,如：母排合闸失败", "跳闸报警", "模块状态", "输入控制器描述", "确定删除该曲线吗?", "请输入曲线名称", "该点的X坐标值不能小于前一个坐标点", "确定删除吗?", "PLC只能通过USB连接后写入", "通讯已连接，是否读取配置?", "曲线已更改,是否保存文件?"
    }
    ''' <summary>
    ''' Traditional Chinese texts; position n must carry the same message as position n of
    ''' info_Text_C, since Info switches arrays without changing the index. For example info_Text.提示
    ''' has value 5 and returns the sixth entry of whichever array is chosen.
    ''' </summary>
    Public info_Text_TW() As String =
        {
        "通訊失敗!", "讀取數據失敗!", "寫入數據失敗!", "文件類型錯誤!", "打開文件時出錯!", "提示", "警告", "錯誤", "讀取配置完成!", "模塊配置寫入完成!" _
        , "通訊故障", "已連接", _
        "此次操作將會從模塊中徹底删除所" & Chr(13) & Chr(10) & "有的事件日志,你確信這樣做嗎?" _
        , "字符不存在,請選用其它字符!", "誤差太大,不能寫入!", " 警 告 報 警 ", " 停 機 報 警 ", " 跳 閘 報 警 ", "關于", "同樣的設置已經存在輸入口", "確認將配置寫入模塊?非專業人員請勿操作!", "清除歷史記錄失敗" _
         , "清除歷史記錄成功", "讀取配置數據錯誤", "初始化配置文件不存在,請與廠家聯繫!" _
         , "修改", "的默認配置後再重新起動!", "初始化錯誤", "保存", "文件保存成功!", "文件不存在", "缺少字庫文件,請與廠家聯繫!", "保存歷史記錄成功", "沒有要保存的內容" _
         , "此次操作將新建模塊,你確信這樣做嗎?", "密碼輸入不一致!", "密碼錯誤或無權操作!", "跳閘不停機", "字庫不正確,請與廠家聯繫!", "確定要取消?", "讀歷史記錄成功" _
         , "讀歷史記錄失敗", "開停機事件", "停機報警", "跳閘停機報警", "網絡檢測失敗!", "跳閘不停機報警" _
         , "輸入顯示內容,如：溫度高警告", "輸入站點信息,如：北城區2號機組.", "你確信退出iGMP6嗎?", "輸入傳感器名稱,如：溫度傳感器2" _
         , "已經打開此程序!", "打印完畢!", "打印發生錯誤!", "用戶自定標簽中存在以下新的字符,您可以通過USB連接後寫入，或者您選擇其它字符代替", "輸入顯示內容,如：維護時間到", "輸入輸出備注,如：預熱控制", "請選擇正確的控制器型號", "確定傳感器公共端是否已接地!" _
         , "文件錯誤,請聯繫廠家", "該型號控制器的測試軟件尚未上傳,請通知廠商添加!", "網絡連接超時!" _
         , "輸入顯示內容,如：母排合閘失敗", "跳閘報警", "模塊狀態", "輸入控制器描述", "確定刪除該曲綫嗎?", "請輸入曲綫名稱", "該點的X座標值不能小於前一個座標點", "確定刪除嗎?", "PLC只能通過USB連接後寫入", "通訊已連接，是否讀取配置?", "曲綫已更改,是否保存文件?"
        }
    ''' <summary>
    ''' English texts in the same order. Here the clear-log prompt is split into three lines by two
    ''' CR LF pairs, and the two delete confirmations, values 66 and 69, share the same wording.
    ''' </summary>
    Public info_Text_E() As String =
    {
    "The communication failure!", "Read data failure!", "The download data failure!", "Document type mistake!", "Open the document come amiss!" _
    , "Info", "Warn", "Error", "The data reads to complete!", "The data writes in to complete!", "COM Error", "COM OK", _
    "This time operation will from delete all " & Chr(13) & Chr(10) & "clearance logs thoroughly in the module, " & Chr(13) & Chr(10) & "do you make sure to do like this?" _
    , "Character does not exist, please choose other characters!", "The error is too big so it can not write!" _
    , " WARNING ", " SHUTDOWN ", " ELRCTRICAL TRIP ", "About", "The options of the same hases already exist to input." _
    , "You make sure config to write in the module? " & Chr(13) & Chr(10) & "The not professional personnel pleases not the operation!", "Clear eventLog failure!" _
     , "Clear eventLog complete!", "Read config data failure!" _
     , "The config docunment doesn't exist,please contact the manufacturer!", "After Modify", "Default config restart!", "Initialize err" _
     , "Save", "Save complete!", "The document doesn't exist" _
     , "The GB document doesn't exist,please contact the manufacturer!", "Save eventLog complete", "Nothing to save!", "This operation will make new module,do you make sure to do like this?" _
     , "Two input anticoincidence!", "The password err or no power to operate!", "Trip not Stop", "The fonts err,please contact the manufacturer!" _
     , "Are you make sure to cancel?", "Read event log complete!", "Read event log failure!", "Start Stop", "Shutdowm Alarm" _
     , "Electrical trip alarm", "Network detect is failed!" _
     , " ELRCTRICAL TRIP NOT SHUTDOWN", "Enter remarks(e.g. High Temperature Warn).", "Input description as:North Urban Area Generator Set Two." _
     , "Do you make sure to exit the iGMP6?", "Enter the sensor name(e.g. Temperature Sensor 2).", "A previous instance of this application is already opened!" _
     , "Print Success!", "Print Error!", "User defined labels of the following new characters, you can write " & Chr(13) & Chr(10) & "through USB connection, or you choose another character instead of.", "Input display string as:Maintenance Time.", "Input output remark,as:Preheat", "Please select the suitable model", "Ensure sensor COM was soundly grounded!" _
     , "File error,please contact the manufacturer", "The module's test software has not been upload yet." _
     , "Network Timeout", "Enter remarks(e.g. Bus Closed Failure).", "Trip Alarm", "Module Status" _
     , "Input display string" _
     , "Confirmed to delete?", "Please input curve name", "X coordinate value of the point is not less than the previous", "Confirmed to delete?" _
     , "PLC only can be written in via USB connection.", "Communication has been connected." & Chr(13) & Chr(10) & "Read the configuration or not?" _
     , "The curve has been changed. Save the file or not?"
                 }

    ''' <summary>
    ''' Any Language value other than the two Chinese options falls back to English. There is no
    ''' bounds check, so a value outside the array range, such as an arbitrary number cast to
    ''' info_Text, raises IndexOutOfRangeException instead of returning a default.
    ''' </summary>
    Public Function Info(ByVal inftxt As info_Text) As String
        If Language = _Language.简体中文 Then
            ' Example: info_Text.保存 has value 28, so Info returns entry 28, the save label in the
            ' selected language.
            Return info_Text_C(inftxt)
        ElseIf Language = _Language.繁体中文 Then
            Return info_Text_TW(inftxt)

        Else
            Return info_Text_E(inftxt)

        End If

    End Function


End Module
