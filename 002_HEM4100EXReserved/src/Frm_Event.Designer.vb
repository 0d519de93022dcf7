<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Event
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblC_1 = New System.Windows.Forms.Label()
        Me.LblC_2 = New System.Windows.Forms.Label()
        Me.LblC_3 = New System.Windows.Forms.Label()
        Me.LblC_4 = New System.Windows.Forms.Label()
        Me.LblC_5 = New System.Windows.Forms.Label()
        Me.LblC_6 = New System.Windows.Forms.Label()
        Me.LblV_1 = New System.Windows.Forms.Label()
        Me.LblV_2 = New System.Windows.Forms.Label()
        Me.LblV_3 = New System.Windows.Forms.Label()
        Me.LblV_4 = New System.Windows.Forms.Label()
        Me.LblV_5 = New System.Windows.Forms.Label()
        Me.LblV_6 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 420)
        Me.GroupBox1.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.Columns.Add("", 40)
        Me.ListView1.Columns.Add("", 110)
        Me.ListView1.Columns.Add("", 170)
        Me.ListView1.Columns.Add("", 90)
        Me.ListView1.Columns.Add("", 70)
        Me.ListView1.Columns.Add("", 50)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(10, 22)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(540, 350)
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Button1
        '
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(360, 382)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(460, 382)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 28)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblC_1)
        Me.GroupBox2.Controls.Add(Me.LblC_2)
        Me.GroupBox2.Controls.Add(Me.LblC_3)
        Me.GroupBox2.Controls.Add(Me.LblC_4)
        Me.GroupBox2.Controls.Add(Me.LblC_5)
        Me.GroupBox2.Controls.Add(Me.LblC_6)
        Me.GroupBox2.Controls.Add(Me.LblV_1)
        Me.GroupBox2.Controls.Add(Me.LblV_2)
        Me.GroupBox2.Controls.Add(Me.LblV_3)
        Me.GroupBox2.Controls.Add(Me.LblV_4)
        Me.GroupBox2.Controls.Add(Me.LblV_5)
        Me.GroupBox2.Controls.Add(Me.LblV_6)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(584, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(300, 170)
        Me.GroupBox2.TabStop = False
        Dim captions() As System.Windows.Forms.Label = {Me.LblC_1, Me.LblC_2, Me.LblC_3, Me.LblC_4, Me.LblC_5, Me.LblC_6}
        Dim values() As System.Windows.Forms.Label = {Me.LblV_1, Me.LblV_2, Me.LblV_3, Me.LblV_4, Me.LblV_5, Me.LblV_6}
        For i As Integer = 0 To 5
            captions(i).ForeColor = System.Drawing.Color.Black
            captions(i).Location = New System.Drawing.Point(10, 24 + 24 * i)
            captions(i).Size = New System.Drawing.Size(110, 20)
            values(i).ForeColor = System.Drawing.Color.Sienna
            values(i).Location = New System.Drawing.Point(124, 24 + 24 * i)
            values(i).Size = New System.Drawing.Size(170, 20)
            values(i).Text = "- - -"
        Next
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_Event
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(896, 444)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Name = "Frm_Event"
        Me.Text = "Frm_Event"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_1 As System.Windows.Forms.Label
    Friend WithEvents LblC_2 As System.Windows.Forms.Label
    Friend WithEvents LblC_3 As System.Windows.Forms.Label
    Friend WithEvents LblC_4 As System.Windows.Forms.Label
    Friend WithEvents LblC_5 As System.Windows.Forms.Label
    Friend WithEvents LblC_6 As System.Windows.Forms.Label
    Friend WithEvents LblV_1 As System.Windows.Forms.Label
    Friend WithEvents LblV_2 As System.Windows.Forms.Label
    Friend WithEvents LblV_3 As System.Windows.Forms.Label
    Friend WithEvents LblV_4 As System.Windows.Forms.Label
    Friend WithEvents LblV_5 As System.Windows.Forms.Label
    Friend WithEvents LblV_6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
