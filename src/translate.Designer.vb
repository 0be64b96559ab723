<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class translate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(translate))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.t73 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.t14 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.t13 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.t12 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.t11 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.t10 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.t9 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.t30 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.t29 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.t28 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.t27 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.t26 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.t25 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.t24 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.t23 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.t22 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.t21 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.t20 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.t19 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.t18 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.t17 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.t16 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.t15 = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.t127 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.t37 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.t36 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.t35 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.t34 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.t33 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.t32 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.t31 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.t53 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.t52 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.t51 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.t50 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.t49 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.t48 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.t47 = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.t46 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.t45 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.t44 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.t43 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.t42 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.t41 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.t40 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.t39 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.t38 = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.t126 = New System.Windows.Forms.TextBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.t125 = New System.Windows.Forms.TextBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.t124 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.t56 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.t55 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.t54 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.t72 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.t71 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.t70 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.t69 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.t68 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.t67 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.t66 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.t65 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.t64 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.t63 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.t62 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.t61 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.t60 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.t59 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.t58 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.t57 = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.t96 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.t95 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.t94 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.t93 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.t92 = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.t91 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.t90 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.t89 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.t88 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.t87 = New System.Windows.Forms.TextBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.t86 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.t85 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.t84 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.t83 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.t82 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.t81 = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.t109 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.t111 = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.t110 = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.t108 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.t107 = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.t106 = New System.Windows.Forms.TextBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.t105 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.t104 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.t103 = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.t102 = New System.Windows.Forms.TextBox()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.t101 = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.t100 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.t99 = New System.Windows.Forms.TextBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.t98 = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.t97 = New System.Windows.Forms.TextBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.t115 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.t114 = New System.Windows.Forms.TextBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.t113 = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.t112 = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.t120 = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.t119 = New System.Windows.Forms.TextBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.t118 = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.t117 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.t116 = New System.Windows.Forms.TextBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.t121 = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.t123 = New System.Windows.Forms.TextBox()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.t122 = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.t80 = New System.Windows.Forms.TextBox()
        Me.t79 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.t78 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.t77 = New System.Windows.Forms.TextBox()
        Me.t76 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.t75 = New System.Windows.Forms.TextBox()
        Me.t74 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.t208 = New System.Windows.Forms.TextBox()
        Me.t207 = New System.Windows.Forms.TextBox()
        Me.t206 = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.t205 = New System.Windows.Forms.TextBox()
        Me.t204 = New System.Windows.Forms.TextBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.newlang = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lang = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.languageid = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.t167 = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.t166 = New System.Windows.Forms.TextBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.t165 = New System.Windows.Forms.TextBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.t164 = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.t163 = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.t162 = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.t161 = New System.Windows.Forms.TextBox()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.t160 = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.t159 = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.t158 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.t157 = New System.Windows.Forms.TextBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.t156 = New System.Windows.Forms.TextBox()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.t155 = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Add / Edit Languages"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(663, 406)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.t73)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.t14)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.t13)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.t12)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.t11)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.t10)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.t9)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.t8)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.t7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.t5)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.t4)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.t3)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.t2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.t1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(655, 380)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Outer Window"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(9, 206)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(74, 13)
        Me.Label98.TabIndex = 31
        Me.Label98.Text = "NiCOdep Test"
        '
        't73
        '
        Me.t73.ForeColor = System.Drawing.Color.Blue
        Me.t73.Location = New System.Drawing.Point(301, 203)
        Me.t73.Name = "t73"
        Me.t73.Size = New System.Drawing.Size(305, 20)
        Me.t73.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 316)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "About"
        '
        't14
        '
        Me.t14.ForeColor = System.Drawing.Color.Blue
        Me.t14.Location = New System.Drawing.Point(301, 313)
        Me.t14.Name = "t14"
        Me.t14.Size = New System.Drawing.Size(305, 20)
        Me.t14.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 294)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Manual"
        '
        't13
        '
        Me.t13.ForeColor = System.Drawing.Color.Blue
        Me.t13.Location = New System.Drawing.Point(301, 291)
        Me.t13.Name = "t13"
        Me.t13.Size = New System.Drawing.Size(305, 20)
        Me.t13.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Help Index"
        '
        't12
        '
        Me.t12.ForeColor = System.Drawing.Color.Blue
        Me.t12.Location = New System.Drawing.Point(301, 269)
        Me.t12.Name = "t12"
        Me.t12.Size = New System.Drawing.Size(305, 20)
        Me.t12.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 250)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Help"
        '
        't11
        '
        Me.t11.ForeColor = System.Drawing.Color.Blue
        Me.t11.Location = New System.Drawing.Point(301, 247)
        Me.t11.Name = "t11"
        Me.t11.Size = New System.Drawing.Size(305, 20)
        Me.t11.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 228)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(178, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Health Care Professional Information"
        '
        't10
        '
        Me.t10.ForeColor = System.Drawing.Color.Blue
        Me.t10.Location = New System.Drawing.Point(301, 225)
        Me.t10.Name = "t10"
        Me.t10.Size = New System.Drawing.Size(305, 20)
        Me.t10.TabIndex = 10
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Fagerström Test"
        '
        't9
        '
        Me.t9.ForeColor = System.Drawing.Color.Blue
        Me.t9.Location = New System.Drawing.Point(301, 181)
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(305, 20)
        Me.t9.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 162)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Languages"
        '
        't8
        '
        Me.t8.ForeColor = System.Drawing.Color.Blue
        Me.t8.Location = New System.Drawing.Point(301, 159)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(305, 20)
        Me.t8.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Profile Builder"
        '
        't7
        '
        Me.t7.ForeColor = System.Drawing.Color.Blue
        Me.t7.Location = New System.Drawing.Point(301, 137)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(305, 20)
        Me.t7.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 118)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Tools"
        '
        't5
        '
        Me.t5.ForeColor = System.Drawing.Color.Blue
        Me.t5.Location = New System.Drawing.Point(301, 115)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(305, 20)
        Me.t5.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Exit"
        '
        't4
        '
        Me.t4.ForeColor = System.Drawing.Color.Blue
        Me.t4.Location = New System.Drawing.Point(301, 93)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(305, 20)
        Me.t4.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Breath Test Tool"
        '
        't3
        '
        Me.t3.ForeColor = System.Drawing.Color.Blue
        Me.t3.Location = New System.Drawing.Point(301, 71)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(305, 20)
        Me.t3.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Add/Edit Patients"
        '
        't2
        '
        Me.t2.ForeColor = System.Drawing.Color.Blue
        Me.t2.Location = New System.Drawing.Point(301, 49)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(305, 20)
        Me.t2.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(298, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Translated"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Original"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Breath Test"
        '
        't1
        '
        Me.t1.ForeColor = System.Drawing.Color.Blue
        Me.t1.Location = New System.Drawing.Point(301, 27)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(305, 20)
        Me.t1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.t30)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.t29)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.t28)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.t27)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.t26)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.t25)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.t24)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.t23)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.t22)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.t21)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.t20)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.t19)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.t18)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.t17)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.t16)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.t15)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(655, 380)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Patients"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 360)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 13)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "Pregnant:"
        '
        't30
        '
        Me.t30.AcceptsReturn = True
        Me.t30.ForeColor = System.Drawing.Color.Blue
        Me.t30.Location = New System.Drawing.Point(301, 357)
        Me.t30.Name = "t30"
        Me.t30.Size = New System.Drawing.Size(305, 20)
        Me.t30.TabIndex = 15
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 338)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 13)
        Me.Label35.TabIndex = 61
        Me.Label35.Text = "Ethnic Group:"
        '
        't29
        '
        Me.t29.ForeColor = System.Drawing.Color.Blue
        Me.t29.Location = New System.Drawing.Point(301, 335)
        Me.t29.Name = "t29"
        Me.t29.Size = New System.Drawing.Size(305, 20)
        Me.t29.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 316)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(28, 13)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Sex:"
        '
        't28
        '
        Me.t28.ForeColor = System.Drawing.Color.Blue
        Me.t28.Location = New System.Drawing.Point(301, 313)
        Me.t28.Name = "t28"
        Me.t28.Size = New System.Drawing.Size(305, 20)
        Me.t28.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Contact No:"
        '
        't27
        '
        Me.t27.ForeColor = System.Drawing.Color.Blue
        Me.t27.Location = New System.Drawing.Point(301, 291)
        Me.t27.Name = "t27"
        Me.t27.Size = New System.Drawing.Size(305, 20)
        Me.t27.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 272)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = "Postcode:"
        '
        't26
        '
        Me.t26.ForeColor = System.Drawing.Color.Blue
        Me.t26.Location = New System.Drawing.Point(301, 269)
        Me.t26.Name = "t26"
        Me.t26.Size = New System.Drawing.Size(305, 20)
        Me.t26.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(9, 250)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 13)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Address:"
        '
        't25
        '
        Me.t25.ForeColor = System.Drawing.Color.Blue
        Me.t25.Location = New System.Drawing.Point(301, 247)
        Me.t25.Name = "t25"
        Me.t25.Size = New System.Drawing.Size(305, 20)
        Me.t25.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 228)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 13)
        Me.Label23.TabIndex = 51
        Me.Label23.Text = "Surname:"
        '
        't24
        '
        Me.t24.ForeColor = System.Drawing.Color.Blue
        Me.t24.Location = New System.Drawing.Point(301, 225)
        Me.t24.Name = "t24"
        Me.t24.Size = New System.Drawing.Size(305, 20)
        Me.t24.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "First Name:"
        '
        't23
        '
        Me.t23.ForeColor = System.Drawing.Color.Blue
        Me.t23.Location = New System.Drawing.Point(301, 203)
        Me.t23.Name = "t23"
        Me.t23.Size = New System.Drawing.Size(305, 20)
        Me.t23.TabIndex = 8
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 184)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Other Details"
        '
        't22
        '
        Me.t22.ForeColor = System.Drawing.Color.Blue
        Me.t22.Location = New System.Drawing.Point(301, 181)
        Me.t22.Name = "t22"
        Me.t22.Size = New System.Drawing.Size(305, 20)
        Me.t22.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(9, 162)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(83, 13)
        Me.Label26.TabIndex = 45
        Me.Label26.Text = "Personal Details"
        '
        't21
        '
        Me.t21.ForeColor = System.Drawing.Color.Blue
        Me.t21.Location = New System.Drawing.Point(301, 159)
        Me.t21.Name = "t21"
        Me.t21.Size = New System.Drawing.Size(305, 20)
        Me.t21.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 43
        Me.Label27.Text = "Patient Details"
        '
        't20
        '
        Me.t20.ForeColor = System.Drawing.Color.Blue
        Me.t20.Location = New System.Drawing.Point(301, 137)
        Me.t20.Name = "t20"
        Me.t20.Size = New System.Drawing.Size(305, 20)
        Me.t20.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 118)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(58, 13)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "Apply Filter"
        '
        't19
        '
        Me.t19.ForeColor = System.Drawing.Color.Blue
        Me.t19.Location = New System.Drawing.Point(301, 115)
        Me.t19.Name = "t19"
        Me.t19.Size = New System.Drawing.Size(305, 20)
        Me.t19.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 96)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(104, 13)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "First Name Contains:"
        '
        't18
        '
        Me.t18.ForeColor = System.Drawing.Color.Blue
        Me.t18.Location = New System.Drawing.Point(301, 93)
        Me.t18.Name = "t18"
        Me.t18.Size = New System.Drawing.Size(305, 20)
        Me.t18.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 74)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 13)
        Me.Label30.TabIndex = 37
        Me.Label30.Text = "Surname Contains:"
        '
        't17
        '
        Me.t17.ForeColor = System.Drawing.Color.Blue
        Me.t17.Location = New System.Drawing.Point(301, 71)
        Me.t17.Name = "t17"
        Me.t17.Size = New System.Drawing.Size(305, 20)
        Me.t17.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 52)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(91, 13)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Add / Edit Patient"
        '
        't16
        '
        Me.t16.ForeColor = System.Drawing.Color.Blue
        Me.t16.Location = New System.Drawing.Point(301, 49)
        Me.t16.Name = "t16"
        Me.t16.Size = New System.Drawing.Size(305, 20)
        Me.t16.TabIndex = 1
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(298, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 13)
        Me.Label32.TabIndex = 33
        Me.Label32.Text = "Translated"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(50, 13)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "Original"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(139, 13)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "Find Existing Patient To Edit"
        '
        't15
        '
        Me.t15.ForeColor = System.Drawing.Color.Blue
        Me.t15.Location = New System.Drawing.Point(301, 27)
        Me.t15.Name = "t15"
        Me.t15.Size = New System.Drawing.Size(305, 20)
        Me.t15.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.t127)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.t37)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.t36)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.t35)
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.t34)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.t33)
        Me.TabPage7.Controls.Add(Me.Label42)
        Me.TabPage7.Controls.Add(Me.t32)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.Label45)
        Me.TabPage7.Controls.Add(Me.t31)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(655, 380)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Patients (2)"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "Patient ID"
        '
        't127
        '
        Me.t127.AcceptsReturn = True
        Me.t127.ForeColor = System.Drawing.Color.Blue
        Me.t127.Location = New System.Drawing.Point(301, 181)
        Me.t127.Name = "t127"
        Me.t127.Size = New System.Drawing.Size(305, 20)
        Me.t127.TabIndex = 7
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(9, 162)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(33, 13)
        Me.Label37.TabIndex = 61
        Me.Label37.Text = "Close"
        '
        't37
        '
        Me.t37.AcceptsReturn = True
        Me.t37.ForeColor = System.Drawing.Color.Blue
        Me.t37.Location = New System.Drawing.Point(301, 159)
        Me.t37.Name = "t37"
        Me.t37.Size = New System.Drawing.Size(305, 20)
        Me.t37.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(9, 140)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(38, 13)
        Me.Label38.TabIndex = 59
        Me.Label38.Text = "Delete"
        '
        't36
        '
        Me.t36.ForeColor = System.Drawing.Color.Blue
        Me.t36.Location = New System.Drawing.Point(301, 137)
        Me.t36.Name = "t36"
        Me.t36.Size = New System.Drawing.Size(305, 20)
        Me.t36.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 118)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 57
        Me.Label39.Text = "Clear"
        '
        't35
        '
        Me.t35.ForeColor = System.Drawing.Color.Blue
        Me.t35.Location = New System.Drawing.Point(301, 115)
        Me.t35.Name = "t35"
        Me.t35.Size = New System.Drawing.Size(305, 20)
        Me.t35.TabIndex = 4
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(9, 96)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 13)
        Me.Label40.TabIndex = 55
        Me.Label40.Text = "Save Patient Details"
        '
        't34
        '
        Me.t34.ForeColor = System.Drawing.Color.Blue
        Me.t34.Location = New System.Drawing.Point(301, 93)
        Me.t34.Name = "t34"
        Me.t34.Size = New System.Drawing.Size(305, 20)
        Me.t34.TabIndex = 3
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 74)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 13)
        Me.Label41.TabIndex = 53
        Me.Label41.Text = "Notes:"
        '
        't33
        '
        Me.t33.ForeColor = System.Drawing.Color.Blue
        Me.t33.Location = New System.Drawing.Point(301, 71)
        Me.t33.Name = "t33"
        Me.t33.Size = New System.Drawing.Size(305, 20)
        Me.t33.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 52)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 13)
        Me.Label42.TabIndex = 51
        Me.Label42.Text = "Prescription:"
        '
        't32
        '
        Me.t32.ForeColor = System.Drawing.Color.Blue
        Me.t32.Location = New System.Drawing.Point(301, 49)
        Me.t32.Name = "t32"
        Me.t32.Size = New System.Drawing.Size(305, 20)
        Me.t32.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(298, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(67, 13)
        Me.Label43.TabIndex = 49
        Me.Label43.Text = "Translated"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(9, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(50, 13)
        Me.Label44.TabIndex = 48
        Me.Label44.Text = "Original"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(71, 13)
        Me.Label45.TabIndex = 47
        Me.Label45.Text = "Date Of Birth:"
        '
        't31
        '
        Me.t31.ForeColor = System.Drawing.Color.Blue
        Me.t31.Location = New System.Drawing.Point(301, 27)
        Me.t31.Name = "t31"
        Me.t31.Size = New System.Drawing.Size(305, 20)
        Me.t31.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.t53)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.t52)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Controls.Add(Me.t51)
        Me.TabPage3.Controls.Add(Me.Label69)
        Me.TabPage3.Controls.Add(Me.t50)
        Me.TabPage3.Controls.Add(Me.Label70)
        Me.TabPage3.Controls.Add(Me.t49)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.t48)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.t47)
        Me.TabPage3.Controls.Add(Me.Label73)
        Me.TabPage3.Controls.Add(Me.t46)
        Me.TabPage3.Controls.Add(Me.Label74)
        Me.TabPage3.Controls.Add(Me.t45)
        Me.TabPage3.Controls.Add(Me.Label76)
        Me.TabPage3.Controls.Add(Me.t44)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.t43)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.t42)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.t41)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.t40)
        Me.TabPage3.Controls.Add(Me.Label60)
        Me.TabPage3.Controls.Add(Me.t39)
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.t38)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(655, 380)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Breath Test Tool"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(9, 360)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 13)
        Me.Label66.TabIndex = 147
        Me.Label66.Text = "Cancel"
        '
        't53
        '
        Me.t53.ForeColor = System.Drawing.Color.Blue
        Me.t53.Location = New System.Drawing.Point(301, 357)
        Me.t53.Name = "t53"
        Me.t53.Size = New System.Drawing.Size(305, 20)
        Me.t53.TabIndex = 15
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 338)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(38, 13)
        Me.Label67.TabIndex = 145
        Me.Label67.Text = "Notes:"
        '
        't52
        '
        Me.t52.ForeColor = System.Drawing.Color.Blue
        Me.t52.Location = New System.Drawing.Point(301, 335)
        Me.t52.Name = "t52"
        Me.t52.Size = New System.Drawing.Size(305, 20)
        Me.t52.TabIndex = 14
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(9, 316)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(47, 13)
        Me.Label68.TabIndex = 143
        Me.Label68.Text = "%COHb:"
        '
        't51
        '
        Me.t51.ForeColor = System.Drawing.Color.Blue
        Me.t51.Location = New System.Drawing.Point(301, 313)
        Me.t51.Name = "t51"
        Me.t51.Size = New System.Drawing.Size(305, 20)
        Me.t51.TabIndex = 13
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(9, 294)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(33, 13)
        Me.Label69.TabIndex = 141
        Me.Label69.Text = "PPM:"
        '
        't50
        '
        Me.t50.ForeColor = System.Drawing.Color.Blue
        Me.t50.Location = New System.Drawing.Point(301, 291)
        Me.t50.Name = "t50"
        Me.t50.Size = New System.Drawing.Size(305, 20)
        Me.t50.TabIndex = 12
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(9, 272)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(85, 13)
        Me.Label70.TabIndex = 139
        Me.Label70.Text = "Manual Reading"
        '
        't49
        '
        Me.t49.ForeColor = System.Drawing.Color.Blue
        Me.t49.Location = New System.Drawing.Point(301, 269)
        Me.t49.Name = "t49"
        Me.t49.Size = New System.Drawing.Size(305, 20)
        Me.t49.TabIndex = 11
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(9, 250)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(39, 13)
        Me.Label71.TabIndex = 137
        Me.Label71.Text = "Profile:"
        '
        't48
        '
        Me.t48.ForeColor = System.Drawing.Color.Blue
        Me.t48.Location = New System.Drawing.Point(301, 247)
        Me.t48.Name = "t48"
        Me.t48.Size = New System.Drawing.Size(305, 20)
        Me.t48.TabIndex = 10
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(9, 228)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(87, 13)
        Me.Label72.TabIndex = 135
        Me.Label72.Text = "Capture Reading"
        '
        't47
        '
        Me.t47.ForeColor = System.Drawing.Color.Blue
        Me.t47.Location = New System.Drawing.Point(301, 225)
        Me.t47.Name = "t47"
        Me.t47.Size = New System.Drawing.Size(305, 20)
        Me.t47.TabIndex = 9
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(9, 206)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(113, 13)
        Me.Label73.TabIndex = 133
        Me.Label73.Text = "Enter Manual Reading"
        '
        't46
        '
        Me.t46.ForeColor = System.Drawing.Color.Blue
        Me.t46.Location = New System.Drawing.Point(301, 203)
        Me.t46.Name = "t46"
        Me.t46.Size = New System.Drawing.Size(305, 20)
        Me.t46.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(9, 184)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(66, 13)
        Me.Label74.TabIndex = 131
        Me.Label74.Text = "Print Results"
        '
        't45
        '
        Me.t45.ForeColor = System.Drawing.Color.Blue
        Me.t45.Location = New System.Drawing.Point(301, 181)
        Me.t45.Name = "t45"
        Me.t45.Size = New System.Drawing.Size(305, 20)
        Me.t45.TabIndex = 7
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(9, 162)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(102, 13)
        Me.Label76.TabIndex = 129
        Me.Label76.Text = "Synchronise Device"
        '
        't44
        '
        Me.t44.ForeColor = System.Drawing.Color.Blue
        Me.t44.Location = New System.Drawing.Point(301, 159)
        Me.t44.Name = "t44"
        Me.t44.Size = New System.Drawing.Size(305, 20)
        Me.t44.TabIndex = 6
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(9, 140)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(88, 13)
        Me.Label52.TabIndex = 85
        Me.Label52.Text = "Graph Of Results"
        '
        't43
        '
        Me.t43.ForeColor = System.Drawing.Color.Blue
        Me.t43.Location = New System.Drawing.Point(301, 137)
        Me.t43.Name = "t43"
        Me.t43.Size = New System.Drawing.Size(305, 20)
        Me.t43.TabIndex = 5
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(9, 118)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(86, 13)
        Me.Label53.TabIndex = 83
        Me.Label53.Text = "Table Of Results"
        '
        't42
        '
        Me.t42.ForeColor = System.Drawing.Color.Blue
        Me.t42.Location = New System.Drawing.Point(301, 115)
        Me.t42.Name = "t42"
        Me.t42.Size = New System.Drawing.Size(305, 20)
        Me.t42.TabIndex = 4
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(9, 96)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(42, 13)
        Me.Label55.TabIndex = 79
        Me.Label55.Text = "Results"
        '
        't41
        '
        Me.t41.ForeColor = System.Drawing.Color.Blue
        Me.t41.Location = New System.Drawing.Point(301, 93)
        Me.t41.Name = "t41"
        Me.t41.Size = New System.Drawing.Size(305, 20)
        Me.t41.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(9, 74)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(97, 13)
        Me.Label57.TabIndex = 75
        Me.Label57.Text = "Patient On Device:"
        '
        't40
        '
        Me.t40.ForeColor = System.Drawing.Color.Blue
        Me.t40.Location = New System.Drawing.Point(301, 71)
        Me.t40.Name = "t40"
        Me.t40.Size = New System.Drawing.Size(305, 20)
        Me.t40.TabIndex = 2
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(9, 52)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(220, 13)
        Me.Label60.TabIndex = 69
        Me.Label60.Text = "Select patient to view results / enter readings"
        '
        't39
        '
        Me.t39.ForeColor = System.Drawing.Color.Blue
        Me.t39.Location = New System.Drawing.Point(301, 49)
        Me.t39.Name = "t39"
        Me.t39.Size = New System.Drawing.Size(305, 20)
        Me.t39.TabIndex = 1
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(298, 8)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(67, 13)
        Me.Label61.TabIndex = 67
        Me.Label61.Text = "Translated"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 8)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(50, 13)
        Me.Label62.TabIndex = 66
        Me.Label62.Text = "Original"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(9, 30)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(86, 13)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "Breath Test Tool"
        '
        't38
        '
        Me.t38.ForeColor = System.Drawing.Color.Blue
        Me.t38.Location = New System.Drawing.Point(301, 27)
        Me.t38.Name = "t38"
        Me.t38.Size = New System.Drawing.Size(305, 20)
        Me.t38.TabIndex = 0
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label148)
        Me.TabPage8.Controls.Add(Me.t126)
        Me.TabPage8.Controls.Add(Me.Label149)
        Me.TabPage8.Controls.Add(Me.t125)
        Me.TabPage8.Controls.Add(Me.Label150)
        Me.TabPage8.Controls.Add(Me.t124)
        Me.TabPage8.Controls.Add(Me.Label46)
        Me.TabPage8.Controls.Add(Me.t56)
        Me.TabPage8.Controls.Add(Me.Label64)
        Me.TabPage8.Controls.Add(Me.t55)
        Me.TabPage8.Controls.Add(Me.Label65)
        Me.TabPage8.Controls.Add(Me.t54)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.Label80)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(655, 380)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "M Tool (2)"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(9, 165)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(91, 13)
        Me.Label148.TabIndex = 139
        Me.Label148.Text = "Synchronise Data"
        '
        't126
        '
        Me.t126.ForeColor = System.Drawing.Color.Blue
        Me.t126.Location = New System.Drawing.Point(301, 162)
        Me.t126.Name = "t126"
        Me.t126.Size = New System.Drawing.Size(305, 20)
        Me.t126.TabIndex = 5
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(9, 143)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(217, 13)
        Me.Label149.TabIndex = 137
        Me.Label149.Text = "Patients On/For Device (select to download)"
        '
        't125
        '
        Me.t125.ForeColor = System.Drawing.Color.Blue
        Me.t125.Location = New System.Drawing.Point(301, 140)
        Me.t125.Name = "t125"
        Me.t125.Size = New System.Drawing.Size(305, 20)
        Me.t125.TabIndex = 4
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(9, 121)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(166, 13)
        Me.Label150.TabIndex = 135
        Me.Label150.Text = "Patients Available (select to send)"
        '
        't124
        '
        Me.t124.ForeColor = System.Drawing.Color.Blue
        Me.t124.Location = New System.Drawing.Point(301, 118)
        Me.t124.Name = "t124"
        Me.t124.Size = New System.Drawing.Size(305, 20)
        Me.t124.TabIndex = 3
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(9, 74)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 13)
        Me.Label46.TabIndex = 133
        Me.Label46.Text = "Time:"
        '
        't56
        '
        Me.t56.ForeColor = System.Drawing.Color.Blue
        Me.t56.Location = New System.Drawing.Point(301, 71)
        Me.t56.Name = "t56"
        Me.t56.Size = New System.Drawing.Size(305, 20)
        Me.t56.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(9, 52)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(33, 13)
        Me.Label64.TabIndex = 131
        Me.Label64.Text = "Date:"
        '
        't55
        '
        Me.t55.ForeColor = System.Drawing.Color.Blue
        Me.t55.Location = New System.Drawing.Point(301, 49)
        Me.t55.Name = "t55"
        Me.t55.Size = New System.Drawing.Size(305, 20)
        Me.t55.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(9, 30)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(69, 13)
        Me.Label65.TabIndex = 129
        Me.Label65.Text = "Add Reading"
        '
        't54
        '
        Me.t54.ForeColor = System.Drawing.Color.Blue
        Me.t54.Location = New System.Drawing.Point(301, 27)
        Me.t54.Name = "t54"
        Me.t54.Size = New System.Drawing.Size(305, 20)
        Me.t54.TabIndex = 0
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(298, 8)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(67, 13)
        Me.Label79.TabIndex = 101
        Me.Label79.Text = "Translated"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(9, 8)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(50, 13)
        Me.Label80.TabIndex = 100
        Me.Label80.Text = "Original"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.t72)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.t71)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.t70)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.t69)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.t68)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.t67)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.t66)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.t65)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.t64)
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.TabPage4.Controls.Add(Me.t63)
        Me.TabPage4.Controls.Add(Me.Label77)
        Me.TabPage4.Controls.Add(Me.t62)
        Me.TabPage4.Controls.Add(Me.Label78)
        Me.TabPage4.Controls.Add(Me.t61)
        Me.TabPage4.Controls.Add(Me.Label81)
        Me.TabPage4.Controls.Add(Me.t60)
        Me.TabPage4.Controls.Add(Me.Label82)
        Me.TabPage4.Controls.Add(Me.t59)
        Me.TabPage4.Controls.Add(Me.Label83)
        Me.TabPage4.Controls.Add(Me.t58)
        Me.TabPage4.Controls.Add(Me.Label84)
        Me.TabPage4.Controls.Add(Me.Label85)
        Me.TabPage4.Controls.Add(Me.Label86)
        Me.TabPage4.Controls.Add(Me.t57)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(655, 380)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Profiles"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(9, 360)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(248, 13)
        Me.Label47.TabIndex = 181
        Me.Label47.Text = "Profile History (click to view profile / use on device)"
        '
        't72
        '
        Me.t72.ForeColor = System.Drawing.Color.Blue
        Me.t72.Location = New System.Drawing.Point(301, 357)
        Me.t72.Name = "t72"
        Me.t72.Size = New System.Drawing.Size(305, 20)
        Me.t72.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(9, 338)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 13)
        Me.Label48.TabIndex = 179
        Me.Label48.Text = "Use Profile"
        '
        't71
        '
        Me.t71.ForeColor = System.Drawing.Color.Blue
        Me.t71.Location = New System.Drawing.Point(301, 335)
        Me.t71.Name = "t71"
        Me.t71.Size = New System.Drawing.Size(305, 20)
        Me.t71.TabIndex = 14
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(9, 316)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 13)
        Me.Label49.TabIndex = 177
        Me.Label49.Text = "Save"
        '
        't70
        '
        Me.t70.ForeColor = System.Drawing.Color.Blue
        Me.t70.Location = New System.Drawing.Point(301, 313)
        Me.t70.Name = "t70"
        Me.t70.Size = New System.Drawing.Size(305, 20)
        Me.t70.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(9, 294)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(130, 13)
        Me.Label50.TabIndex = 175
        Me.Label50.Text = "(maximum of 5 characters)"
        '
        't69
        '
        Me.t69.ForeColor = System.Drawing.Color.Blue
        Me.t69.Location = New System.Drawing.Point(301, 291)
        Me.t69.Name = "t69"
        Me.t69.Size = New System.Drawing.Size(305, 20)
        Me.t69.TabIndex = 12
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(9, 272)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(70, 13)
        Me.Label51.TabIndex = 173
        Me.Label51.Text = "Profile Name:"
        '
        't68
        '
        Me.t68.ForeColor = System.Drawing.Color.Blue
        Me.t68.Location = New System.Drawing.Point(301, 269)
        Me.t68.Name = "t68"
        Me.t68.Size = New System.Drawing.Size(305, 20)
        Me.t68.TabIndex = 11
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(9, 250)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 13)
        Me.Label54.TabIndex = 171
        Me.Label54.Text = "Enter Profile:"
        '
        't67
        '
        Me.t67.ForeColor = System.Drawing.Color.Blue
        Me.t67.Location = New System.Drawing.Point(301, 247)
        Me.t67.Name = "t67"
        Me.t67.Size = New System.Drawing.Size(305, 20)
        Me.t67.TabIndex = 10
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(9, 228)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(55, 13)
        Me.Label56.TabIndex = 169
        Me.Label56.Text = "Examples:"
        '
        't66
        '
        Me.t66.ForeColor = System.Drawing.Color.Blue
        Me.t66.Location = New System.Drawing.Point(301, 225)
        Me.t66.Name = "t66"
        Me.t66.Size = New System.Drawing.Size(305, 20)
        Me.t66.TabIndex = 9
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(9, 206)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(67, 13)
        Me.Label58.TabIndex = 167
        Me.Label58.Text = "Profile Name"
        '
        't65
        '
        Me.t65.ForeColor = System.Drawing.Color.Blue
        Me.t65.Location = New System.Drawing.Point(301, 203)
        Me.t65.Name = "t65"
        Me.t65.Size = New System.Drawing.Size(305, 20)
        Me.t65.TabIndex = 8
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(9, 184)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(33, 13)
        Me.Label59.TabIndex = 165
        Me.Label59.Text = "Red4"
        '
        't64
        '
        Me.t64.ForeColor = System.Drawing.Color.Blue
        Me.t64.Location = New System.Drawing.Point(301, 181)
        Me.t64.Name = "t64"
        Me.t64.Size = New System.Drawing.Size(305, 20)
        Me.t64.TabIndex = 7
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(9, 162)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(33, 13)
        Me.Label75.TabIndex = 163
        Me.Label75.Text = "Red3"
        '
        't63
        '
        Me.t63.ForeColor = System.Drawing.Color.Blue
        Me.t63.Location = New System.Drawing.Point(301, 159)
        Me.t63.Name = "t63"
        Me.t63.Size = New System.Drawing.Size(305, 20)
        Me.t63.TabIndex = 6
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(9, 140)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(33, 13)
        Me.Label77.TabIndex = 161
        Me.Label77.Text = "Red2"
        '
        't62
        '
        Me.t62.ForeColor = System.Drawing.Color.Blue
        Me.t62.Location = New System.Drawing.Point(301, 137)
        Me.t62.Name = "t62"
        Me.t62.Size = New System.Drawing.Size(305, 20)
        Me.t62.TabIndex = 5
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(9, 118)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(33, 13)
        Me.Label78.TabIndex = 159
        Me.Label78.Text = "Red1"
        '
        't61
        '
        Me.t61.ForeColor = System.Drawing.Color.Blue
        Me.t61.Location = New System.Drawing.Point(301, 115)
        Me.t61.Name = "t61"
        Me.t61.Size = New System.Drawing.Size(305, 20)
        Me.t61.TabIndex = 4
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(9, 96)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(40, 13)
        Me.Label81.TabIndex = 157
        Me.Label81.Text = "Amber:"
        '
        't60
        '
        Me.t60.ForeColor = System.Drawing.Color.Blue
        Me.t60.Location = New System.Drawing.Point(301, 93)
        Me.t60.Name = "t60"
        Me.t60.Size = New System.Drawing.Size(305, 20)
        Me.t60.TabIndex = 3
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(9, 74)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(36, 13)
        Me.Label82.TabIndex = 155
        Me.Label82.Text = "Green"
        '
        't59
        '
        Me.t59.ForeColor = System.Drawing.Color.Blue
        Me.t59.Location = New System.Drawing.Point(301, 71)
        Me.t59.Name = "t59"
        Me.t59.Size = New System.Drawing.Size(305, 20)
        Me.t59.TabIndex = 2
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(9, 52)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(86, 13)
        Me.Label83.TabIndex = 153
        Me.Label83.Text = "Threshold Level:"
        '
        't58
        '
        Me.t58.ForeColor = System.Drawing.Color.Blue
        Me.t58.Location = New System.Drawing.Point(301, 49)
        Me.t58.Name = "t58"
        Me.t58.Size = New System.Drawing.Size(305, 20)
        Me.t58.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(298, 8)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 13)
        Me.Label84.TabIndex = 151
        Me.Label84.Text = "Translated"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(9, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(50, 13)
        Me.Label85.TabIndex = 150
        Me.Label85.Text = "Original"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(9, 30)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(36, 13)
        Me.Label86.TabIndex = 149
        Me.Label86.Text = "Profile"
        '
        't57
        '
        Me.t57.ForeColor = System.Drawing.Color.Blue
        Me.t57.Location = New System.Drawing.Point(301, 27)
        Me.t57.Name = "t57"
        Me.t57.Size = New System.Drawing.Size(305, 20)
        Me.t57.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.t96)
        Me.TabPage5.Controls.Add(Me.Label93)
        Me.TabPage5.Controls.Add(Me.t95)
        Me.TabPage5.Controls.Add(Me.Label99)
        Me.TabPage5.Controls.Add(Me.t94)
        Me.TabPage5.Controls.Add(Me.Label100)
        Me.TabPage5.Controls.Add(Me.t93)
        Me.TabPage5.Controls.Add(Me.Label101)
        Me.TabPage5.Controls.Add(Me.t92)
        Me.TabPage5.Controls.Add(Me.Label102)
        Me.TabPage5.Controls.Add(Me.t91)
        Me.TabPage5.Controls.Add(Me.Label103)
        Me.TabPage5.Controls.Add(Me.t90)
        Me.TabPage5.Controls.Add(Me.Label104)
        Me.TabPage5.Controls.Add(Me.t89)
        Me.TabPage5.Controls.Add(Me.Label105)
        Me.TabPage5.Controls.Add(Me.t88)
        Me.TabPage5.Controls.Add(Me.Label106)
        Me.TabPage5.Controls.Add(Me.t87)
        Me.TabPage5.Controls.Add(Me.Label107)
        Me.TabPage5.Controls.Add(Me.t86)
        Me.TabPage5.Controls.Add(Me.Label108)
        Me.TabPage5.Controls.Add(Me.t85)
        Me.TabPage5.Controls.Add(Me.Label109)
        Me.TabPage5.Controls.Add(Me.t84)
        Me.TabPage5.Controls.Add(Me.Label110)
        Me.TabPage5.Controls.Add(Me.t83)
        Me.TabPage5.Controls.Add(Me.Label111)
        Me.TabPage5.Controls.Add(Me.t82)
        Me.TabPage5.Controls.Add(Me.Label112)
        Me.TabPage5.Controls.Add(Me.Label113)
        Me.TabPage5.Controls.Add(Me.Label114)
        Me.TabPage5.Controls.Add(Me.t81)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(655, 380)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Fagerström Test"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(9, 360)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(219, 13)
        Me.Label92.TabIndex = 181
        Me.Label92.Text = "How many cigarettes do you smoke per day?"
        '
        't96
        '
        Me.t96.ForeColor = System.Drawing.Color.Blue
        Me.t96.Location = New System.Drawing.Point(335, 357)
        Me.t96.Name = "t96"
        Me.t96.Size = New System.Drawing.Size(305, 20)
        Me.t96.TabIndex = 15
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(9, 338)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(58, 13)
        Me.Label93.TabIndex = 179
        Me.Label93.Text = "Question 4"
        '
        't95
        '
        Me.t95.ForeColor = System.Drawing.Color.Blue
        Me.t95.Location = New System.Drawing.Point(335, 335)
        Me.t95.Name = "t95"
        Me.t95.Size = New System.Drawing.Size(305, 20)
        Me.t95.TabIndex = 14
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(9, 316)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(50, 13)
        Me.Label99.TabIndex = 177
        Me.Label99.Text = "All others"
        '
        't94
        '
        Me.t94.ForeColor = System.Drawing.Color.Blue
        Me.t94.Location = New System.Drawing.Point(335, 313)
        Me.t94.Name = "t94"
        Me.t94.Size = New System.Drawing.Size(305, 20)
        Me.t94.TabIndex = 13
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(9, 294)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(135, 13)
        Me.Label100.TabIndex = 175
        Me.Label100.Text = "The first one in the morning"
        '
        't93
        '
        Me.t93.ForeColor = System.Drawing.Color.Blue
        Me.t93.Location = New System.Drawing.Point(335, 291)
        Me.t93.Name = "t93"
        Me.t93.Size = New System.Drawing.Size(305, 20)
        Me.t93.TabIndex = 12
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(9, 272)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(238, 13)
        Me.Label101.TabIndex = 173
        Me.Label101.Text = "Which cigarette would you most hate to give up?"
        '
        't92
        '
        Me.t92.ForeColor = System.Drawing.Color.Blue
        Me.t92.Location = New System.Drawing.Point(335, 269)
        Me.t92.Name = "t92"
        Me.t92.Size = New System.Drawing.Size(305, 20)
        Me.t92.TabIndex = 11
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(9, 250)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(58, 13)
        Me.Label102.TabIndex = 171
        Me.Label102.Text = "Question 3"
        '
        't91
        '
        Me.t91.ForeColor = System.Drawing.Color.Blue
        Me.t91.Location = New System.Drawing.Point(335, 247)
        Me.t91.Name = "t91"
        Me.t91.Size = New System.Drawing.Size(305, 20)
        Me.t91.TabIndex = 10
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(9, 228)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(236, 13)
        Me.Label103.TabIndex = 169
        Me.Label103.Text = "forbidden. e.g. Churches, libraries, cinemas etc..."
        '
        't90
        '
        Me.t90.ForeColor = System.Drawing.Color.Blue
        Me.t90.Location = New System.Drawing.Point(335, 225)
        Me.t90.Name = "t90"
        Me.t90.Size = New System.Drawing.Size(305, 20)
        Me.t90.TabIndex = 9
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(9, 206)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(298, 13)
        Me.Label104.TabIndex = 167
        Me.Label104.Text = "Do you find it difficult to refrain from smoking places where it is"
        '
        't89
        '
        Me.t89.ForeColor = System.Drawing.Color.Blue
        Me.t89.Location = New System.Drawing.Point(335, 203)
        Me.t89.Name = "t89"
        Me.t89.Size = New System.Drawing.Size(305, 20)
        Me.t89.TabIndex = 8
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(9, 184)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(58, 13)
        Me.Label105.TabIndex = 165
        Me.Label105.Text = "Question 2"
        '
        't88
        '
        Me.t88.ForeColor = System.Drawing.Color.Blue
        Me.t88.Location = New System.Drawing.Point(335, 181)
        Me.t88.Name = "t88"
        Me.t88.Size = New System.Drawing.Size(305, 20)
        Me.t88.TabIndex = 7
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(9, 162)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(83, 13)
        Me.Label106.TabIndex = 163
        Me.Label106.Text = "After 60 minutes"
        '
        't87
        '
        Me.t87.ForeColor = System.Drawing.Color.Blue
        Me.t87.Location = New System.Drawing.Point(335, 159)
        Me.t87.Name = "t87"
        Me.t87.Size = New System.Drawing.Size(305, 20)
        Me.t87.TabIndex = 6
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(9, 140)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(79, 13)
        Me.Label107.TabIndex = 161
        Me.Label107.Text = "31 - 60 minutes"
        '
        't86
        '
        Me.t86.ForeColor = System.Drawing.Color.Blue
        Me.t86.Location = New System.Drawing.Point(335, 137)
        Me.t86.Name = "t86"
        Me.t86.Size = New System.Drawing.Size(305, 20)
        Me.t86.TabIndex = 5
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(9, 118)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(73, 13)
        Me.Label108.TabIndex = 159
        Me.Label108.Text = "6 - 30 minutes"
        '
        't85
        '
        Me.t85.ForeColor = System.Drawing.Color.Blue
        Me.t85.Location = New System.Drawing.Point(335, 115)
        Me.t85.Name = "t85"
        Me.t85.Size = New System.Drawing.Size(305, 20)
        Me.t85.TabIndex = 4
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(9, 96)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(85, 13)
        Me.Label109.TabIndex = 157
        Me.Label109.Text = "Within 5 minutes"
        '
        't84
        '
        Me.t84.ForeColor = System.Drawing.Color.Blue
        Me.t84.Location = New System.Drawing.Point(335, 93)
        Me.t84.Name = "t84"
        Me.t84.Size = New System.Drawing.Size(305, 20)
        Me.t84.TabIndex = 3
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(9, 74)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(316, 13)
        Me.Label110.TabIndex = 155
        Me.Label110.Text = "How soon after you first wake up do you have your first cigarette?"
        '
        't83
        '
        Me.t83.ForeColor = System.Drawing.Color.Blue
        Me.t83.Location = New System.Drawing.Point(335, 71)
        Me.t83.Name = "t83"
        Me.t83.Size = New System.Drawing.Size(305, 20)
        Me.t83.TabIndex = 2
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(9, 52)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(58, 13)
        Me.Label111.TabIndex = 153
        Me.Label111.Text = "Question 1"
        '
        't82
        '
        Me.t82.ForeColor = System.Drawing.Color.Blue
        Me.t82.Location = New System.Drawing.Point(335, 49)
        Me.t82.Name = "t82"
        Me.t82.Size = New System.Drawing.Size(305, 20)
        Me.t82.TabIndex = 1
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(332, 8)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(67, 13)
        Me.Label112.TabIndex = 151
        Me.Label112.Text = "Translated"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(9, 8)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(50, 13)
        Me.Label113.TabIndex = 150
        Me.Label113.Text = "Original"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(9, 30)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(83, 13)
        Me.Label114.TabIndex = 149
        Me.Label114.Text = "Fagerström Test"
        '
        't81
        '
        Me.t81.ForeColor = System.Drawing.Color.Blue
        Me.t81.Location = New System.Drawing.Point(335, 27)
        Me.t81.Name = "t81"
        Me.t81.Size = New System.Drawing.Size(305, 20)
        Me.t81.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.t109)
        Me.TabPage10.Controls.Add(Me.Label116)
        Me.TabPage10.Controls.Add(Me.t111)
        Me.TabPage10.Controls.Add(Me.Label117)
        Me.TabPage10.Controls.Add(Me.t110)
        Me.TabPage10.Controls.Add(Me.Label118)
        Me.TabPage10.Controls.Add(Me.Label119)
        Me.TabPage10.Controls.Add(Me.t108)
        Me.TabPage10.Controls.Add(Me.Label120)
        Me.TabPage10.Controls.Add(Me.t107)
        Me.TabPage10.Controls.Add(Me.Label121)
        Me.TabPage10.Controls.Add(Me.t106)
        Me.TabPage10.Controls.Add(Me.Label122)
        Me.TabPage10.Controls.Add(Me.t105)
        Me.TabPage10.Controls.Add(Me.Label123)
        Me.TabPage10.Controls.Add(Me.t104)
        Me.TabPage10.Controls.Add(Me.Label124)
        Me.TabPage10.Controls.Add(Me.t103)
        Me.TabPage10.Controls.Add(Me.Label125)
        Me.TabPage10.Controls.Add(Me.t102)
        Me.TabPage10.Controls.Add(Me.Label126)
        Me.TabPage10.Controls.Add(Me.t101)
        Me.TabPage10.Controls.Add(Me.Label127)
        Me.TabPage10.Controls.Add(Me.t100)
        Me.TabPage10.Controls.Add(Me.Label128)
        Me.TabPage10.Controls.Add(Me.t99)
        Me.TabPage10.Controls.Add(Me.Label129)
        Me.TabPage10.Controls.Add(Me.t98)
        Me.TabPage10.Controls.Add(Me.Label130)
        Me.TabPage10.Controls.Add(Me.Label131)
        Me.TabPage10.Controls.Add(Me.Label132)
        Me.TabPage10.Controls.Add(Me.t97)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(655, 380)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "F Test (2)"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        't109
        '
        Me.t109.ForeColor = System.Drawing.Color.Blue
        Me.t109.Location = New System.Drawing.Point(122, 313)
        Me.t109.Name = "t109"
        Me.t109.Size = New System.Drawing.Size(484, 20)
        Me.t109.TabIndex = 12
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(9, 360)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(51, 13)
        Me.Label116.TabIndex = 213
        Me.Label116.Text = "Calculate"
        '
        't111
        '
        Me.t111.ForeColor = System.Drawing.Color.Blue
        Me.t111.Location = New System.Drawing.Point(301, 357)
        Me.t111.Name = "t111"
        Me.t111.Size = New System.Drawing.Size(305, 20)
        Me.t111.TabIndex = 14
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(9, 338)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(260, 13)
        Me.Label117.TabIndex = 211
        Me.Label117.Text = "and the withdrawal symptoms are likely to be stronger."
        '
        't110
        '
        Me.t110.ForeColor = System.Drawing.Color.Blue
        Me.t110.Location = New System.Drawing.Point(301, 335)
        Me.t110.Name = "t110"
        Me.t110.Size = New System.Drawing.Size(305, 20)
        Me.t110.TabIndex = 13
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(9, 294)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(473, 13)
        Me.Label118.TabIndex = 209
        Me.Label118.Text = "The higher your score, the more likely you are to have withdrawal symptoms if you " & _
            "give up smoking,"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(9, 272)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(37, 13)
        Me.Label119.TabIndex = 207
        Me.Label119.Text = "Result"
        '
        't108
        '
        Me.t108.ForeColor = System.Drawing.Color.Blue
        Me.t108.Location = New System.Drawing.Point(301, 269)
        Me.t108.Name = "t108"
        Me.t108.Size = New System.Drawing.Size(305, 20)
        Me.t108.TabIndex = 11
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(9, 250)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(21, 13)
        Me.Label120.TabIndex = 205
        Me.Label120.Text = "No"
        '
        't107
        '
        Me.t107.ForeColor = System.Drawing.Color.Blue
        Me.t107.Location = New System.Drawing.Point(301, 247)
        Me.t107.Name = "t107"
        Me.t107.Size = New System.Drawing.Size(305, 20)
        Me.t107.TabIndex = 10
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(9, 228)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(25, 13)
        Me.Label121.TabIndex = 203
        Me.Label121.Text = "Yes"
        '
        't106
        '
        Me.t106.ForeColor = System.Drawing.Color.Blue
        Me.t106.Location = New System.Drawing.Point(301, 225)
        Me.t106.Name = "t106"
        Me.t106.Size = New System.Drawing.Size(305, 20)
        Me.t106.TabIndex = 9
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(9, 206)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(261, 13)
        Me.Label122.TabIndex = 201
        Me.Label122.Text = "Do you smoke even if you are in bed most of the day?"
        '
        't105
        '
        Me.t105.ForeColor = System.Drawing.Color.Blue
        Me.t105.Location = New System.Drawing.Point(301, 203)
        Me.t105.Name = "t105"
        Me.t105.Size = New System.Drawing.Size(305, 20)
        Me.t105.TabIndex = 8
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(9, 184)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(58, 13)
        Me.Label123.TabIndex = 199
        Me.Label123.Text = "Question 6"
        '
        't104
        '
        Me.t104.ForeColor = System.Drawing.Color.Blue
        Me.t104.Location = New System.Drawing.Point(301, 181)
        Me.t104.Name = "t104"
        Me.t104.Size = New System.Drawing.Size(305, 20)
        Me.t104.TabIndex = 7
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(9, 162)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(154, 13)
        Me.Label124.TabIndex = 197
        Me.Label124.Text = "than during the rest of the day?"
        '
        't103
        '
        Me.t103.ForeColor = System.Drawing.Color.Blue
        Me.t103.Location = New System.Drawing.Point(301, 159)
        Me.t103.Name = "t103"
        Me.t103.Size = New System.Drawing.Size(305, 20)
        Me.t103.TabIndex = 6
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(9, 140)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(287, 13)
        Me.Label125.TabIndex = 195
        Me.Label125.Text = "Do you smoke more often during the first hours after waking"
        '
        't102
        '
        Me.t102.ForeColor = System.Drawing.Color.Blue
        Me.t102.Location = New System.Drawing.Point(301, 137)
        Me.t102.Name = "t102"
        Me.t102.Size = New System.Drawing.Size(305, 20)
        Me.t102.TabIndex = 5
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(9, 118)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(58, 13)
        Me.Label126.TabIndex = 193
        Me.Label126.Text = "Question 5"
        '
        't101
        '
        Me.t101.ForeColor = System.Drawing.Color.Blue
        Me.t101.Location = New System.Drawing.Point(301, 115)
        Me.t101.Name = "t101"
        Me.t101.Size = New System.Drawing.Size(305, 20)
        Me.t101.TabIndex = 4
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(9, 96)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(57, 13)
        Me.Label127.TabIndex = 191
        Me.Label127.Text = "31 or more"
        '
        't100
        '
        Me.t100.ForeColor = System.Drawing.Color.Blue
        Me.t100.Location = New System.Drawing.Point(301, 93)
        Me.t100.Name = "t100"
        Me.t100.Size = New System.Drawing.Size(305, 20)
        Me.t100.TabIndex = 3
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(9, 74)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(40, 13)
        Me.Label128.TabIndex = 189
        Me.Label128.Text = "21 - 30"
        '
        't99
        '
        Me.t99.ForeColor = System.Drawing.Color.Blue
        Me.t99.Location = New System.Drawing.Point(301, 71)
        Me.t99.Name = "t99"
        Me.t99.Size = New System.Drawing.Size(305, 20)
        Me.t99.TabIndex = 2
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(9, 52)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(40, 13)
        Me.Label129.TabIndex = 187
        Me.Label129.Text = "11 - 20"
        '
        't98
        '
        Me.t98.ForeColor = System.Drawing.Color.Blue
        Me.t98.Location = New System.Drawing.Point(301, 49)
        Me.t98.Name = "t98"
        Me.t98.Size = New System.Drawing.Size(305, 20)
        Me.t98.TabIndex = 1
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(298, 8)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(67, 13)
        Me.Label130.TabIndex = 185
        Me.Label130.Text = "Translated"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(9, 8)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(50, 13)
        Me.Label131.TabIndex = 184
        Me.Label131.Text = "Original"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(9, 30)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(60, 13)
        Me.Label132.TabIndex = 183
        Me.Label132.Text = "10 or fewer"
        '
        't97
        '
        Me.t97.ForeColor = System.Drawing.Color.Blue
        Me.t97.Location = New System.Drawing.Point(301, 27)
        Me.t97.Name = "t97"
        Me.t97.Size = New System.Drawing.Size(305, 20)
        Me.t97.TabIndex = 0
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label115)
        Me.TabPage11.Controls.Add(Me.t115)
        Me.TabPage11.Controls.Add(Me.Label133)
        Me.TabPage11.Controls.Add(Me.t114)
        Me.TabPage11.Controls.Add(Me.Label134)
        Me.TabPage11.Controls.Add(Me.t113)
        Me.TabPage11.Controls.Add(Me.Label135)
        Me.TabPage11.Controls.Add(Me.Label136)
        Me.TabPage11.Controls.Add(Me.Label137)
        Me.TabPage11.Controls.Add(Me.t112)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(655, 380)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "F Test (3)"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(9, 96)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(145, 13)
        Me.Label115.TabIndex = 201
        Me.Label115.Text = "Highly dependent on nicotine"
        '
        't115
        '
        Me.t115.ForeColor = System.Drawing.Color.Blue
        Me.t115.Location = New System.Drawing.Point(301, 93)
        Me.t115.Name = "t115"
        Me.t115.Size = New System.Drawing.Size(305, 20)
        Me.t115.TabIndex = 3
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(9, 74)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(168, 13)
        Me.Label133.TabIndex = 199
        Me.Label133.Text = "Moderately dependent on nicotine"
        '
        't114
        '
        Me.t114.ForeColor = System.Drawing.Color.Blue
        Me.t114.Location = New System.Drawing.Point(301, 71)
        Me.t114.Name = "t114"
        Me.t114.Size = New System.Drawing.Size(305, 20)
        Me.t114.TabIndex = 2
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(9, 52)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(83, 13)
        Me.Label134.TabIndex = 197
        Me.Label134.Text = "Less dependant"
        '
        't113
        '
        Me.t113.ForeColor = System.Drawing.Color.Blue
        Me.t113.Location = New System.Drawing.Point(301, 49)
        Me.t113.Name = "t113"
        Me.t113.Size = New System.Drawing.Size(305, 20)
        Me.t113.TabIndex = 1
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(298, 8)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(67, 13)
        Me.Label135.TabIndex = 195
        Me.Label135.Text = "Translated"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(9, 8)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(50, 13)
        Me.Label136.TabIndex = 194
        Me.Label136.Text = "Original"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(9, 30)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(65, 13)
        Me.Label137.TabIndex = 193
        Me.Label137.Text = "Restart Test"
        '
        't112
        '
        Me.t112.ForeColor = System.Drawing.Color.Blue
        Me.t112.Location = New System.Drawing.Point(301, 27)
        Me.t112.Name = "t112"
        Me.t112.Size = New System.Drawing.Size(305, 20)
        Me.t112.TabIndex = 0
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label144)
        Me.TabPage9.Controls.Add(Me.t120)
        Me.TabPage9.Controls.Add(Me.Label143)
        Me.TabPage9.Controls.Add(Me.t119)
        Me.TabPage9.Controls.Add(Me.Label138)
        Me.TabPage9.Controls.Add(Me.t118)
        Me.TabPage9.Controls.Add(Me.Label139)
        Me.TabPage9.Controls.Add(Me.t117)
        Me.TabPage9.Controls.Add(Me.Label140)
        Me.TabPage9.Controls.Add(Me.Label141)
        Me.TabPage9.Controls.Add(Me.Label142)
        Me.TabPage9.Controls.Add(Me.t116)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(655, 380)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "NiCOdep Test"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.Location = New System.Drawing.Point(9, 219)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(597, 45)
        Me.Label144.TabIndex = 211
        Me.Label144.Text = resources.GetString("Label144.Text")
        '
        't120
        '
        Me.t120.ForeColor = System.Drawing.Color.Blue
        Me.t120.Location = New System.Drawing.Point(12, 265)
        Me.t120.Multiline = True
        Me.t120.Name = "t120"
        Me.t120.Size = New System.Drawing.Size(594, 60)
        Me.t120.TabIndex = 4
        '
        'Label143
        '
        Me.Label143.Location = New System.Drawing.Point(9, 107)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(597, 45)
        Me.Label143.TabIndex = 209
        Me.Label143.Text = resources.GetString("Label143.Text")
        '
        't119
        '
        Me.t119.ForeColor = System.Drawing.Color.Blue
        Me.t119.Location = New System.Drawing.Point(12, 153)
        Me.t119.Multiline = True
        Me.t119.Name = "t119"
        Me.t119.Size = New System.Drawing.Size(594, 60)
        Me.t119.TabIndex = 3
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(9, 74)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(284, 13)
        Me.Label138.TabIndex = 207
        Me.Label138.Text = "How long do you wait before your first cigarette of the day?"
        '
        't118
        '
        Me.t118.ForeColor = System.Drawing.Color.Blue
        Me.t118.Location = New System.Drawing.Point(301, 71)
        Me.t118.Name = "t118"
        Me.t118.Size = New System.Drawing.Size(305, 20)
        Me.t118.TabIndex = 2
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(9, 52)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(219, 13)
        Me.Label139.TabIndex = 205
        Me.Label139.Text = "How many cigarettes do you smoke per day?"
        '
        't117
        '
        Me.t117.ForeColor = System.Drawing.Color.Blue
        Me.t117.Location = New System.Drawing.Point(301, 49)
        Me.t117.Name = "t117"
        Me.t117.Size = New System.Drawing.Size(305, 20)
        Me.t117.TabIndex = 1
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(298, 8)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(67, 13)
        Me.Label140.TabIndex = 203
        Me.Label140.Text = "Translated"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(9, 8)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(50, 13)
        Me.Label141.TabIndex = 202
        Me.Label141.Text = "Original"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Location = New System.Drawing.Point(9, 30)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(148, 13)
        Me.Label142.TabIndex = 201
        Me.Label142.Text = "What was your PPM reading?"
        '
        't116
        '
        Me.t116.ForeColor = System.Drawing.Color.Blue
        Me.t116.Location = New System.Drawing.Point(301, 27)
        Me.t116.Name = "t116"
        Me.t116.Size = New System.Drawing.Size(305, 20)
        Me.t116.TabIndex = 0
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label145)
        Me.TabPage12.Controls.Add(Me.t121)
        Me.TabPage12.Controls.Add(Me.Label146)
        Me.TabPage12.Controls.Add(Me.t123)
        Me.TabPage12.Controls.Add(Me.Label147)
        Me.TabPage12.Controls.Add(Me.t122)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(655, 380)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "N Test (2)"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'Label145
        '
        Me.Label145.Location = New System.Drawing.Point(9, 12)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(597, 52)
        Me.Label145.TabIndex = 217
        Me.Label145.Text = resources.GetString("Label145.Text")
        '
        't121
        '
        Me.t121.ForeColor = System.Drawing.Color.Blue
        Me.t121.Location = New System.Drawing.Point(12, 69)
        Me.t121.Multiline = True
        Me.t121.Name = "t121"
        Me.t121.Size = New System.Drawing.Size(594, 60)
        Me.t121.TabIndex = 0
        '
        'Label146
        '
        Me.Label146.Location = New System.Drawing.Point(9, 253)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(597, 57)
        Me.Label146.TabIndex = 215
        Me.Label146.Text = resources.GetString("Label146.Text")
        '
        't123
        '
        Me.t123.ForeColor = System.Drawing.Color.Blue
        Me.t123.Location = New System.Drawing.Point(12, 313)
        Me.t123.Multiline = True
        Me.t123.Name = "t123"
        Me.t123.Size = New System.Drawing.Size(594, 60)
        Me.t123.TabIndex = 2
        '
        'Label147
        '
        Me.Label147.Location = New System.Drawing.Point(9, 138)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(597, 45)
        Me.Label147.TabIndex = 213
        Me.Label147.Text = resources.GetString("Label147.Text")
        '
        't122
        '
        Me.t122.ForeColor = System.Drawing.Color.Blue
        Me.t122.Location = New System.Drawing.Point(12, 186)
        Me.t122.Multiline = True
        Me.t122.Name = "t122"
        Me.t122.Size = New System.Drawing.Size(594, 60)
        Me.t122.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label87)
        Me.TabPage6.Controls.Add(Me.t80)
        Me.TabPage6.Controls.Add(Me.t79)
        Me.TabPage6.Controls.Add(Me.Label89)
        Me.TabPage6.Controls.Add(Me.t78)
        Me.TabPage6.Controls.Add(Me.Label90)
        Me.TabPage6.Controls.Add(Me.t77)
        Me.TabPage6.Controls.Add(Me.t76)
        Me.TabPage6.Controls.Add(Me.Label94)
        Me.TabPage6.Controls.Add(Me.t75)
        Me.TabPage6.Controls.Add(Me.t74)
        Me.TabPage6.Controls.Add(Me.Label88)
        Me.TabPage6.Controls.Add(Me.Label91)
        Me.TabPage6.Controls.Add(Me.Label97)
        Me.TabPage6.Controls.Add(Me.Label95)
        Me.TabPage6.Controls.Add(Me.Label96)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(655, 380)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Health Care Prof. Info"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(9, 162)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(71, 13)
        Me.Label87.TabIndex = 189
        Me.Label87.Text = "Quit No Save"
        '
        't80
        '
        Me.t80.ForeColor = System.Drawing.Color.Blue
        Me.t80.Location = New System.Drawing.Point(301, 159)
        Me.t80.Name = "t80"
        Me.t80.Size = New System.Drawing.Size(305, 20)
        Me.t80.TabIndex = 6
        '
        't79
        '
        Me.t79.ForeColor = System.Drawing.Color.Blue
        Me.t79.Location = New System.Drawing.Point(301, 137)
        Me.t79.Name = "t79"
        Me.t79.Size = New System.Drawing.Size(305, 20)
        Me.t79.TabIndex = 5
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(9, 118)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 13)
        Me.Label89.TabIndex = 185
        Me.Label89.Text = "Fax:"
        '
        't78
        '
        Me.t78.ForeColor = System.Drawing.Color.Blue
        Me.t78.Location = New System.Drawing.Point(301, 115)
        Me.t78.Name = "t78"
        Me.t78.Size = New System.Drawing.Size(305, 20)
        Me.t78.TabIndex = 4
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(9, 96)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(25, 13)
        Me.Label90.TabIndex = 183
        Me.Label90.Text = "Tel:"
        '
        't77
        '
        Me.t77.ForeColor = System.Drawing.Color.Blue
        Me.t77.Location = New System.Drawing.Point(301, 93)
        Me.t77.Name = "t77"
        Me.t77.Size = New System.Drawing.Size(305, 20)
        Me.t77.TabIndex = 3
        '
        't76
        '
        Me.t76.ForeColor = System.Drawing.Color.Blue
        Me.t76.Location = New System.Drawing.Point(301, 71)
        Me.t76.Name = "t76"
        Me.t76.Size = New System.Drawing.Size(305, 20)
        Me.t76.TabIndex = 2
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(9, 52)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(38, 13)
        Me.Label94.TabIndex = 175
        Me.Label94.Text = "Name:"
        '
        't75
        '
        Me.t75.ForeColor = System.Drawing.Color.Blue
        Me.t75.Location = New System.Drawing.Point(301, 49)
        Me.t75.Name = "t75"
        Me.t75.Size = New System.Drawing.Size(305, 20)
        Me.t75.TabIndex = 1
        '
        't74
        '
        Me.t74.ForeColor = System.Drawing.Color.Blue
        Me.t74.Location = New System.Drawing.Point(301, 27)
        Me.t74.Name = "t74"
        Me.t74.Size = New System.Drawing.Size(305, 20)
        Me.t74.TabIndex = 0
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(9, 140)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(61, 13)
        Me.Label88.TabIndex = 187
        Me.Label88.Text = "Save && Exit"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(9, 74)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(79, 13)
        Me.Label91.TabIndex = 181
        Me.Label91.Text = "Contact Details"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(9, 30)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(80, 13)
        Me.Label97.TabIndex = 173
        Me.Label97.Text = "Address Details"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(298, 8)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(67, 13)
        Me.Label95.TabIndex = 137
        Me.Label95.Text = "Translated"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(9, 8)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(50, 13)
        Me.Label96.TabIndex = 136
        Me.Label96.Text = "Original"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Label159)
        Me.TabPage13.Controls.Add(Me.Label152)
        Me.TabPage13.Controls.Add(Me.t208)
        Me.TabPage13.Controls.Add(Me.t207)
        Me.TabPage13.Controls.Add(Me.t206)
        Me.TabPage13.Controls.Add(Me.Label153)
        Me.TabPage13.Controls.Add(Me.t205)
        Me.TabPage13.Controls.Add(Me.t204)
        Me.TabPage13.Controls.Add(Me.Label155)
        Me.TabPage13.Controls.Add(Me.Label156)
        Me.TabPage13.Controls.Add(Me.Label157)
        Me.TabPage13.Controls.Add(Me.Label158)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(655, 380)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Report"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(9, 96)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(123, 13)
        Me.Label159.TabIndex = 205
        Me.Label159.Text = "Health Care Professional"
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(9, 118)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(53, 13)
        Me.Label152.TabIndex = 202
        Me.Label152.Text = "Diagnosis"
        '
        't208
        '
        Me.t208.ForeColor = System.Drawing.Color.Blue
        Me.t208.Location = New System.Drawing.Point(301, 115)
        Me.t208.Name = "t208"
        Me.t208.Size = New System.Drawing.Size(305, 20)
        Me.t208.TabIndex = 194
        '
        't207
        '
        Me.t207.ForeColor = System.Drawing.Color.Blue
        Me.t207.Location = New System.Drawing.Point(301, 93)
        Me.t207.Name = "t207"
        Me.t207.Size = New System.Drawing.Size(305, 20)
        Me.t207.TabIndex = 193
        '
        't206
        '
        Me.t206.ForeColor = System.Drawing.Color.Blue
        Me.t206.Location = New System.Drawing.Point(301, 71)
        Me.t206.Name = "t206"
        Me.t206.Size = New System.Drawing.Size(305, 20)
        Me.t206.TabIndex = 192
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(9, 52)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(114, 13)
        Me.Label153.TabIndex = 200
        Me.Label153.Text = "CO (Carbon Monoxide)"
        '
        't205
        '
        Me.t205.ForeColor = System.Drawing.Color.Blue
        Me.t205.Location = New System.Drawing.Point(301, 49)
        Me.t205.Name = "t205"
        Me.t205.Size = New System.Drawing.Size(305, 20)
        Me.t205.TabIndex = 191
        '
        't204
        '
        Me.t204.ForeColor = System.Drawing.Color.Blue
        Me.t204.Location = New System.Drawing.Point(301, 27)
        Me.t204.Name = "t204"
        Me.t204.Size = New System.Drawing.Size(305, 20)
        Me.t204.TabIndex = 190
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(9, 74)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(75, 13)
        Me.Label155.TabIndex = 201
        Me.Label155.Text = "Patient Details"
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(9, 30)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(55, 13)
        Me.Label156.TabIndex = 199
        Me.Label156.Text = "Test Type"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label157.Location = New System.Drawing.Point(298, 8)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(67, 13)
        Me.Label157.TabIndex = 198
        Me.Label157.Text = "Translated"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label158.Location = New System.Drawing.Point(9, 8)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(50, 13)
        Me.Label158.TabIndex = 197
        Me.Label158.Text = "Original"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.newlang)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lang)
        Me.GroupBox1.Location = New System.Drawing.Point(377, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(310, 52)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select/Add Language"
        '
        'newlang
        '
        Me.newlang.Location = New System.Drawing.Point(97, 19)
        Me.newlang.Name = "newlang"
        Me.newlang.Size = New System.Drawing.Size(184, 20)
        Me.newlang.TabIndex = 2
        Me.newlang.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 22)
        Me.Label2.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Language:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lang
        '
        Me.lang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lang.FormattingEnabled = True
        Me.lang.Location = New System.Drawing.Point(97, 19)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(207, 21)
        Me.lang.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TabControl1)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(675, 431)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Translation"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(570, 501)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 21)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Save Translation"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(314, 501)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 21)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'languageid
        '
        Me.languageid.Location = New System.Drawing.Point(276, 26)
        Me.languageid.Name = "languageid"
        Me.languageid.Size = New System.Drawing.Size(41, 20)
        Me.languageid.TabIndex = 25
        Me.languageid.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(500, 501)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 21)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Label161)
        Me.TabPage14.Controls.Add(Me.t167)
        Me.TabPage14.Controls.Add(Me.Label162)
        Me.TabPage14.Controls.Add(Me.t166)
        Me.TabPage14.Controls.Add(Me.Label163)
        Me.TabPage14.Controls.Add(Me.t165)
        Me.TabPage14.Controls.Add(Me.Label164)
        Me.TabPage14.Controls.Add(Me.t164)
        Me.TabPage14.Controls.Add(Me.Label165)
        Me.TabPage14.Controls.Add(Me.t163)
        Me.TabPage14.Controls.Add(Me.Label166)
        Me.TabPage14.Controls.Add(Me.t162)
        Me.TabPage14.Controls.Add(Me.Label167)
        Me.TabPage14.Controls.Add(Me.t161)
        Me.TabPage14.Controls.Add(Me.Label168)
        Me.TabPage14.Controls.Add(Me.t160)
        Me.TabPage14.Controls.Add(Me.Label169)
        Me.TabPage14.Controls.Add(Me.t159)
        Me.TabPage14.Controls.Add(Me.Label170)
        Me.TabPage14.Controls.Add(Me.t158)
        Me.TabPage14.Controls.Add(Me.Label171)
        Me.TabPage14.Controls.Add(Me.t157)
        Me.TabPage14.Controls.Add(Me.Label172)
        Me.TabPage14.Controls.Add(Me.t156)
        Me.TabPage14.Controls.Add(Me.Label173)
        Me.TabPage14.Controls.Add(Me.Label174)
        Me.TabPage14.Controls.Add(Me.Label175)
        Me.TabPage14.Controls.Add(Me.t155)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(655, 380)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "N Test (3)"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(9, 294)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(79, 13)
        Me.Label161.TabIndex = 212
        Me.Label161.Text = "up to 5 minutes"
        '
        't167
        '
        Me.t167.ForeColor = System.Drawing.Color.Blue
        Me.t167.Location = New System.Drawing.Point(335, 291)
        Me.t167.Name = "t167"
        Me.t167.Size = New System.Drawing.Size(305, 20)
        Me.t167.TabIndex = 194
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(9, 272)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(73, 13)
        Me.Label162.TabIndex = 211
        Me.Label162.Text = "6 - 29 minutes"
        '
        't166
        '
        Me.t166.ForeColor = System.Drawing.Color.Blue
        Me.t166.Location = New System.Drawing.Point(335, 269)
        Me.t166.Name = "t166"
        Me.t166.Size = New System.Drawing.Size(305, 20)
        Me.t166.TabIndex = 193
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(9, 250)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(80, 13)
        Me.Label163.TabIndex = 210
        Me.Label163.Text = "30 minutes plus"
        '
        't165
        '
        Me.t165.ForeColor = System.Drawing.Color.Blue
        Me.t165.Location = New System.Drawing.Point(335, 247)
        Me.t165.Name = "t165"
        Me.t165.Size = New System.Drawing.Size(305, 20)
        Me.t165.TabIndex = 192
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(9, 228)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(41, 13)
        Me.Label164.TabIndex = 209
        Me.Label164.Text = "20 plus"
        '
        't164
        '
        Me.t164.ForeColor = System.Drawing.Color.Blue
        Me.t164.Location = New System.Drawing.Point(335, 225)
        Me.t164.Name = "t164"
        Me.t164.Size = New System.Drawing.Size(305, 20)
        Me.t164.TabIndex = 191
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(9, 206)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(40, 13)
        Me.Label165.TabIndex = 208
        Me.Label165.Text = "10 - 20"
        '
        't163
        '
        Me.t163.ForeColor = System.Drawing.Color.Blue
        Me.t163.Location = New System.Drawing.Point(335, 203)
        Me.t163.Name = "t163"
        Me.t163.Size = New System.Drawing.Size(305, 20)
        Me.t163.TabIndex = 190
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(9, 184)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(46, 13)
        Me.Label166.TabIndex = 207
        Me.Label166.Text = "9 or less"
        '
        't162
        '
        Me.t162.ForeColor = System.Drawing.Color.Blue
        Me.t162.Location = New System.Drawing.Point(335, 181)
        Me.t162.Name = "t162"
        Me.t162.Size = New System.Drawing.Size(305, 20)
        Me.t162.TabIndex = 189
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(9, 162)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(64, 13)
        Me.Label167.TabIndex = 206
        Me.Label167.Text = "31 plus ppm"
        '
        't161
        '
        Me.t161.ForeColor = System.Drawing.Color.Blue
        Me.t161.Location = New System.Drawing.Point(335, 159)
        Me.t161.Name = "t161"
        Me.t161.Size = New System.Drawing.Size(305, 20)
        Me.t161.TabIndex = 188
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(9, 140)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(63, 13)
        Me.Label168.TabIndex = 205
        Me.Label168.Text = "26 - 30 ppm"
        '
        't160
        '
        Me.t160.ForeColor = System.Drawing.Color.Blue
        Me.t160.Location = New System.Drawing.Point(335, 137)
        Me.t160.Name = "t160"
        Me.t160.Size = New System.Drawing.Size(305, 20)
        Me.t160.TabIndex = 187
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(9, 118)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(63, 13)
        Me.Label169.TabIndex = 204
        Me.Label169.Text = "21 - 25 ppm"
        '
        't159
        '
        Me.t159.ForeColor = System.Drawing.Color.Blue
        Me.t159.Location = New System.Drawing.Point(335, 115)
        Me.t159.Name = "t159"
        Me.t159.Size = New System.Drawing.Size(305, 20)
        Me.t159.TabIndex = 186
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(9, 96)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(63, 13)
        Me.Label170.TabIndex = 203
        Me.Label170.Text = "16 - 20 ppm"
        '
        't158
        '
        Me.t158.ForeColor = System.Drawing.Color.Blue
        Me.t158.Location = New System.Drawing.Point(335, 93)
        Me.t158.Name = "t158"
        Me.t158.Size = New System.Drawing.Size(305, 20)
        Me.t158.TabIndex = 185
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(9, 74)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(63, 13)
        Me.Label171.TabIndex = 202
        Me.Label171.Text = "11 - 15 ppm"
        '
        't157
        '
        Me.t157.ForeColor = System.Drawing.Color.Blue
        Me.t157.Location = New System.Drawing.Point(335, 71)
        Me.t157.Name = "t157"
        Me.t157.Size = New System.Drawing.Size(305, 20)
        Me.t157.TabIndex = 184
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(9, 52)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(57, 13)
        Me.Label172.TabIndex = 201
        Me.Label172.Text = "7 - 10 ppm"
        '
        't156
        '
        Me.t156.ForeColor = System.Drawing.Color.Blue
        Me.t156.Location = New System.Drawing.Point(335, 49)
        Me.t156.Name = "t156"
        Me.t156.Size = New System.Drawing.Size(305, 20)
        Me.t156.TabIndex = 183
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label173.Location = New System.Drawing.Point(332, 8)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(67, 13)
        Me.Label173.TabIndex = 200
        Me.Label173.Text = "Translated"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(9, 8)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(50, 13)
        Me.Label174.TabIndex = 199
        Me.Label174.Text = "Original"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(9, 30)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(51, 13)
        Me.Label175.TabIndex = 198
        Me.Label175.Text = "0 - 6 ppm"
        '
        't155
        '
        Me.t155.ForeColor = System.Drawing.Color.Blue
        Me.t155.Location = New System.Drawing.Point(335, 27)
        Me.t155.Name = "t155"
        Me.t155.Size = New System.Drawing.Size(305, 20)
        Me.t155.TabIndex = 182
        '
        'translate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.languageid)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Location = New System.Drawing.Point(79, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "translate"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "translate"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lang As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents t30 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents t29 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents t28 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents t27 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents t26 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents t25 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents t24 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents t23 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents t22 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents t21 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents t20 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents t19 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents t18 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents t17 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents t16 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents t15 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents t37 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents t36 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents t35 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents t34 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents t33 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents t32 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents t31 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents t43 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents t42 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents t41 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents t40 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents t39 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents t38 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents t55 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents t54 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents t53 As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents t52 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents t51 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents t50 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents t49 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents t48 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents t47 As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents t46 As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents t45 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents t44 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents t56 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents t72 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents t71 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents t70 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents t69 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents t68 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents t67 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents t66 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents t65 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents t64 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents t63 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents t62 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents t61 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents t60 As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents t59 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents t58 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents t57 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents t73 As System.Windows.Forms.TextBox
    Friend WithEvents t14 As System.Windows.Forms.TextBox
    Friend WithEvents t13 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents t12 As System.Windows.Forms.TextBox
    Friend WithEvents t11 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents t10 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents t80 As System.Windows.Forms.TextBox
    Friend WithEvents t79 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents t78 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents t77 As System.Windows.Forms.TextBox
    Friend WithEvents t76 As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents t75 As System.Windows.Forms.TextBox
    Friend WithEvents t74 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents t96 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents t95 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents t94 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents t93 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents t92 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents t91 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents t90 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents t89 As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents t88 As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents t87 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents t86 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents t85 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents t84 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents t83 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents t82 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents t81 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents t111 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents t110 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents t108 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents t107 As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents t106 As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents t105 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents t104 As System.Windows.Forms.TextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents t103 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents t102 As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents t101 As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents t100 As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents t99 As System.Windows.Forms.TextBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents t98 As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents t97 As System.Windows.Forms.TextBox
    Friend WithEvents t109 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents t115 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents t114 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents t113 As System.Windows.Forms.TextBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents t112 As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents t118 As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents t117 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents t116 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents t119 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents t120 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents t123 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents t122 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents t121 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents newlang As System.Windows.Forms.TextBox
    Friend WithEvents languageid As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents t126 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents t125 As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents t124 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents t127 As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents t208 As System.Windows.Forms.TextBox
    Friend WithEvents t207 As System.Windows.Forms.TextBox
    Friend WithEvents t206 As System.Windows.Forms.TextBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents t205 As System.Windows.Forms.TextBox
    Friend WithEvents t204 As System.Windows.Forms.TextBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents t167 As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents t166 As System.Windows.Forms.TextBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents t165 As System.Windows.Forms.TextBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents t164 As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents t163 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents t162 As System.Windows.Forms.TextBox
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents t161 As System.Windows.Forms.TextBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents t160 As System.Windows.Forms.TextBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents t159 As System.Windows.Forms.TextBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents t158 As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents t157 As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents t156 As System.Windows.Forms.TextBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents t155 As System.Windows.Forms.TextBox
End Class
