''' <summary>
''' Starts the controller stand-in (stubs/start.sh) on a pseudo-terminal pair for the tests that
''' talk to the controller, and opens Common.COM on the program's end of the pair.
''' </summary>
Public Class StandIn
    Implements IDisposable
    Private ReadOnly proc As Process
    Private ReadOnly lines As New List(Of String)
    Public ReadOnly Port As String

    Public Sub New(ByVal dataFile As String, Optional ByVal openCom As Boolean = True)
        Dim root As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "standin" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Port = dir & "/program"
        Dim info As New ProcessStartInfo("bash", String.Format("{0}/stubs/start.sh {0}/stubs/{1} 1 {2}", root, dataFile, dir))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables.Remove("LD_PRELOAD")
        proc = Process.Start(info)
        AddHandler proc.OutputDataReceived, Sub(s, e)
                                                SyncLock lines
                                                    If e.Data IsNot Nothing Then lines.Add(e.Data)
                                                End SyncLock
                                            End Sub
        proc.BeginOutputReadLine()
        Dim t As DateTime = Now
        Do Until Log.Any(Function(l) l.StartsWith("controller stand-in on"))
            If (Now - t).TotalSeconds > 120 Then Throw New TimeoutException("stand-in did not start")
            Threading.Thread.Sleep(100)
        Loop
        If Not openCom Then Return
        NorleNix.Common.COM = New IO.Ports.SerialPort(Port, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
        NorleNix.Common.COM.Open()
        NorleNix.Common.ComStyle = NorleNix.Common._ComType.SerialPort
        NorleNix.Common.ModAddr = 1
    End Sub

    ''' <summary>
    ''' The program's main window with the plug-in, shown in Simplified Chinese and connected to the
    ''' stand-in, once its first status poll has been answered.
    ''' </summary>
    Public Function Connect(ByVal plugin As NorleNix.Common) As NorleNix.Frm_Main
        NorleNix.Common.Language = NorleNix.Common._Language.简体中文
        Dim w As New NorleNix.Frm_Main(plugin)
        w.Show()
        w.CmbPort.Text = Port
        w.BtnConnect.PerformClick()
        Assert.True(Dialogs.Pump(Function() Log.Any(Function(l) l.StartsWith("fc3 read 0 count"))))
        Return w
    End Function

    ''' <summary>The stand-in's request log, one line a request.</summary>
    Public Function Log() As List(Of String)
        SyncLock lines
            Return New List(Of String)(lines)
        End SyncLock
    End Function

    Public Sub ClearLog()
        SyncLock lines
            lines.Clear()
        End SyncLock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If proc.HasExited Then Return
        Process.Start("kill", "-TERM " & proc.Id).WaitForExit()
        proc.WaitForExit(5000)
        If NorleNix.Common.COM IsNot Nothing Then NorleNix.Common.COM.Close()
    End Sub
End Class
