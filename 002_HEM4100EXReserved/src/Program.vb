''' <summary>
''' 程序入口：主窗口运行 HEM4100EX_Reserved 控制器插件
''' </summary>
Module Program
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New Frm_Main(New ACC4100("HEM4100EX_Reserved")))
    End Sub
End Module
