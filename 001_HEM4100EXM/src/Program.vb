''' <summary>
''' 程序入口：主窗口运行 HEM4100EX_M 控制器插件
''' </summary>
Module Program
    <STAThread>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New Frm_Main(New HEM4100EX("HEM4100EX_M")))
    End Sub
End Module
