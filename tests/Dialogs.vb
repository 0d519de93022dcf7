''' <summary>
''' Closes the next modal dialog (a MsgBox or a form shown with ShowDialog) from a timer that ticks
''' inside its message loop, and keeps its caption and text so a test can check what it said.
''' </summary>
Public Class Dialogs
    Public Shared Captions As New List(Of String)
    Public Shared Texts As New List(Of String)
    Private Shared WithEvents Tmr As New Timer With {.Interval = 100}
    Private Shared result As DialogResult

    ''' <summary>Answers every modal dialog that comes up with the given result.</summary>
    Public Shared Sub Answer(ByVal reply As DialogResult)
        Captions.Clear()
        Texts.Clear()
        result = reply
        Tmr.Start()
    End Sub

    Public Shared Sub [Stop]()
        Tmr.Stop()
    End Sub

    Private Shared Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
        For Each f As Form In Application.OpenForms
            If f.Modal Then
                Captions.Add(f.Text)
                Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(fld Is Nothing, "", CStr(fld.GetValue(f))))
                f.DialogResult = result
                Exit For
            End If
        Next
    End Sub
End Class
