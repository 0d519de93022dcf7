<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCom = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRead = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuWrite = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCurve = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuPicture = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLanguage = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuChinese = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTraditional = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEnglish = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelCom = New System.Windows.Forms.Panel
        Me.LblPort = New System.Windows.Forms.Label
        Me.CmbPort = New System.Windows.Forms.ComboBox
        Me.LblBaud = New System.Windows.Forms.Label
        Me.CmbBaud = New System.Windows.Forms.ComboBox
        Me.LblParity = New System.Windows.Forms.Label
        Me.CmbParity = New System.Windows.Forms.ComboBox
        Me.LblAddr = New System.Windows.Forms.Label
        Me.NumAddr = New System.Windows.Forms.NumericUpDown
        Me.RadSerial = New System.Windows.Forms.RadioButton
        Me.RadUSB = New System.Windows.Forms.RadioButton
        Me.BtnConnect = New System.Windows.Forms.Button
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.LblTop = New System.Windows.Forms.Label
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.PanelCom.SuspendLayout()
        CType(Me.NumAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuCom, Me.MenuTools, Me.MenuLanguage})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpen, Me.MenuSave})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuOpen.Name = "MenuOpen"
        Me.MenuSave.Name = "MenuSave"
        Me.MenuCom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRead, Me.MenuWrite})
        Me.MenuCom.Name = "MenuCom"
        Me.MenuRead.Name = "MenuRead"
        Me.MenuWrite.Name = "MenuWrite"
        Me.MenuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCurve, Me.MenuPicture})
        Me.MenuTools.Name = "MenuTools"
        Me.MenuCurve.Name = "MenuCurve"
        Me.MenuPicture.Name = "MenuPicture"
        Me.MenuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuChinese, Me.MenuTraditional, Me.MenuEnglish})
        Me.MenuLanguage.Name = "MenuLanguage"
        Me.MenuChinese.Name = "MenuChinese"
        Me.MenuChinese.Text = "简体中文"
        Me.MenuTraditional.Name = "MenuTraditional"
        Me.MenuTraditional.Text = "繁體中文"
        Me.MenuEnglish.Name = "MenuEnglish"
        Me.MenuEnglish.Text = "English"
        '
        'PanelCom
        '
        Me.PanelCom.Controls.Add(Me.LblPort)
        Me.PanelCom.Controls.Add(Me.CmbPort)
        Me.PanelCom.Controls.Add(Me.LblBaud)
        Me.PanelCom.Controls.Add(Me.CmbBaud)
        Me.PanelCom.Controls.Add(Me.LblParity)
        Me.PanelCom.Controls.Add(Me.CmbParity)
        Me.PanelCom.Controls.Add(Me.LblAddr)
        Me.PanelCom.Controls.Add(Me.NumAddr)
        Me.PanelCom.Controls.Add(Me.RadSerial)
        Me.PanelCom.Controls.Add(Me.RadUSB)
        Me.PanelCom.Controls.Add(Me.BtnConnect)
        Me.PanelCom.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCom.Name = "PanelCom"
        Me.PanelCom.Size = New System.Drawing.Size(1000, 34)
        Me.LblPort.Location = New System.Drawing.Point(6, 10)
        Me.LblPort.Size = New System.Drawing.Size(50, 15)
        Me.CmbPort.Location = New System.Drawing.Point(58, 6)
        Me.CmbPort.Size = New System.Drawing.Size(190, 21)
        Me.LblBaud.Location = New System.Drawing.Point(256, 10)
        Me.LblBaud.Size = New System.Drawing.Size(55, 15)
        Me.CmbBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBaud.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.CmbBaud.Location = New System.Drawing.Point(313, 6)
        Me.CmbBaud.Size = New System.Drawing.Size(80, 21)
        Me.LblParity.Location = New System.Drawing.Point(401, 10)
        Me.LblParity.Size = New System.Drawing.Size(55, 15)
        Me.CmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbParity.Location = New System.Drawing.Point(458, 6)
        Me.CmbParity.Size = New System.Drawing.Size(70, 21)
        Me.LblAddr.Location = New System.Drawing.Point(536, 10)
        Me.LblAddr.Size = New System.Drawing.Size(55, 15)
        Me.NumAddr.Location = New System.Drawing.Point(593, 6)
        Me.NumAddr.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NumAddr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumAddr.Size = New System.Drawing.Size(55, 21)
        Me.NumAddr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RadSerial.Checked = True
        Me.RadSerial.Location = New System.Drawing.Point(660, 7)
        Me.RadSerial.Size = New System.Drawing.Size(70, 20)
        Me.RadUSB.Location = New System.Drawing.Point(732, 7)
        Me.RadUSB.Size = New System.Drawing.Size(60, 20)
        Me.RadUSB.Text = "USB"
        Me.BtnConnect.Location = New System.Drawing.Point(800, 5)
        Me.BtnConnect.Size = New System.Drawing.Size(90, 24)
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(230, 600)
        '
        'LblTop
        '
        Me.LblTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTop.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold)
        Me.LblTop.Name = "LblTop"
        Me.LblTop.Size = New System.Drawing.Size(770, 24)
        Me.LblTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.ProgressBar1)
        Me.PanelBottom.Controls.Add(Me.BtnCancel)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1000, 30)
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 5)
        Me.ProgressBar1.Maximum = 100
        Me.ProgressBar1.Size = New System.Drawing.Size(400, 20)
        Me.ProgressBar1.Visible = False
        Me.BtnCancel.Location = New System.Drawing.Point(414, 3)
        Me.BtnCancel.Size = New System.Drawing.Size(80, 24)
        Me.BtnCancel.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Frm_Main
        '
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.LblTop)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.PanelCom)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelCom.ResumeLayout(False)
        CType(Me.NumAddr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWrite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCurve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuPicture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuChinese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTraditional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEnglish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelCom As System.Windows.Forms.Panel
    Friend WithEvents LblPort As System.Windows.Forms.Label
    Friend WithEvents CmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents LblBaud As System.Windows.Forms.Label
    Friend WithEvents CmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents LblParity As System.Windows.Forms.Label
    Friend WithEvents CmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents LblAddr As System.Windows.Forms.Label
    Friend WithEvents NumAddr As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadSerial As System.Windows.Forms.RadioButton
    Friend WithEvents RadUSB As System.Windows.Forms.RadioButton
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents LblTop As System.Windows.Forms.Label
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
