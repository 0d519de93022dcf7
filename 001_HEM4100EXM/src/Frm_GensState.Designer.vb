<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_GensState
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GensState))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox_Auto = New System.Windows.Forms.PictureBox
        Me.PictureBox_Unload = New System.Windows.Forms.PictureBox
        Me.PictureBox_Load = New System.Windows.Forms.PictureBox
        Me.PictureBox_Reset = New System.Windows.Forms.PictureBox
        Me.PictureBoxBypassClose = New System.Windows.Forms.PictureBox
        Me.PictureBox_Manual = New System.Windows.Forms.PictureBox
        Me.PictureBoxBypassOpen = New System.Windows.Forms.PictureBox
        Me.PictureBoxManual = New System.Windows.Forms.PictureBox
        Me.PictureBoxReset = New System.Windows.Forms.PictureBox
        Me.PictureBoxAuto = New System.Windows.Forms.PictureBox
        Me.PictureBox_LED_Auto = New System.Windows.Forms.PictureBox
        Me.PictureBox_LED_Close = New System.Windows.Forms.PictureBox
        Me.PictureBox_LED_Open = New System.Windows.Forms.PictureBox
        Me.PictureBox_LED_Manual = New System.Windows.Forms.PictureBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.LblC_114 = New System.Windows.Forms.Label
        Me.LblC_112 = New System.Windows.Forms.Label
        Me.LblC_113 = New System.Windows.Forms.Label
        Me.LblV_114 = New System.Windows.Forms.Label
        Me.LblC_111 = New System.Windows.Forms.Label
        Me.LblV_113 = New System.Windows.Forms.Label
        Me.LblV_112 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LblC_51 = New System.Windows.Forms.Label
        Me.LblC_52 = New System.Windows.Forms.Label
        Me.LblV_52 = New System.Windows.Forms.Label
        Me.LblV_51 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.LblC_102 = New System.Windows.Forms.Label
        Me.LblV_102 = New System.Windows.Forms.Label
        Me.LblC_101 = New System.Windows.Forms.Label
        Me.LblV_101 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Btn_32 = New System.Windows.Forms.Button
        Me.Btn_22 = New System.Windows.Forms.Button
        Me.Btn_12 = New System.Windows.Forms.Button
        Me.Btn_31 = New System.Windows.Forms.Button
        Me.Btn_21 = New System.Windows.Forms.Button
        Me.Btn_11 = New System.Windows.Forms.Button
        Me.Panel_Output = New System.Windows.Forms.Panel
        Me.Pic_Output1 = New System.Windows.Forms.PictureBox
        Me.Pic_Output2 = New System.Windows.Forms.PictureBox
        Me.Pic_Output3 = New System.Windows.Forms.PictureBox
        Me.LblC_83 = New System.Windows.Forms.Label
        Me.LblC_81 = New System.Windows.Forms.Label
        Me.LblC_82 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel_Input = New System.Windows.Forms.Panel
        Me.Pic_Input1 = New System.Windows.Forms.PictureBox
        Me.Pic_Input2 = New System.Windows.Forms.PictureBox
        Me.Pic_Input3 = New System.Windows.Forms.PictureBox
        Me.Pic_Input4 = New System.Windows.Forms.PictureBox
        Me.Pic_Input5 = New System.Windows.Forms.PictureBox
        Me.LblC_45 = New System.Windows.Forms.Label
        Me.LblC_44 = New System.Windows.Forms.Label
        Me.LblC_43 = New System.Windows.Forms.Label
        Me.LblC_41 = New System.Windows.Forms.Label
        Me.LblC_42 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm4 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblV_11 = New System.Windows.Forms.Label
        Me.LblV_13 = New System.Windows.Forms.Label
        Me.LblV_12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblC_11 = New System.Windows.Forms.Label
        Me.LblC_13 = New System.Windows.Forms.Label
        Me.LblC_12 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblC_84 = New System.Windows.Forms.Label
        Me.LblC_85 = New System.Windows.Forms.Label
        Me.Pic_Output4 = New System.Windows.Forms.PictureBox
        Me.Pic_Output5 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Unload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Reset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBypassClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Manual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBypassOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxReset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_LED_Auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_LED_Close, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_LED_Open, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_LED_Manual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel_Output.SuspendLayout()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel_Input.SuspendLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = My.Resources.Resources.Green_Ulight
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox_Auto)
        Me.Panel2.Controls.Add(Me.PictureBox_Unload)
        Me.Panel2.Controls.Add(Me.PictureBox_Load)
        Me.Panel2.Controls.Add(Me.PictureBox_Reset)
        Me.Panel2.Controls.Add(Me.PictureBoxBypassClose)
        Me.Panel2.Controls.Add(Me.PictureBox_Manual)
        Me.Panel2.Controls.Add(Me.PictureBoxBypassOpen)
        Me.Panel2.Controls.Add(Me.PictureBoxManual)
        Me.Panel2.Controls.Add(Me.PictureBoxReset)
        Me.Panel2.Controls.Add(Me.PictureBoxAuto)
        Me.Panel2.Controls.Add(Me.PictureBox_LED_Auto)
        Me.Panel2.Controls.Add(Me.PictureBox_LED_Close)
        Me.Panel2.Controls.Add(Me.PictureBox_LED_Open)
        Me.Panel2.Controls.Add(Me.PictureBox_LED_Manual)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'PictureBox_Auto
        '
        Me.PictureBox_Auto.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_Auto, "PictureBox_Auto")
        Me.PictureBox_Auto.Name = "PictureBox_Auto"
        Me.PictureBox_Auto.TabStop = False
        '
        'PictureBox_Unload
        '
        Me.PictureBox_Unload.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_Unload, "PictureBox_Unload")
        Me.PictureBox_Unload.Name = "PictureBox_Unload"
        Me.PictureBox_Unload.TabStop = False
        '
        'PictureBox_Load
        '
        Me.PictureBox_Load.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_Load, "PictureBox_Load")
        Me.PictureBox_Load.Name = "PictureBox_Load"
        Me.PictureBox_Load.TabStop = False
        '
        'PictureBox_Reset
        '
        Me.PictureBox_Reset.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_Reset, "PictureBox_Reset")
        Me.PictureBox_Reset.Name = "PictureBox_Reset"
        Me.PictureBox_Reset.TabStop = False
        '
        'PictureBoxBypassClose
        '
        Me.PictureBoxBypassClose.Image = My.Resources.Resources.UnLoad
        resources.ApplyResources(Me.PictureBoxBypassClose, "PictureBoxBypassClose")
        Me.PictureBoxBypassClose.Name = "PictureBoxBypassClose"
        Me.PictureBoxBypassClose.TabStop = False
        '
        'PictureBox_Manual
        '
        Me.PictureBox_Manual.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox_Manual, "PictureBox_Manual")
        Me.PictureBox_Manual.Name = "PictureBox_Manual"
        Me.PictureBox_Manual.TabStop = False
        '
        'PictureBoxBypassOpen
        '
        Me.PictureBoxBypassOpen.Image = My.Resources.Resources.load
        resources.ApplyResources(Me.PictureBoxBypassOpen, "PictureBoxBypassOpen")
        Me.PictureBoxBypassOpen.Name = "PictureBoxBypassOpen"
        Me.PictureBoxBypassOpen.TabStop = False
        '
        'PictureBoxManual
        '
        Me.PictureBoxManual.Image = My.Resources.Resources.manual_
        resources.ApplyResources(Me.PictureBoxManual, "PictureBoxManual")
        Me.PictureBoxManual.Name = "PictureBoxManual"
        Me.PictureBoxManual.TabStop = False
        '
        'PictureBoxReset
        '
        Me.PictureBoxReset.Image = My.Resources.Resources.reset
        resources.ApplyResources(Me.PictureBoxReset, "PictureBoxReset")
        Me.PictureBoxReset.Name = "PictureBoxReset"
        Me.PictureBoxReset.TabStop = False
        '
        'PictureBoxAuto
        '
        Me.PictureBoxAuto.Image = My.Resources.Resources.auto_
        resources.ApplyResources(Me.PictureBoxAuto, "PictureBoxAuto")
        Me.PictureBoxAuto.Name = "PictureBoxAuto"
        Me.PictureBoxAuto.TabStop = False
        '
        'PictureBox_LED_Auto
        '
        Me.PictureBox_LED_Auto.Image = My.Resources.Resources.Led_Q_gray
        resources.ApplyResources(Me.PictureBox_LED_Auto, "PictureBox_LED_Auto")
        Me.PictureBox_LED_Auto.Name = "PictureBox_LED_Auto"
        Me.PictureBox_LED_Auto.TabStop = False
        '
        'PictureBox_LED_Close
        '
        Me.PictureBox_LED_Close.Image = My.Resources.Resources.Led_Q_gray
        resources.ApplyResources(Me.PictureBox_LED_Close, "PictureBox_LED_Close")
        Me.PictureBox_LED_Close.Name = "PictureBox_LED_Close"
        Me.PictureBox_LED_Close.TabStop = False
        '
        'PictureBox_LED_Open
        '
        Me.PictureBox_LED_Open.Image = My.Resources.Resources.Led_Q_gray
        resources.ApplyResources(Me.PictureBox_LED_Open, "PictureBox_LED_Open")
        Me.PictureBox_LED_Open.Name = "PictureBox_LED_Open"
        Me.PictureBox_LED_Open.TabStop = False
        '
        'PictureBox_LED_Manual
        '
        Me.PictureBox_LED_Manual.Image = My.Resources.Resources.Led_Q_gray
        resources.ApplyResources(Me.PictureBox_LED_Manual, "PictureBox_LED_Manual")
        Me.PictureBox_LED_Manual.Name = "PictureBox_LED_Manual"
        Me.PictureBox_LED_Manual.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LblC_114)
        Me.GroupBox11.Controls.Add(Me.LblC_112)
        Me.GroupBox11.Controls.Add(Me.LblC_113)
        Me.GroupBox11.Controls.Add(Me.LblV_114)
        Me.GroupBox11.Controls.Add(Me.LblC_111)
        Me.GroupBox11.Controls.Add(Me.LblV_113)
        Me.GroupBox11.Controls.Add(Me.LblV_112)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'LblC_114
        '
        resources.ApplyResources(Me.LblC_114, "LblC_114")
        Me.LblC_114.ForeColor = System.Drawing.Color.Black
        Me.LblC_114.Name = "LblC_114"
        '
        'LblC_112
        '
        resources.ApplyResources(Me.LblC_112, "LblC_112")
        Me.LblC_112.ForeColor = System.Drawing.Color.Black
        Me.LblC_112.Name = "LblC_112"
        '
        'LblC_113
        '
        resources.ApplyResources(Me.LblC_113, "LblC_113")
        Me.LblC_113.ForeColor = System.Drawing.Color.Black
        Me.LblC_113.Name = "LblC_113"
        '
        'LblV_114
        '
        resources.ApplyResources(Me.LblV_114, "LblV_114")
        Me.LblV_114.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_114.Name = "LblV_114"
        '
        'LblC_111
        '
        resources.ApplyResources(Me.LblC_111, "LblC_111")
        Me.LblC_111.ForeColor = System.Drawing.Color.Black
        Me.LblC_111.Name = "LblC_111"
        '
        'LblV_113
        '
        resources.ApplyResources(Me.LblV_113, "LblV_113")
        Me.LblV_113.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_113.Name = "LblV_113"
        '
        'LblV_112
        '
        resources.ApplyResources(Me.LblV_112, "LblV_112")
        Me.LblV_112.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_112.Name = "LblV_112"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblC_51)
        Me.GroupBox5.Controls.Add(Me.LblC_52)
        Me.GroupBox5.Controls.Add(Me.LblV_52)
        Me.GroupBox5.Controls.Add(Me.LblV_51)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'LblC_51
        '
        resources.ApplyResources(Me.LblC_51, "LblC_51")
        Me.LblC_51.ForeColor = System.Drawing.Color.Black
        Me.LblC_51.Name = "LblC_51"
        '
        'LblC_52
        '
        resources.ApplyResources(Me.LblC_52, "LblC_52")
        Me.LblC_52.ForeColor = System.Drawing.Color.Black
        Me.LblC_52.Name = "LblC_52"
        '
        'LblV_52
        '
        resources.ApplyResources(Me.LblV_52, "LblV_52")
        Me.LblV_52.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_52.Name = "LblV_52"
        '
        'LblV_51
        '
        resources.ApplyResources(Me.LblV_51, "LblV_51")
        Me.LblV_51.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_51.Name = "LblV_51"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LblC_102)
        Me.GroupBox10.Controls.Add(Me.LblV_102)
        Me.GroupBox10.Controls.Add(Me.LblC_101)
        Me.GroupBox10.Controls.Add(Me.LblV_101)
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'LblC_102
        '
        resources.ApplyResources(Me.LblC_102, "LblC_102")
        Me.LblC_102.ForeColor = System.Drawing.Color.Black
        Me.LblC_102.Name = "LblC_102"
        '
        'LblV_102
        '
        resources.ApplyResources(Me.LblV_102, "LblV_102")
        Me.LblV_102.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_102.Name = "LblV_102"
        '
        'LblC_101
        '
        resources.ApplyResources(Me.LblC_101, "LblC_101")
        Me.LblC_101.ForeColor = System.Drawing.Color.Black
        Me.LblC_101.Name = "LblC_101"
        '
        'LblV_101
        '
        resources.ApplyResources(Me.LblV_101, "LblV_101")
        Me.LblV_101.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_101.Name = "LblV_101"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Btn_32)
        Me.GroupBox8.Controls.Add(Me.Btn_22)
        Me.GroupBox8.Controls.Add(Me.Btn_12)
        Me.GroupBox8.Controls.Add(Me.Btn_31)
        Me.GroupBox8.Controls.Add(Me.Btn_21)
        Me.GroupBox8.Controls.Add(Me.Btn_11)
        Me.GroupBox8.Controls.Add(Me.Panel_Output)
        Me.GroupBox8.Controls.Add(Me.LblC_85)
        Me.GroupBox8.Controls.Add(Me.LblC_84)
        Me.GroupBox8.Controls.Add(Me.LblC_83)
        Me.GroupBox8.Controls.Add(Me.LblC_81)
        Me.GroupBox8.Controls.Add(Me.LblC_82)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Btn_32
        '
        resources.ApplyResources(Me.Btn_32, "Btn_32")
        Me.Btn_32.ForeColor = System.Drawing.Color.Black
        Me.Btn_32.Name = "Btn_32"
        Me.Btn_32.UseVisualStyleBackColor = True
        '
        'Btn_22
        '
        resources.ApplyResources(Me.Btn_22, "Btn_22")
        Me.Btn_22.ForeColor = System.Drawing.Color.Black
        Me.Btn_22.Name = "Btn_22"
        Me.Btn_22.UseVisualStyleBackColor = True
        '
        'Btn_12
        '
        resources.ApplyResources(Me.Btn_12, "Btn_12")
        Me.Btn_12.ForeColor = System.Drawing.Color.Black
        Me.Btn_12.Name = "Btn_12"
        Me.Btn_12.UseVisualStyleBackColor = True
        '
        'Btn_31
        '
        resources.ApplyResources(Me.Btn_31, "Btn_31")
        Me.Btn_31.ForeColor = System.Drawing.Color.Black
        Me.Btn_31.Name = "Btn_31"
        Me.Btn_31.UseVisualStyleBackColor = True
        '
        'Btn_21
        '
        resources.ApplyResources(Me.Btn_21, "Btn_21")
        Me.Btn_21.ForeColor = System.Drawing.Color.Black
        Me.Btn_21.Name = "Btn_21"
        Me.Btn_21.UseVisualStyleBackColor = True
        '
        'Btn_11
        '
        resources.ApplyResources(Me.Btn_11, "Btn_11")
        Me.Btn_11.ForeColor = System.Drawing.Color.Black
        Me.Btn_11.Name = "Btn_11"
        Me.Btn_11.UseVisualStyleBackColor = True
        '
        'Panel_Output
        '
        Me.Panel_Output.Controls.Add(Me.Pic_Output1)
        Me.Panel_Output.Controls.Add(Me.Pic_Output2)
        Me.Panel_Output.Controls.Add(Me.Pic_Output5)
        Me.Panel_Output.Controls.Add(Me.Pic_Output4)
        Me.Panel_Output.Controls.Add(Me.Pic_Output3)
        resources.ApplyResources(Me.Panel_Output, "Panel_Output")
        Me.Panel_Output.Name = "Panel_Output"
        '
        'Pic_Output1
        '
        Me.Pic_Output1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output1, "Pic_Output1")
        Me.Pic_Output1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output1.Image = My.Resources.Resources.Green_Ulight
        Me.Pic_Output1.Name = "Pic_Output1"
        Me.Pic_Output1.TabStop = False
        '
        'Pic_Output2
        '
        Me.Pic_Output2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output2, "Pic_Output2")
        Me.Pic_Output2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output2.Image = My.Resources.Resources.Green_Ulight
        Me.Pic_Output2.Name = "Pic_Output2"
        Me.Pic_Output2.TabStop = False
        '
        'Pic_Output3
        '
        Me.Pic_Output3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output3, "Pic_Output3")
        Me.Pic_Output3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output3.Image = My.Resources.Resources.Green_Ulight
        Me.Pic_Output3.Name = "Pic_Output3"
        Me.Pic_Output3.TabStop = False
        '
        'LblC_83
        '
        resources.ApplyResources(Me.LblC_83, "LblC_83")
        Me.LblC_83.ForeColor = System.Drawing.Color.Black
        Me.LblC_83.Name = "LblC_83"
        '
        'LblC_81
        '
        resources.ApplyResources(Me.LblC_81, "LblC_81")
        Me.LblC_81.ForeColor = System.Drawing.Color.Black
        Me.LblC_81.Name = "LblC_81"
        '
        'LblC_82
        '
        resources.ApplyResources(Me.LblC_82, "LblC_82")
        Me.LblC_82.ForeColor = System.Drawing.Color.Black
        Me.LblC_82.Name = "LblC_82"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel_Input)
        Me.GroupBox4.Controls.Add(Me.LblC_45)
        Me.GroupBox4.Controls.Add(Me.LblC_44)
        Me.GroupBox4.Controls.Add(Me.LblC_43)
        Me.GroupBox4.Controls.Add(Me.LblC_41)
        Me.GroupBox4.Controls.Add(Me.LblC_42)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Panel_Input
        '
        Me.Panel_Input.Controls.Add(Me.Pic_Input1)
        Me.Panel_Input.Controls.Add(Me.Pic_Input2)
        Me.Panel_Input.Controls.Add(Me.Pic_Input3)
        Me.Panel_Input.Controls.Add(Me.Pic_Input4)
        Me.Panel_Input.Controls.Add(Me.Pic_Input5)
        resources.ApplyResources(Me.Panel_Input, "Panel_Input")
        Me.Panel_Input.Name = "Panel_Input"
        '
        'Pic_Input1
        '
        Me.Pic_Input1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Input1, "Pic_Input1")
        Me.Pic_Input1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Input1.Image = My.Resources.Resources.开关_断
        Me.Pic_Input1.Name = "Pic_Input1"
        Me.Pic_Input1.TabStop = False
        '
        'Pic_Input2
        '
        Me.Pic_Input2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Input2, "Pic_Input2")
        Me.Pic_Input2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Input2.Name = "Pic_Input2"
        Me.Pic_Input2.TabStop = False
        '
        'Pic_Input3
        '
        Me.Pic_Input3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Input3, "Pic_Input3")
        Me.Pic_Input3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Input3.Name = "Pic_Input3"
        Me.Pic_Input3.TabStop = False
        '
        'Pic_Input4
        '
        Me.Pic_Input4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Input4, "Pic_Input4")
        Me.Pic_Input4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Input4.Name = "Pic_Input4"
        Me.Pic_Input4.TabStop = False
        '
        'Pic_Input5
        '
        Me.Pic_Input5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Input5, "Pic_Input5")
        Me.Pic_Input5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Input5.Name = "Pic_Input5"
        Me.Pic_Input5.TabStop = False
        '
        'LblC_45
        '
        resources.ApplyResources(Me.LblC_45, "LblC_45")
        Me.LblC_45.ForeColor = System.Drawing.Color.Black
        Me.LblC_45.Name = "LblC_45"
        '
        'LblC_44
        '
        resources.ApplyResources(Me.LblC_44, "LblC_44")
        Me.LblC_44.ForeColor = System.Drawing.Color.Black
        Me.LblC_44.Name = "LblC_44"
        '
        'LblC_43
        '
        resources.ApplyResources(Me.LblC_43, "LblC_43")
        Me.LblC_43.ForeColor = System.Drawing.Color.Black
        Me.LblC_43.Name = "LblC_43"
        '
        'LblC_41
        '
        resources.ApplyResources(Me.LblC_41, "LblC_41")
        Me.LblC_41.ForeColor = System.Drawing.Color.Black
        Me.LblC_41.Name = "LblC_41"
        '
        'LblC_42
        '
        resources.ApplyResources(Me.LblC_42, "LblC_42")
        Me.LblC_42.ForeColor = System.Drawing.Color.Black
        Me.LblC_42.Name = "LblC_42"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ListBox1)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm4)
        Me.GroupBox15.Controls.Add(Me.ListBox4)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm1)
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'ListBox1
        '
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        '
        'Lbl_Alarm4
        '
        Me.Lbl_Alarm4.BackColor = System.Drawing.Color.Yellow
        Me.Lbl_Alarm4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Lbl_Alarm4, "Lbl_Alarm4")
        Me.Lbl_Alarm4.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Alarm4.Name = "Lbl_Alarm4"
        '
        'ListBox4
        '
        resources.ApplyResources(Me.ListBox4, "ListBox4")
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Name = "ListBox4"
        '
        'Lbl_Alarm1
        '
        Me.Lbl_Alarm1.BackColor = System.Drawing.Color.Red
        Me.Lbl_Alarm1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Lbl_Alarm1, "Lbl_Alarm1")
        Me.Lbl_Alarm1.ForeColor = System.Drawing.Color.White
        Me.Lbl_Alarm1.Name = "Lbl_Alarm1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LblV_11)
        Me.GroupBox1.Controls.Add(Me.LblV_13)
        Me.GroupBox1.Controls.Add(Me.LblV_12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LblC_11)
        Me.GroupBox1.Controls.Add(Me.LblC_13)
        Me.GroupBox1.Controls.Add(Me.LblC_12)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Sienna
        Me.Label12.Name = "Label12"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Sienna
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Sienna
        Me.Label4.Name = "Label4"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Sienna
        Me.Label11.Name = "Label11"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Sienna
        Me.Label7.Name = "Label7"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Sienna
        Me.Label2.Name = "Label2"
        '
        'LblV_11
        '
        resources.ApplyResources(Me.LblV_11, "LblV_11")
        Me.LblV_11.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_11.Name = "LblV_11"
        '
        'LblV_13
        '
        resources.ApplyResources(Me.LblV_13, "LblV_13")
        Me.LblV_13.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_13.Name = "LblV_13"
        '
        'LblV_12
        '
        resources.ApplyResources(Me.LblV_12, "LblV_12")
        Me.LblV_12.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_12.Name = "LblV_12"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'LblC_11
        '
        resources.ApplyResources(Me.LblC_11, "LblC_11")
        Me.LblC_11.ForeColor = System.Drawing.Color.Black
        Me.LblC_11.Name = "LblC_11"
        '
        'LblC_13
        '
        resources.ApplyResources(Me.LblC_13, "LblC_13")
        Me.LblC_13.ForeColor = System.Drawing.Color.Black
        Me.LblC_13.Name = "LblC_13"
        '
        'LblC_12
        '
        resources.ApplyResources(Me.LblC_12, "LblC_12")
        Me.LblC_12.ForeColor = System.Drawing.Color.Black
        Me.LblC_12.Name = "LblC_12"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'LblC_84
        '
        resources.ApplyResources(Me.LblC_84, "LblC_84")
        Me.LblC_84.ForeColor = System.Drawing.Color.Black
        Me.LblC_84.Name = "LblC_84"
        '
        'LblC_85
        '
        resources.ApplyResources(Me.LblC_85, "LblC_85")
        Me.LblC_85.ForeColor = System.Drawing.Color.Black
        Me.LblC_85.Name = "LblC_85"
        '
        'Pic_Output4
        '
        Me.Pic_Output4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output4, "Pic_Output4")
        Me.Pic_Output4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output4.Image = My.Resources.Resources.Green_Ulight
        Me.Pic_Output4.Name = "Pic_Output4"
        Me.Pic_Output4.TabStop = False
        '
        'Pic_Output5
        '
        Me.Pic_Output5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output5, "Pic_Output5")
        Me.Pic_Output5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output5.Image = My.Resources.Resources.Green_Ulight
        Me.Pic_Output5.Name = "Pic_Output5"
        Me.Pic_Output5.TabStop = False
        '
        'Frm_GensState
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_GensState"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Unload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Reset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBypassClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Manual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBypassOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxReset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_LED_Auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_LED_Close, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_LED_Open, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_LED_Manual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel_Output.ResumeLayout(False)
        Me.Panel_Output.PerformLayout()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel_Input.ResumeLayout(False)
        Me.Panel_Input.PerformLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblV_11 As System.Windows.Forms.Label
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm4 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel_Input As System.Windows.Forms.Panel
    Friend WithEvents Pic_Input1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input5 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_45 As System.Windows.Forms.Label
    Friend WithEvents LblC_44 As System.Windows.Forms.Label
    Friend WithEvents LblC_43 As System.Windows.Forms.Label
    Friend WithEvents LblC_41 As System.Windows.Forms.Label
    Friend WithEvents LblC_42 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_32 As System.Windows.Forms.Button
    Friend WithEvents Btn_22 As System.Windows.Forms.Button
    Friend WithEvents Btn_12 As System.Windows.Forms.Button
    Friend WithEvents Btn_31 As System.Windows.Forms.Button
    Friend WithEvents Btn_21 As System.Windows.Forms.Button
    Friend WithEvents Btn_11 As System.Windows.Forms.Button
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents Pic_Output1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output3 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_83 As System.Windows.Forms.Label
    Friend WithEvents LblC_81 As System.Windows.Forms.Label
    Friend WithEvents LblC_82 As System.Windows.Forms.Label
    Friend WithEvents LblC_52 As System.Windows.Forms.Label
    Friend WithEvents LblV_51 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_102 As System.Windows.Forms.Label
    Friend WithEvents LblV_102 As System.Windows.Forms.Label
    Friend WithEvents LblC_101 As System.Windows.Forms.Label
    Friend WithEvents LblV_101 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxAuto As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxReset As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBypassOpen As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxManual As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Auto As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Reset As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Load As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Manual As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox_Unload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBypassClose As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_LED_Manual As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LblV_13 As System.Windows.Forms.Label
    Friend WithEvents LblV_12 As System.Windows.Forms.Label
    Friend WithEvents LblC_13 As System.Windows.Forms.Label
    Friend WithEvents LblC_12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox_LED_Auto As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_LED_Close As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_LED_Open As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_51 As System.Windows.Forms.Label
    Friend WithEvents LblV_52 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_114 As System.Windows.Forms.Label
    Friend WithEvents LblC_112 As System.Windows.Forms.Label
    Friend WithEvents LblC_113 As System.Windows.Forms.Label
    Friend WithEvents LblV_114 As System.Windows.Forms.Label
    Friend WithEvents LblC_111 As System.Windows.Forms.Label
    Friend WithEvents LblV_113 As System.Windows.Forms.Label
    Friend WithEvents LblV_112 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblC_85 As System.Windows.Forms.Label
    Friend WithEvents LblC_84 As System.Windows.Forms.Label
    Friend WithEvents Pic_Output5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output4 As System.Windows.Forms.PictureBox
End Class
