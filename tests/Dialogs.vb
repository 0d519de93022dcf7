''' <summary>
''' Closes the next modal dialog (a MsgBox, an InputBox or a form shown with ShowDialog) from a timer
''' that ticks inside its message loop, and keeps its caption and text so a test can check what it
''' said. An InputBox gets the given text in its text box; a form of the program's own goes to the given
''' fill action instead.
''' </summary>
Public Class Dialogs
    Public Shared Captions As New List(Of String)
    Public Shared Texts As New List(Of String)
    Public Shared Forms As New List(Of Form)
    Private Shared WithEvents Tmr As New Timer With {.Interval = 100}
    Private Shared result As DialogResult
    Private Shared typed As String
    Private Shared handler As Action(Of Form)

    ''' <summary>Answers every modal dialog that comes up with the given result.</summary>
    Public Shared Sub Answer(ByVal reply As DialogResult, Optional ByVal text As String = "", Optional ByVal fill As Action(Of Form) = Nothing)
        handler = fill
        Captions.Clear()
        Texts.Clear()
        Forms.Clear()
        result = reply
        typed = text
        Tmr.Start()
    End Sub

    Public Shared Sub [Stop]()
        Tmr.Stop()
    End Sub

    Private Shared Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
        For Each f As Form In Application.OpenForms
            If f.Modal Then
                Captions.Add(f.Text)
                Forms.Add(f)
                If handler IsNot Nothing AndAlso f.GetType.Namespace <> "System.Windows.Forms" Then
                    handler(f)
                    Exit For
                End If
                Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(fld Is Nothing, "", CStr(fld.GetValue(f))))
                Dim box = FindTextBox(f)
                If box IsNot Nothing Then
                    box.Text = typed
                    If TypeOf f.AcceptButton Is Button Then CType(f.AcceptButton, Button).PerformClick() : Exit For
                End If
                f.DialogResult = result
                Exit For
            End If
        Next
    End Sub

    Private Shared Function FindTextBox(ByVal c As Control) As TextBox
        For Each child As Control In c.Controls
            If TypeOf child Is TextBox Then Return child
            Dim inner = FindTextBox(child)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Runs the message loop until done() holds or the time is up.</summary>
    Public Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 60) As Boolean
        Dim t As DateTime = Now
        Do Until done()
            If (Now - t).TotalSeconds > seconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return True
    End Function
End Class
