Partial Class Frm_GensState
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_GensState))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.LblC_112 = New System.Windows.Forms.Label()
        Me.LblC_111 = New System.Windows.Forms.Label()
        Me.LblV_112 = New System.Windows.Forms.Label()
        Me.LblV_111 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblC_53 = New System.Windows.Forms.Label()
        Me.LblC_51 = New System.Windows.Forms.Label()
        Me.LblC_52 = New System.Windows.Forms.Label()
        Me.LblV_53 = New System.Windows.Forms.Label()
        Me.LblV_51 = New System.Windows.Forms.Label()
        Me.LblV_52 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.LblC_102 = New System.Windows.Forms.Label()
        Me.LblV_102 = New System.Windows.Forms.Label()
        Me.LblC_101 = New System.Windows.Forms.Label()
        Me.LblV_101 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Btn_62 = New System.Windows.Forms.Button()
        Me.Btn_52 = New System.Windows.Forms.Button()
        Me.Btn_42 = New System.Windows.Forms.Button()
        Me.Btn_32 = New System.Windows.Forms.Button()
        Me.Btn_22 = New System.Windows.Forms.Button()
        Me.LblC_Start = New System.Windows.Forms.Label()
        Me.Btn_12 = New System.Windows.Forms.Button()
        Me.Btn_61 = New System.Windows.Forms.Button()
        Me.Pic_Start = New System.Windows.Forms.PictureBox()
        Me.Btn_51 = New System.Windows.Forms.Button()
        Me.Btn_41 = New System.Windows.Forms.Button()
        Me.Btn_31 = New System.Windows.Forms.Button()
        Me.Btn_21 = New System.Windows.Forms.Button()
        Me.Btn_11 = New System.Windows.Forms.Button()
        Me.Panel_Output = New System.Windows.Forms.Panel()
        Me.Pic_Output1 = New System.Windows.Forms.PictureBox()
        Me.Pic_Output2 = New System.Windows.Forms.PictureBox()
        Me.Pic_Output3 = New System.Windows.Forms.PictureBox()
        Me.Pic_Output4 = New System.Windows.Forms.PictureBox()
        Me.Pic_Output5 = New System.Windows.Forms.PictureBox()
        Me.Pic_Output6 = New System.Windows.Forms.PictureBox()
        Me.LblC_86 = New System.Windows.Forms.Label()
        Me.LblC_85 = New System.Windows.Forms.Label()
        Me.LblC_84 = New System.Windows.Forms.Label()
        Me.LblC_83 = New System.Windows.Forms.Label()
        Me.LblC_81 = New System.Windows.Forms.Label()
        Me.LblC_82 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Pic_Stop = New System.Windows.Forms.PictureBox()
        Me.Panel_Input = New System.Windows.Forms.Panel()
        Me.Pic_Input1 = New System.Windows.Forms.PictureBox()
        Me.Pic_Input2 = New System.Windows.Forms.PictureBox()
        Me.Pic_Input3 = New System.Windows.Forms.PictureBox()
        Me.Pic_Input4 = New System.Windows.Forms.PictureBox()
        Me.Pic_Input5 = New System.Windows.Forms.PictureBox()
        Me.LblC_45 = New System.Windows.Forms.Label()
        Me.LblC_44 = New System.Windows.Forms.Label()
        Me.LblC_43 = New System.Windows.Forms.Label()
        Me.LblC_41 = New System.Windows.Forms.Label()
        Me.LblC_42 = New System.Windows.Forms.Label()
        Me.LblC_411 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Lbl_Alarm4 = New System.Windows.Forms.Label()
        Me.Lbl_Alarm5 = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Lbl_Alarm1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblV_36 = New System.Windows.Forms.Label()
        Me.LblV_35 = New System.Windows.Forms.Label()
        Me.LblV_34 = New System.Windows.Forms.Label()
        Me.LblV_32 = New System.Windows.Forms.Label()
        Me.LblV_33 = New System.Windows.Forms.Label()
        Me.LblV_37 = New System.Windows.Forms.Label()
        Me.LblV_312 = New System.Windows.Forms.Label()
        Me.LblV_313 = New System.Windows.Forms.Label()
        Me.LblV_311 = New System.Windows.Forms.Label()
        Me.LblV_310 = New System.Windows.Forms.Label()
        Me.LblV_31 = New System.Windows.Forms.Label()
        Me.LblV_38 = New System.Windows.Forms.Label()
        Me.LblV_39 = New System.Windows.Forms.Label()
        Me.LblC_38 = New System.Windows.Forms.Label()
        Me.LblC_31 = New System.Windows.Forms.Label()
        Me.LblC_33 = New System.Windows.Forms.Label()
        Me.LblC_37 = New System.Windows.Forms.Label()
        Me.LblC_312 = New System.Windows.Forms.Label()
        Me.LblC_313 = New System.Windows.Forms.Label()
        Me.LblC_311 = New System.Windows.Forms.Label()
        Me.LblC_310 = New System.Windows.Forms.Label()
        Me.LblC_32 = New System.Windows.Forms.Label()
        Me.LblC_39 = New System.Windows.Forms.Label()
        Me.LblC_34 = New System.Windows.Forms.Label()
        Me.LblC_36 = New System.Windows.Forms.Label()
        Me.LblC_35 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelLblC_20 = New System.Windows.Forms.Panel()
        Me.LblC_20 = New System.Windows.Forms.Label()
        Me.LblV_20 = New System.Windows.Forms.Label()
        Me.PanelLblC_21 = New System.Windows.Forms.Panel()
        Me.LblC_21 = New System.Windows.Forms.Label()
        Me.LblV_21 = New System.Windows.Forms.Label()
        Me.PanelLblC_22 = New System.Windows.Forms.Panel()
        Me.LblC_22 = New System.Windows.Forms.Label()
        Me.LblV_22 = New System.Windows.Forms.Label()
        Me.PanelLblC_23 = New System.Windows.Forms.Panel()
        Me.LblC_23 = New System.Windows.Forms.Label()
        Me.LblV_23 = New System.Windows.Forms.Label()
        Me.PanelLblC_24 = New System.Windows.Forms.Panel()
        Me.LblC_24 = New System.Windows.Forms.Label()
        Me.LblV_24 = New System.Windows.Forms.Label()
        Me.PanelLblC_25 = New System.Windows.Forms.Panel()
        Me.LblC_25 = New System.Windows.Forms.Label()
        Me.LblV_25 = New System.Windows.Forms.Label()
        Me.PanelLblC_26 = New System.Windows.Forms.Panel()
        Me.LblC_26 = New System.Windows.Forms.Label()
        Me.LblV_26 = New System.Windows.Forms.Label()
        Me.PanelLblC_27 = New System.Windows.Forms.Panel()
        Me.LblV_27 = New System.Windows.Forms.Label()
        Me.LblC_27 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.LblC_1203 = New System.Windows.Forms.Label()
        Me.LblV_1210 = New System.Windows.Forms.Label()
        Me.LblV_1209 = New System.Windows.Forms.Label()
        Me.LblV_1208 = New System.Windows.Forms.Label()
        Me.LblV_1207 = New System.Windows.Forms.Label()
        Me.LblV_1206 = New System.Windows.Forms.Label()
        Me.LblV_1205 = New System.Windows.Forms.Label()
        Me.LblV_1204 = New System.Windows.Forms.Label()
        Me.LblV_1201 = New System.Windows.Forms.Label()
        Me.LblC_1202 = New System.Windows.Forms.Label()
        Me.LblC_1210 = New System.Windows.Forms.Label()
        Me.LblC_1209 = New System.Windows.Forms.Label()
        Me.LblC_1208 = New System.Windows.Forms.Label()
        Me.LblC_1207 = New System.Windows.Forms.Label()
        Me.LblC_1206 = New System.Windows.Forms.Label()
        Me.LblC_1205 = New System.Windows.Forms.Label()
        Me.LblC_1204 = New System.Windows.Forms.Label()
        Me.LblC_1201 = New System.Windows.Forms.Label()
        Me.LblV_1202 = New System.Windows.Forms.Label()
        Me.LblV_1203 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblV_13 = New System.Windows.Forms.Label()
        Me.LblV_11 = New System.Windows.Forms.Label()
        Me.LblC_12 = New System.Windows.Forms.Label()
        Me.LblC_13 = New System.Windows.Forms.Label()
        Me.LblC_11 = New System.Windows.Forms.Label()
        Me.LblV_12 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Output.SuspendLayout()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Input.SuspendLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelLblC_20.SuspendLayout()
        Me.PanelLblC_21.SuspendLayout()
        Me.PanelLblC_22.SuspendLayout()
        Me.PanelLblC_23.SuspendLayout()
        Me.PanelLblC_24.SuspendLayout()
        Me.PanelLblC_25.SuspendLayout()
        Me.PanelLblC_26.SuspendLayout()
        Me.PanelLblC_27.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox10)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox14)
        Me.Panel2.Controls.Add(Me.PictureBox13)
        Me.Panel2.Controls.Add(Me.PictureBox12)
        Me.Panel2.Controls.Add(Me.PictureBox11)
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox14, "PictureBox14")
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox13, "PictureBox13")
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox11, "PictureBox11")
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Led_Q_gray
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.maint
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.reset
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.load
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.HEM4100EX_Reserved.My.Resources.Resources._stop1
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.open
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LblC_112)
        Me.GroupBox11.Controls.Add(Me.LblC_111)
        Me.GroupBox11.Controls.Add(Me.LblV_112)
        Me.GroupBox11.Controls.Add(Me.LblV_111)
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'LblC_112
        '
        resources.ApplyResources(Me.LblC_112, "LblC_112")
        Me.LblC_112.ForeColor = System.Drawing.Color.Black
        Me.LblC_112.Name = "LblC_112"
        '
        'LblC_111
        '
        resources.ApplyResources(Me.LblC_111, "LblC_111")
        Me.LblC_111.ForeColor = System.Drawing.Color.Black
        Me.LblC_111.Name = "LblC_111"
        '
        'LblV_112
        '
        resources.ApplyResources(Me.LblV_112, "LblV_112")
        Me.LblV_112.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_112.Name = "LblV_112"
        '
        'LblV_111
        '
        resources.ApplyResources(Me.LblV_111, "LblV_111")
        Me.LblV_111.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_111.Name = "LblV_111"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblC_53)
        Me.GroupBox5.Controls.Add(Me.LblC_51)
        Me.GroupBox5.Controls.Add(Me.LblC_52)
        Me.GroupBox5.Controls.Add(Me.LblV_53)
        Me.GroupBox5.Controls.Add(Me.LblV_51)
        Me.GroupBox5.Controls.Add(Me.LblV_52)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'LblC_53
        '
        resources.ApplyResources(Me.LblC_53, "LblC_53")
        Me.LblC_53.ForeColor = System.Drawing.Color.Black
        Me.LblC_53.Name = "LblC_53"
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
        'LblV_53
        '
        resources.ApplyResources(Me.LblV_53, "LblV_53")
        Me.LblV_53.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_53.Name = "LblV_53"
        '
        'LblV_51
        '
        resources.ApplyResources(Me.LblV_51, "LblV_51")
        Me.LblV_51.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_51.Name = "LblV_51"
        '
        'LblV_52
        '
        resources.ApplyResources(Me.LblV_52, "LblV_52")
        Me.LblV_52.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_52.Name = "LblV_52"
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
        Me.GroupBox8.Controls.Add(Me.Btn_62)
        Me.GroupBox8.Controls.Add(Me.Btn_52)
        Me.GroupBox8.Controls.Add(Me.Btn_42)
        Me.GroupBox8.Controls.Add(Me.Btn_32)
        Me.GroupBox8.Controls.Add(Me.Btn_22)
        Me.GroupBox8.Controls.Add(Me.LblC_Start)
        Me.GroupBox8.Controls.Add(Me.Btn_12)
        Me.GroupBox8.Controls.Add(Me.Btn_61)
        Me.GroupBox8.Controls.Add(Me.Pic_Start)
        Me.GroupBox8.Controls.Add(Me.Btn_51)
        Me.GroupBox8.Controls.Add(Me.Btn_41)
        Me.GroupBox8.Controls.Add(Me.Btn_31)
        Me.GroupBox8.Controls.Add(Me.Btn_21)
        Me.GroupBox8.Controls.Add(Me.Btn_11)
        Me.GroupBox8.Controls.Add(Me.Panel_Output)
        Me.GroupBox8.Controls.Add(Me.LblC_86)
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
        'Btn_62
        '
        resources.ApplyResources(Me.Btn_62, "Btn_62")
        Me.Btn_62.ForeColor = System.Drawing.Color.Black
        Me.Btn_62.Name = "Btn_62"
        Me.Btn_62.UseVisualStyleBackColor = True
        '
        'Btn_52
        '
        resources.ApplyResources(Me.Btn_52, "Btn_52")
        Me.Btn_52.ForeColor = System.Drawing.Color.Black
        Me.Btn_52.Name = "Btn_52"
        Me.Btn_52.UseVisualStyleBackColor = True
        '
        'Btn_42
        '
        resources.ApplyResources(Me.Btn_42, "Btn_42")
        Me.Btn_42.ForeColor = System.Drawing.Color.Black
        Me.Btn_42.Name = "Btn_42"
        Me.Btn_42.UseVisualStyleBackColor = True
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
        'LblC_Start
        '
        resources.ApplyResources(Me.LblC_Start, "LblC_Start")
        Me.LblC_Start.ForeColor = System.Drawing.Color.Black
        Me.LblC_Start.Name = "LblC_Start"
        '
        'Btn_12
        '
        resources.ApplyResources(Me.Btn_12, "Btn_12")
        Me.Btn_12.ForeColor = System.Drawing.Color.Black
        Me.Btn_12.Name = "Btn_12"
        Me.Btn_12.UseVisualStyleBackColor = True
        '
        'Btn_61
        '
        resources.ApplyResources(Me.Btn_61, "Btn_61")
        Me.Btn_61.ForeColor = System.Drawing.Color.Black
        Me.Btn_61.Name = "Btn_61"
        Me.Btn_61.UseVisualStyleBackColor = True
        '
        'Pic_Start
        '
        Me.Pic_Start.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Start, "Pic_Start")
        Me.Pic_Start.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Start.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Start.Name = "Pic_Start"
        Me.Pic_Start.TabStop = False
        '
        'Btn_51
        '
        resources.ApplyResources(Me.Btn_51, "Btn_51")
        Me.Btn_51.ForeColor = System.Drawing.Color.Black
        Me.Btn_51.Name = "Btn_51"
        Me.Btn_51.UseVisualStyleBackColor = True
        '
        'Btn_41
        '
        resources.ApplyResources(Me.Btn_41, "Btn_41")
        Me.Btn_41.ForeColor = System.Drawing.Color.Black
        Me.Btn_41.Name = "Btn_41"
        Me.Btn_41.UseVisualStyleBackColor = True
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
        Me.Panel_Output.Controls.Add(Me.Pic_Output3)
        Me.Panel_Output.Controls.Add(Me.Pic_Output4)
        Me.Panel_Output.Controls.Add(Me.Pic_Output5)
        Me.Panel_Output.Controls.Add(Me.Pic_Output6)
        resources.ApplyResources(Me.Panel_Output, "Panel_Output")
        Me.Panel_Output.Name = "Panel_Output"
        '
        'Pic_Output1
        '
        Me.Pic_Output1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output1, "Pic_Output1")
        Me.Pic_Output1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output1.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output1.Name = "Pic_Output1"
        Me.Pic_Output1.TabStop = False
        '
        'Pic_Output2
        '
        Me.Pic_Output2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output2, "Pic_Output2")
        Me.Pic_Output2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output2.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output2.Name = "Pic_Output2"
        Me.Pic_Output2.TabStop = False
        '
        'Pic_Output3
        '
        Me.Pic_Output3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output3, "Pic_Output3")
        Me.Pic_Output3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output3.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output3.Name = "Pic_Output3"
        Me.Pic_Output3.TabStop = False
        '
        'Pic_Output4
        '
        Me.Pic_Output4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output4, "Pic_Output4")
        Me.Pic_Output4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output4.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output4.Name = "Pic_Output4"
        Me.Pic_Output4.TabStop = False
        '
        'Pic_Output5
        '
        Me.Pic_Output5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output5, "Pic_Output5")
        Me.Pic_Output5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output5.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output5.Name = "Pic_Output5"
        Me.Pic_Output5.TabStop = False
        '
        'Pic_Output6
        '
        Me.Pic_Output6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Output6, "Pic_Output6")
        Me.Pic_Output6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Output6.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.Green_Ulight
        Me.Pic_Output6.Name = "Pic_Output6"
        Me.Pic_Output6.TabStop = False
        '
        'LblC_86
        '
        resources.ApplyResources(Me.LblC_86, "LblC_86")
        Me.LblC_86.ForeColor = System.Drawing.Color.Black
        Me.LblC_86.Name = "LblC_86"
        '
        'LblC_85
        '
        resources.ApplyResources(Me.LblC_85, "LblC_85")
        Me.LblC_85.ForeColor = System.Drawing.Color.Black
        Me.LblC_85.Name = "LblC_85"
        '
        'LblC_84
        '
        resources.ApplyResources(Me.LblC_84, "LblC_84")
        Me.LblC_84.ForeColor = System.Drawing.Color.Black
        Me.LblC_84.Name = "LblC_84"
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
        Me.GroupBox4.Controls.Add(Me.Pic_Stop)
        Me.GroupBox4.Controls.Add(Me.Panel_Input)
        Me.GroupBox4.Controls.Add(Me.LblC_45)
        Me.GroupBox4.Controls.Add(Me.LblC_44)
        Me.GroupBox4.Controls.Add(Me.LblC_43)
        Me.GroupBox4.Controls.Add(Me.LblC_41)
        Me.GroupBox4.Controls.Add(Me.LblC_42)
        Me.GroupBox4.Controls.Add(Me.LblC_411)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Pic_Stop
        '
        Me.Pic_Stop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Pic_Stop, "Pic_Stop")
        Me.Pic_Stop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_Stop.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.急停_断
        Me.Pic_Stop.Name = "Pic_Stop"
        Me.Pic_Stop.TabStop = False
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
        Me.Pic_Input1.Image = Global.HEM4100EX_Reserved.My.Resources.Resources.开关_断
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
        'LblC_411
        '
        resources.ApplyResources(Me.LblC_411, "LblC_411")
        Me.LblC_411.ForeColor = System.Drawing.Color.Black
        Me.LblC_411.Name = "LblC_411"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ListBox5)
        Me.GroupBox15.Controls.Add(Me.ListBox1)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm4)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm5)
        Me.GroupBox15.Controls.Add(Me.ListBox4)
        Me.GroupBox15.Controls.Add(Me.Lbl_Alarm1)
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'ListBox5
        '
        resources.ApplyResources(Me.ListBox5, "ListBox5")
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Name = "ListBox5"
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
        'Lbl_Alarm5
        '
        Me.Lbl_Alarm5.BackColor = System.Drawing.Color.LimeGreen
        Me.Lbl_Alarm5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Lbl_Alarm5, "Lbl_Alarm5")
        Me.Lbl_Alarm5.ForeColor = System.Drawing.Color.White
        Me.Lbl_Alarm5.Name = "Lbl_Alarm5"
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblV_36)
        Me.GroupBox3.Controls.Add(Me.LblV_35)
        Me.GroupBox3.Controls.Add(Me.LblV_34)
        Me.GroupBox3.Controls.Add(Me.LblV_32)
        Me.GroupBox3.Controls.Add(Me.LblV_33)
        Me.GroupBox3.Controls.Add(Me.LblV_37)
        Me.GroupBox3.Controls.Add(Me.LblV_312)
        Me.GroupBox3.Controls.Add(Me.LblV_313)
        Me.GroupBox3.Controls.Add(Me.LblV_311)
        Me.GroupBox3.Controls.Add(Me.LblV_310)
        Me.GroupBox3.Controls.Add(Me.LblV_31)
        Me.GroupBox3.Controls.Add(Me.LblV_38)
        Me.GroupBox3.Controls.Add(Me.LblV_39)
        Me.GroupBox3.Controls.Add(Me.LblC_38)
        Me.GroupBox3.Controls.Add(Me.LblC_31)
        Me.GroupBox3.Controls.Add(Me.LblC_33)
        Me.GroupBox3.Controls.Add(Me.LblC_37)
        Me.GroupBox3.Controls.Add(Me.LblC_312)
        Me.GroupBox3.Controls.Add(Me.LblC_313)
        Me.GroupBox3.Controls.Add(Me.LblC_311)
        Me.GroupBox3.Controls.Add(Me.LblC_310)
        Me.GroupBox3.Controls.Add(Me.LblC_32)
        Me.GroupBox3.Controls.Add(Me.LblC_39)
        Me.GroupBox3.Controls.Add(Me.LblC_34)
        Me.GroupBox3.Controls.Add(Me.LblC_36)
        Me.GroupBox3.Controls.Add(Me.LblC_35)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'LblV_36
        '
        resources.ApplyResources(Me.LblV_36, "LblV_36")
        Me.LblV_36.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_36.Name = "LblV_36"
        '
        'LblV_35
        '
        resources.ApplyResources(Me.LblV_35, "LblV_35")
        Me.LblV_35.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_35.Name = "LblV_35"
        '
        'LblV_34
        '
        resources.ApplyResources(Me.LblV_34, "LblV_34")
        Me.LblV_34.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_34.Name = "LblV_34"
        '
        'LblV_32
        '
        resources.ApplyResources(Me.LblV_32, "LblV_32")
        Me.LblV_32.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_32.Name = "LblV_32"
        '
        'LblV_33
        '
        resources.ApplyResources(Me.LblV_33, "LblV_33")
        Me.LblV_33.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_33.Name = "LblV_33"
        '
        'LblV_37
        '
        resources.ApplyResources(Me.LblV_37, "LblV_37")
        Me.LblV_37.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_37.Name = "LblV_37"
        '
        'LblV_312
        '
        resources.ApplyResources(Me.LblV_312, "LblV_312")
        Me.LblV_312.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_312.Name = "LblV_312"
        '
        'LblV_313
        '
        resources.ApplyResources(Me.LblV_313, "LblV_313")
        Me.LblV_313.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_313.Name = "LblV_313"
        '
        'LblV_311
        '
        resources.ApplyResources(Me.LblV_311, "LblV_311")
        Me.LblV_311.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_311.Name = "LblV_311"
        '
        'LblV_310
        '
        resources.ApplyResources(Me.LblV_310, "LblV_310")
        Me.LblV_310.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_310.Name = "LblV_310"
        '
        'LblV_31
        '
        resources.ApplyResources(Me.LblV_31, "LblV_31")
        Me.LblV_31.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_31.Name = "LblV_31"
        '
        'LblV_38
        '
        resources.ApplyResources(Me.LblV_38, "LblV_38")
        Me.LblV_38.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_38.Name = "LblV_38"
        '
        'LblV_39
        '
        resources.ApplyResources(Me.LblV_39, "LblV_39")
        Me.LblV_39.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_39.Name = "LblV_39"
        '
        'LblC_38
        '
        resources.ApplyResources(Me.LblC_38, "LblC_38")
        Me.LblC_38.ForeColor = System.Drawing.Color.Black
        Me.LblC_38.Name = "LblC_38"
        '
        'LblC_31
        '
        resources.ApplyResources(Me.LblC_31, "LblC_31")
        Me.LblC_31.ForeColor = System.Drawing.Color.Black
        Me.LblC_31.Name = "LblC_31"
        '
        'LblC_33
        '
        resources.ApplyResources(Me.LblC_33, "LblC_33")
        Me.LblC_33.ForeColor = System.Drawing.Color.Black
        Me.LblC_33.Name = "LblC_33"
        '
        'LblC_37
        '
        resources.ApplyResources(Me.LblC_37, "LblC_37")
        Me.LblC_37.ForeColor = System.Drawing.Color.Black
        Me.LblC_37.Name = "LblC_37"
        '
        'LblC_312
        '
        resources.ApplyResources(Me.LblC_312, "LblC_312")
        Me.LblC_312.ForeColor = System.Drawing.Color.Black
        Me.LblC_312.Name = "LblC_312"
        '
        'LblC_313
        '
        resources.ApplyResources(Me.LblC_313, "LblC_313")
        Me.LblC_313.ForeColor = System.Drawing.Color.Black
        Me.LblC_313.Name = "LblC_313"
        '
        'LblC_311
        '
        resources.ApplyResources(Me.LblC_311, "LblC_311")
        Me.LblC_311.ForeColor = System.Drawing.Color.Black
        Me.LblC_311.Name = "LblC_311"
        '
        'LblC_310
        '
        resources.ApplyResources(Me.LblC_310, "LblC_310")
        Me.LblC_310.ForeColor = System.Drawing.Color.Black
        Me.LblC_310.Name = "LblC_310"
        '
        'LblC_32
        '
        resources.ApplyResources(Me.LblC_32, "LblC_32")
        Me.LblC_32.ForeColor = System.Drawing.Color.Black
        Me.LblC_32.Name = "LblC_32"
        '
        'LblC_39
        '
        resources.ApplyResources(Me.LblC_39, "LblC_39")
        Me.LblC_39.ForeColor = System.Drawing.Color.Black
        Me.LblC_39.Name = "LblC_39"
        '
        'LblC_34
        '
        resources.ApplyResources(Me.LblC_34, "LblC_34")
        Me.LblC_34.ForeColor = System.Drawing.Color.Black
        Me.LblC_34.Name = "LblC_34"
        '
        'LblC_36
        '
        resources.ApplyResources(Me.LblC_36, "LblC_36")
        Me.LblC_36.ForeColor = System.Drawing.Color.Black
        Me.LblC_36.Name = "LblC_36"
        '
        'LblC_35
        '
        resources.ApplyResources(Me.LblC_35, "LblC_35")
        Me.LblC_35.ForeColor = System.Drawing.Color.Black
        Me.LblC_35.Name = "LblC_35"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_20)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_21)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_22)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_23)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_24)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_25)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_26)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelLblC_27)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'PanelLblC_20
        '
        Me.PanelLblC_20.Controls.Add(Me.LblC_20)
        Me.PanelLblC_20.Controls.Add(Me.LblV_20)
        resources.ApplyResources(Me.PanelLblC_20, "PanelLblC_20")
        Me.PanelLblC_20.Name = "PanelLblC_20"
        '
        'LblC_20
        '
        resources.ApplyResources(Me.LblC_20, "LblC_20")
        Me.LblC_20.ForeColor = System.Drawing.Color.Black
        Me.LblC_20.Name = "LblC_20"
        '
        'LblV_20
        '
        resources.ApplyResources(Me.LblV_20, "LblV_20")
        Me.LblV_20.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_20.Name = "LblV_20"
        '
        'PanelLblC_21
        '
        Me.PanelLblC_21.Controls.Add(Me.LblC_21)
        Me.PanelLblC_21.Controls.Add(Me.LblV_21)
        resources.ApplyResources(Me.PanelLblC_21, "PanelLblC_21")
        Me.PanelLblC_21.Name = "PanelLblC_21"
        '
        'LblC_21
        '
        resources.ApplyResources(Me.LblC_21, "LblC_21")
        Me.LblC_21.ForeColor = System.Drawing.Color.Black
        Me.LblC_21.Name = "LblC_21"
        '
        'LblV_21
        '
        resources.ApplyResources(Me.LblV_21, "LblV_21")
        Me.LblV_21.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_21.Name = "LblV_21"
        '
        'PanelLblC_22
        '
        Me.PanelLblC_22.Controls.Add(Me.LblC_22)
        Me.PanelLblC_22.Controls.Add(Me.LblV_22)
        resources.ApplyResources(Me.PanelLblC_22, "PanelLblC_22")
        Me.PanelLblC_22.Name = "PanelLblC_22"
        '
        'LblC_22
        '
        resources.ApplyResources(Me.LblC_22, "LblC_22")
        Me.LblC_22.ForeColor = System.Drawing.Color.Black
        Me.LblC_22.Name = "LblC_22"
        '
        'LblV_22
        '
        resources.ApplyResources(Me.LblV_22, "LblV_22")
        Me.LblV_22.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_22.Name = "LblV_22"
        '
        'PanelLblC_23
        '
        Me.PanelLblC_23.Controls.Add(Me.LblC_23)
        Me.PanelLblC_23.Controls.Add(Me.LblV_23)
        resources.ApplyResources(Me.PanelLblC_23, "PanelLblC_23")
        Me.PanelLblC_23.Name = "PanelLblC_23"
        '
        'LblC_23
        '
        resources.ApplyResources(Me.LblC_23, "LblC_23")
        Me.LblC_23.ForeColor = System.Drawing.Color.Black
        Me.LblC_23.Name = "LblC_23"
        '
        'LblV_23
        '
        resources.ApplyResources(Me.LblV_23, "LblV_23")
        Me.LblV_23.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_23.Name = "LblV_23"
        '
        'PanelLblC_24
        '
        Me.PanelLblC_24.Controls.Add(Me.LblC_24)
        Me.PanelLblC_24.Controls.Add(Me.LblV_24)
        resources.ApplyResources(Me.PanelLblC_24, "PanelLblC_24")
        Me.PanelLblC_24.Name = "PanelLblC_24"
        '
        'LblC_24
        '
        resources.ApplyResources(Me.LblC_24, "LblC_24")
        Me.LblC_24.ForeColor = System.Drawing.Color.Black
        Me.LblC_24.Name = "LblC_24"
        '
        'LblV_24
        '
        resources.ApplyResources(Me.LblV_24, "LblV_24")
        Me.LblV_24.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_24.Name = "LblV_24"
        '
        'PanelLblC_25
        '
        Me.PanelLblC_25.Controls.Add(Me.LblC_25)
        Me.PanelLblC_25.Controls.Add(Me.LblV_25)
        resources.ApplyResources(Me.PanelLblC_25, "PanelLblC_25")
        Me.PanelLblC_25.Name = "PanelLblC_25"
        '
        'LblC_25
        '
        resources.ApplyResources(Me.LblC_25, "LblC_25")
        Me.LblC_25.ForeColor = System.Drawing.Color.Black
        Me.LblC_25.Name = "LblC_25"
        '
        'LblV_25
        '
        resources.ApplyResources(Me.LblV_25, "LblV_25")
        Me.LblV_25.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_25.Name = "LblV_25"
        '
        'PanelLblC_26
        '
        Me.PanelLblC_26.Controls.Add(Me.LblC_26)
        Me.PanelLblC_26.Controls.Add(Me.LblV_26)
        resources.ApplyResources(Me.PanelLblC_26, "PanelLblC_26")
        Me.PanelLblC_26.Name = "PanelLblC_26"
        '
        'LblC_26
        '
        resources.ApplyResources(Me.LblC_26, "LblC_26")
        Me.LblC_26.ForeColor = System.Drawing.Color.Black
        Me.LblC_26.Name = "LblC_26"
        '
        'LblV_26
        '
        resources.ApplyResources(Me.LblV_26, "LblV_26")
        Me.LblV_26.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_26.Name = "LblV_26"
        '
        'PanelLblC_27
        '
        Me.PanelLblC_27.Controls.Add(Me.LblV_27)
        Me.PanelLblC_27.Controls.Add(Me.LblC_27)
        resources.ApplyResources(Me.PanelLblC_27, "PanelLblC_27")
        Me.PanelLblC_27.Name = "PanelLblC_27"
        '
        'LblV_27
        '
        resources.ApplyResources(Me.LblV_27, "LblV_27")
        Me.LblV_27.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_27.Name = "LblV_27"
        '
        'LblC_27
        '
        resources.ApplyResources(Me.LblC_27, "LblC_27")
        Me.LblC_27.ForeColor = System.Drawing.Color.Black
        Me.LblC_27.Name = "LblC_27"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.LblC_1203)
        Me.GroupBox12.Controls.Add(Me.LblV_1210)
        Me.GroupBox12.Controls.Add(Me.LblV_1209)
        Me.GroupBox12.Controls.Add(Me.LblV_1208)
        Me.GroupBox12.Controls.Add(Me.LblV_1207)
        Me.GroupBox12.Controls.Add(Me.LblV_1206)
        Me.GroupBox12.Controls.Add(Me.LblV_1205)
        Me.GroupBox12.Controls.Add(Me.LblV_1204)
        Me.GroupBox12.Controls.Add(Me.LblV_1201)
        Me.GroupBox12.Controls.Add(Me.LblC_1202)
        Me.GroupBox12.Controls.Add(Me.LblC_1210)
        Me.GroupBox12.Controls.Add(Me.LblC_1209)
        Me.GroupBox12.Controls.Add(Me.LblC_1208)
        Me.GroupBox12.Controls.Add(Me.LblC_1207)
        Me.GroupBox12.Controls.Add(Me.LblC_1206)
        Me.GroupBox12.Controls.Add(Me.LblC_1205)
        Me.GroupBox12.Controls.Add(Me.LblC_1204)
        Me.GroupBox12.Controls.Add(Me.LblC_1201)
        Me.GroupBox12.Controls.Add(Me.LblV_1202)
        Me.GroupBox12.Controls.Add(Me.LblV_1203)
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        '
        'LblC_1203
        '
        resources.ApplyResources(Me.LblC_1203, "LblC_1203")
        Me.LblC_1203.ForeColor = System.Drawing.Color.Black
        Me.LblC_1203.Name = "LblC_1203"
        '
        'LblV_1210
        '
        resources.ApplyResources(Me.LblV_1210, "LblV_1210")
        Me.LblV_1210.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1210.Name = "LblV_1210"
        '
        'LblV_1209
        '
        resources.ApplyResources(Me.LblV_1209, "LblV_1209")
        Me.LblV_1209.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1209.Name = "LblV_1209"
        '
        'LblV_1208
        '
        resources.ApplyResources(Me.LblV_1208, "LblV_1208")
        Me.LblV_1208.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1208.Name = "LblV_1208"
        '
        'LblV_1207
        '
        resources.ApplyResources(Me.LblV_1207, "LblV_1207")
        Me.LblV_1207.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1207.Name = "LblV_1207"
        '
        'LblV_1206
        '
        resources.ApplyResources(Me.LblV_1206, "LblV_1206")
        Me.LblV_1206.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1206.Name = "LblV_1206"
        '
        'LblV_1205
        '
        resources.ApplyResources(Me.LblV_1205, "LblV_1205")
        Me.LblV_1205.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1205.Name = "LblV_1205"
        '
        'LblV_1204
        '
        resources.ApplyResources(Me.LblV_1204, "LblV_1204")
        Me.LblV_1204.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1204.Name = "LblV_1204"
        '
        'LblV_1201
        '
        resources.ApplyResources(Me.LblV_1201, "LblV_1201")
        Me.LblV_1201.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1201.Name = "LblV_1201"
        '
        'LblC_1202
        '
        resources.ApplyResources(Me.LblC_1202, "LblC_1202")
        Me.LblC_1202.ForeColor = System.Drawing.Color.Black
        Me.LblC_1202.Name = "LblC_1202"
        '
        'LblC_1210
        '
        resources.ApplyResources(Me.LblC_1210, "LblC_1210")
        Me.LblC_1210.ForeColor = System.Drawing.Color.Black
        Me.LblC_1210.Name = "LblC_1210"
        '
        'LblC_1209
        '
        resources.ApplyResources(Me.LblC_1209, "LblC_1209")
        Me.LblC_1209.ForeColor = System.Drawing.Color.Black
        Me.LblC_1209.Name = "LblC_1209"
        '
        'LblC_1208
        '
        resources.ApplyResources(Me.LblC_1208, "LblC_1208")
        Me.LblC_1208.ForeColor = System.Drawing.Color.Black
        Me.LblC_1208.Name = "LblC_1208"
        '
        'LblC_1207
        '
        resources.ApplyResources(Me.LblC_1207, "LblC_1207")
        Me.LblC_1207.ForeColor = System.Drawing.Color.Black
        Me.LblC_1207.Name = "LblC_1207"
        '
        'LblC_1206
        '
        resources.ApplyResources(Me.LblC_1206, "LblC_1206")
        Me.LblC_1206.ForeColor = System.Drawing.Color.Black
        Me.LblC_1206.Name = "LblC_1206"
        '
        'LblC_1205
        '
        resources.ApplyResources(Me.LblC_1205, "LblC_1205")
        Me.LblC_1205.ForeColor = System.Drawing.Color.Black
        Me.LblC_1205.Name = "LblC_1205"
        '
        'LblC_1204
        '
        resources.ApplyResources(Me.LblC_1204, "LblC_1204")
        Me.LblC_1204.ForeColor = System.Drawing.Color.Black
        Me.LblC_1204.Name = "LblC_1204"
        '
        'LblC_1201
        '
        resources.ApplyResources(Me.LblC_1201, "LblC_1201")
        Me.LblC_1201.ForeColor = System.Drawing.Color.Black
        Me.LblC_1201.Name = "LblC_1201"
        '
        'LblV_1202
        '
        resources.ApplyResources(Me.LblV_1202, "LblV_1202")
        Me.LblV_1202.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1202.Name = "LblV_1202"
        '
        'LblV_1203
        '
        resources.ApplyResources(Me.LblV_1203, "LblV_1203")
        Me.LblV_1203.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1203.Name = "LblV_1203"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblV_13)
        Me.GroupBox1.Controls.Add(Me.LblV_11)
        Me.GroupBox1.Controls.Add(Me.LblC_12)
        Me.GroupBox1.Controls.Add(Me.LblC_13)
        Me.GroupBox1.Controls.Add(Me.LblC_11)
        Me.GroupBox1.Controls.Add(Me.LblV_12)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'LblV_13
        '
        resources.ApplyResources(Me.LblV_13, "LblV_13")
        Me.LblV_13.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_13.Name = "LblV_13"
        '
        'LblV_11
        '
        resources.ApplyResources(Me.LblV_11, "LblV_11")
        Me.LblV_11.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_11.Name = "LblV_11"
        '
        'LblC_12
        '
        resources.ApplyResources(Me.LblC_12, "LblC_12")
        Me.LblC_12.ForeColor = System.Drawing.Color.Black
        Me.LblC_12.Name = "LblC_12"
        '
        'LblC_13
        '
        resources.ApplyResources(Me.LblC_13, "LblC_13")
        Me.LblC_13.ForeColor = System.Drawing.Color.Black
        Me.LblC_13.Name = "LblC_13"
        '
        'LblC_11
        '
        resources.ApplyResources(Me.LblC_11, "LblC_11")
        Me.LblC_11.ForeColor = System.Drawing.Color.Black
        Me.LblC_11.Name = "LblC_11"
        '
        'LblV_12
        '
        resources.ApplyResources(Me.LblV_12, "LblV_12")
        Me.LblV_12.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_12.Name = "LblV_12"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_GensState
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_GensState"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Output.ResumeLayout(False)
        Me.Panel_Output.PerformLayout()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Input.ResumeLayout(False)
        Me.Panel_Input.PerformLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelLblC_20.ResumeLayout(False)
        Me.PanelLblC_20.PerformLayout()
        Me.PanelLblC_21.ResumeLayout(False)
        Me.PanelLblC_21.PerformLayout()
        Me.PanelLblC_22.ResumeLayout(False)
        Me.PanelLblC_22.PerformLayout()
        Me.PanelLblC_23.ResumeLayout(False)
        Me.PanelLblC_23.PerformLayout()
        Me.PanelLblC_24.ResumeLayout(False)
        Me.PanelLblC_24.PerformLayout()
        Me.PanelLblC_25.ResumeLayout(False)
        Me.PanelLblC_25.PerformLayout()
        Me.PanelLblC_26.ResumeLayout(False)
        Me.PanelLblC_26.PerformLayout()
        Me.PanelLblC_27.ResumeLayout(False)
        Me.PanelLblC_27.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblV_25 As System.Windows.Forms.Label
    Friend WithEvents LblV_24 As System.Windows.Forms.Label
    Friend WithEvents LblC_25 As System.Windows.Forms.Label
    Friend WithEvents LblC_24 As System.Windows.Forms.Label
    Friend WithEvents LblV_13 As System.Windows.Forms.Label
    Friend WithEvents LblV_11 As System.Windows.Forms.Label
    Friend WithEvents LblC_12 As System.Windows.Forms.Label
    Friend WithEvents LblC_13 As System.Windows.Forms.Label
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents LblV_12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LblV_36 As System.Windows.Forms.Label
    Friend WithEvents LblV_35 As System.Windows.Forms.Label
    Friend WithEvents LblV_34 As System.Windows.Forms.Label
    Friend WithEvents LblV_32 As System.Windows.Forms.Label
    Friend WithEvents LblV_33 As System.Windows.Forms.Label
    Friend WithEvents LblV_37 As System.Windows.Forms.Label
    Friend WithEvents LblV_310 As System.Windows.Forms.Label
    Friend WithEvents LblV_31 As System.Windows.Forms.Label
    Friend WithEvents LblV_38 As System.Windows.Forms.Label
    Friend WithEvents LblV_39 As System.Windows.Forms.Label
    Friend WithEvents LblC_38 As System.Windows.Forms.Label
    Friend WithEvents LblC_31 As System.Windows.Forms.Label
    Friend WithEvents LblC_33 As System.Windows.Forms.Label
    Friend WithEvents LblC_37 As System.Windows.Forms.Label
    Friend WithEvents LblC_310 As System.Windows.Forms.Label
    Friend WithEvents LblC_32 As System.Windows.Forms.Label
    Friend WithEvents LblC_39 As System.Windows.Forms.Label
    Friend WithEvents LblC_34 As System.Windows.Forms.Label
    Friend WithEvents LblC_36 As System.Windows.Forms.Label
    Friend WithEvents LblC_35 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm4 As System.Windows.Forms.Label
    Friend WithEvents Lbl_Alarm5 As System.Windows.Forms.Label
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Alarm1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_Stop As System.Windows.Forms.PictureBox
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
    Friend WithEvents LblC_411 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn_62 As System.Windows.Forms.Button
    Friend WithEvents Btn_52 As System.Windows.Forms.Button
    Friend WithEvents Btn_42 As System.Windows.Forms.Button
    Friend WithEvents Btn_32 As System.Windows.Forms.Button
    Friend WithEvents Btn_22 As System.Windows.Forms.Button
    Friend WithEvents Btn_12 As System.Windows.Forms.Button
    Friend WithEvents Btn_61 As System.Windows.Forms.Button
    Friend WithEvents Btn_51 As System.Windows.Forms.Button
    Friend WithEvents Btn_41 As System.Windows.Forms.Button
    Friend WithEvents Btn_31 As System.Windows.Forms.Button
    Friend WithEvents Btn_21 As System.Windows.Forms.Button
    Friend WithEvents Btn_11 As System.Windows.Forms.Button
    Friend WithEvents Panel_Output As System.Windows.Forms.Panel
    Friend WithEvents Pic_Output1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output6 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_86 As System.Windows.Forms.Label
    Friend WithEvents LblC_85 As System.Windows.Forms.Label
    Friend WithEvents LblC_84 As System.Windows.Forms.Label
    Friend WithEvents LblC_83 As System.Windows.Forms.Label
    Friend WithEvents LblC_81 As System.Windows.Forms.Label
    Friend WithEvents LblC_82 As System.Windows.Forms.Label
    Friend WithEvents Pic_Start As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_Start As System.Windows.Forms.Label
    Friend WithEvents LblC_53 As System.Windows.Forms.Label
    Friend WithEvents LblC_52 As System.Windows.Forms.Label
    Friend WithEvents LblV_53 As System.Windows.Forms.Label
    Friend WithEvents LblV_52 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_102 As System.Windows.Forms.Label
    Friend WithEvents LblV_102 As System.Windows.Forms.Label
    Friend WithEvents LblC_101 As System.Windows.Forms.Label
    Friend WithEvents LblV_101 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_21 As System.Windows.Forms.Label
    Friend WithEvents LblV_21 As System.Windows.Forms.Label
    Friend WithEvents LblC_20 As System.Windows.Forms.Label
    Friend WithEvents LblV_20 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_1203 As System.Windows.Forms.Label
    Friend WithEvents LblV_1205 As System.Windows.Forms.Label
    Friend WithEvents LblV_1204 As System.Windows.Forms.Label
    Friend WithEvents LblV_1201 As System.Windows.Forms.Label
    Friend WithEvents LblC_1202 As System.Windows.Forms.Label
    Friend WithEvents LblC_1205 As System.Windows.Forms.Label
    Friend WithEvents LblC_1204 As System.Windows.Forms.Label
    Friend WithEvents LblC_1201 As System.Windows.Forms.Label
    Friend WithEvents LblV_1202 As System.Windows.Forms.Label
    Friend WithEvents LblV_1203 As System.Windows.Forms.Label
    Friend WithEvents LblC_27 As System.Windows.Forms.Label
    Friend WithEvents LblC_26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_51 As System.Windows.Forms.Label
    Friend WithEvents LblV_51 As System.Windows.Forms.Label
    Friend WithEvents LblV_27 As System.Windows.Forms.Label
    Friend WithEvents LblV_26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents LblC_112 As System.Windows.Forms.Label
    Friend WithEvents LblC_111 As System.Windows.Forms.Label
    Friend WithEvents LblV_112 As System.Windows.Forms.Label
    Friend WithEvents LblV_111 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LblV_1210 As System.Windows.Forms.Label
    Friend WithEvents LblV_1209 As System.Windows.Forms.Label
    Friend WithEvents LblV_1208 As System.Windows.Forms.Label
    Friend WithEvents LblV_1207 As System.Windows.Forms.Label
    Friend WithEvents LblV_1206 As System.Windows.Forms.Label
    Friend WithEvents LblC_1210 As System.Windows.Forms.Label
    Friend WithEvents LblC_1209 As System.Windows.Forms.Label
    Friend WithEvents LblC_1208 As System.Windows.Forms.Label
    Friend WithEvents LblC_1207 As System.Windows.Forms.Label
    Friend WithEvents LblC_1206 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelLblC_20 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_21 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_22 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_23 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_24 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_25 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_26 As System.Windows.Forms.Panel
    Friend WithEvents PanelLblC_27 As System.Windows.Forms.Panel
    Friend WithEvents LblC_22 As System.Windows.Forms.Label
    Friend WithEvents LblC_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_22 As System.Windows.Forms.Label
    Friend WithEvents LblV_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_311 As System.Windows.Forms.Label
    Friend WithEvents LblC_311 As System.Windows.Forms.Label
    Friend WithEvents LblV_312 As System.Windows.Forms.Label
    Friend WithEvents LblC_312 As System.Windows.Forms.Label
    Friend WithEvents LblC_313 As System.Windows.Forms.Label
    Friend WithEvents LblV_313 As System.Windows.Forms.Label
End Class
