<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nicodep
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(nicodep))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.q1_4 = New System.Windows.Forms.RadioButton
        Me.q1_3 = New System.Windows.Forms.RadioButton
        Me.q1_2 = New System.Windows.Forms.RadioButton
        Me.q1_1 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.q2_2 = New System.Windows.Forms.RadioButton
        Me.q2_1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.q3_2 = New System.Windows.Forms.RadioButton
        Me.q3_1 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.q4_4 = New System.Windows.Forms.RadioButton
        Me.q4_3 = New System.Windows.Forms.RadioButton
        Me.q4_2 = New System.Windows.Forms.RadioButton
        Me.q4_1 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.q5_2 = New System.Windows.Forms.RadioButton
        Me.q5_1 = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.q6_2 = New System.Windows.Forms.RadioButton
        Me.q6_1 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.resultdesc = New System.Windows.Forms.Label
        Me.resultval = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.result1 = New System.Windows.Forms.TextBox
        Me.result2 = New System.Windows.Forms.TextBox
        Me.result3 = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 19)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Fagerström Test"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.q1_4)
        Me.GroupBox1.Controls.Add(Me.q1_3)
        Me.GroupBox1.Controls.Add(Me.q1_2)
        Me.GroupBox1.Controls.Add(Me.q1_1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(313, 133)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Question 1"
        '
        'q1_4
        '
        Me.q1_4.AutoSize = True
        Me.q1_4.Location = New System.Drawing.Point(9, 105)
        Me.q1_4.Name = "q1_4"
        Me.q1_4.Size = New System.Drawing.Size(101, 17)
        Me.q1_4.TabIndex = 21
        Me.q1_4.Text = "After 60 minutes"
        Me.q1_4.UseVisualStyleBackColor = True
        '
        'q1_3
        '
        Me.q1_3.AutoSize = True
        Me.q1_3.Location = New System.Drawing.Point(9, 82)
        Me.q1_3.Name = "q1_3"
        Me.q1_3.Size = New System.Drawing.Size(97, 17)
        Me.q1_3.TabIndex = 20
        Me.q1_3.Text = "31 - 60 minutes"
        Me.q1_3.UseVisualStyleBackColor = True
        '
        'q1_2
        '
        Me.q1_2.AutoSize = True
        Me.q1_2.Location = New System.Drawing.Point(9, 59)
        Me.q1_2.Name = "q1_2"
        Me.q1_2.Size = New System.Drawing.Size(91, 17)
        Me.q1_2.TabIndex = 19
        Me.q1_2.Text = "6 - 30 minutes"
        Me.q1_2.UseVisualStyleBackColor = True
        '
        'q1_1
        '
        Me.q1_1.AutoSize = True
        Me.q1_1.Location = New System.Drawing.Point(9, 36)
        Me.q1_1.Name = "q1_1"
        Me.q1_1.Size = New System.Drawing.Size(103, 17)
        Me.q1_1.TabIndex = 18
        Me.q1_1.Text = "Within 5 minutes"
        Me.q1_1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(297, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "How soon after you wake up do you have your first cigarette?"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.q2_2)
        Me.GroupBox2.Controls.Add(Me.q2_1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 189)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(313, 98)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Question 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(236, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "forbidden. e.g. Churches, libraries, cinemas etc..."
        '
        'q2_2
        '
        Me.q2_2.AutoSize = True
        Me.q2_2.Location = New System.Drawing.Point(9, 72)
        Me.q2_2.Name = "q2_2"
        Me.q2_2.Size = New System.Drawing.Size(39, 17)
        Me.q2_2.TabIndex = 20
        Me.q2_2.Text = "No"
        Me.q2_2.UseVisualStyleBackColor = True
        '
        'q2_1
        '
        Me.q2_1.AutoSize = True
        Me.q2_1.Location = New System.Drawing.Point(9, 49)
        Me.q2_1.Name = "q2_1"
        Me.q2_1.Size = New System.Drawing.Size(43, 17)
        Me.q2_1.TabIndex = 18
        Me.q2_1.Text = "Yes"
        Me.q2_1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(298, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Do you find it difficult to refrain from smoking places where it is"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.q3_2)
        Me.GroupBox3.Controls.Add(Me.q3_1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 293)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(313, 87)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Question 3"
        '
        'q3_2
        '
        Me.q3_2.AutoSize = True
        Me.q3_2.Location = New System.Drawing.Point(9, 59)
        Me.q3_2.Name = "q3_2"
        Me.q3_2.Size = New System.Drawing.Size(68, 17)
        Me.q3_2.TabIndex = 19
        Me.q3_2.Text = "All others"
        Me.q3_2.UseVisualStyleBackColor = True
        '
        'q3_1
        '
        Me.q3_1.AutoSize = True
        Me.q3_1.Location = New System.Drawing.Point(9, 36)
        Me.q3_1.Name = "q3_1"
        Me.q3_1.Size = New System.Drawing.Size(153, 17)
        Me.q3_1.TabIndex = 18
        Me.q3_1.Text = "The first one in the morning"
        Me.q3_1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(238, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Which cigarette would you most hate to give up?"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.q4_4)
        Me.GroupBox4.Controls.Add(Me.q4_3)
        Me.GroupBox4.Controls.Add(Me.q4_2)
        Me.GroupBox4.Controls.Add(Me.q4_1)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(343, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(313, 133)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Question 4"
        '
        'q4_4
        '
        Me.q4_4.AutoSize = True
        Me.q4_4.Location = New System.Drawing.Point(9, 105)
        Me.q4_4.Name = "q4_4"
        Me.q4_4.Size = New System.Drawing.Size(75, 17)
        Me.q4_4.TabIndex = 21
        Me.q4_4.Text = "31 or more"
        Me.q4_4.UseVisualStyleBackColor = True
        '
        'q4_3
        '
        Me.q4_3.AutoSize = True
        Me.q4_3.Location = New System.Drawing.Point(9, 82)
        Me.q4_3.Name = "q4_3"
        Me.q4_3.Size = New System.Drawing.Size(58, 17)
        Me.q4_3.TabIndex = 20
        Me.q4_3.Text = "21 - 30"
        Me.q4_3.UseVisualStyleBackColor = True
        '
        'q4_2
        '
        Me.q4_2.AutoSize = True
        Me.q4_2.Location = New System.Drawing.Point(9, 59)
        Me.q4_2.Name = "q4_2"
        Me.q4_2.Size = New System.Drawing.Size(58, 17)
        Me.q4_2.TabIndex = 19
        Me.q4_2.Text = "11 - 20"
        Me.q4_2.UseVisualStyleBackColor = True
        '
        'q4_1
        '
        Me.q4_1.AutoSize = True
        Me.q4_1.Location = New System.Drawing.Point(9, 36)
        Me.q4_1.Name = "q4_1"
        Me.q4_1.Size = New System.Drawing.Size(78, 17)
        Me.q4_1.TabIndex = 18
        Me.q4_1.Text = "10 or fewer"
        Me.q4_1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(219, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "How many cigarettes do you smoke per day?"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.q5_2)
        Me.GroupBox5.Controls.Add(Me.q5_1)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(343, 189)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(313, 98)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Question 5"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "than during the rest of the day?"
        '
        'q5_2
        '
        Me.q5_2.AutoSize = True
        Me.q5_2.Location = New System.Drawing.Point(9, 72)
        Me.q5_2.Name = "q5_2"
        Me.q5_2.Size = New System.Drawing.Size(39, 17)
        Me.q5_2.TabIndex = 20
        Me.q5_2.Text = "No"
        Me.q5_2.UseVisualStyleBackColor = True
        '
        'q5_1
        '
        Me.q5_1.AutoSize = True
        Me.q5_1.Location = New System.Drawing.Point(9, 49)
        Me.q5_1.Name = "q5_1"
        Me.q5_1.Size = New System.Drawing.Size(43, 17)
        Me.q5_1.TabIndex = 18
        Me.q5_1.Text = "Yes"
        Me.q5_1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(287, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Do you smoke more often during the first hours after waking"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.q6_2)
        Me.GroupBox6.Controls.Add(Me.q6_1)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Location = New System.Drawing.Point(343, 293)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(313, 87)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Question 6"
        '
        'q6_2
        '
        Me.q6_2.AutoSize = True
        Me.q6_2.Location = New System.Drawing.Point(9, 59)
        Me.q6_2.Name = "q6_2"
        Me.q6_2.Size = New System.Drawing.Size(39, 17)
        Me.q6_2.TabIndex = 19
        Me.q6_2.Text = "No"
        Me.q6_2.UseVisualStyleBackColor = True
        '
        'q6_1
        '
        Me.q6_1.AutoSize = True
        Me.q6_1.Location = New System.Drawing.Point(9, 36)
        Me.q6_1.Name = "q6_1"
        Me.q6_1.Size = New System.Drawing.Size(43, 17)
        Me.q6_1.TabIndex = 18
        Me.q6_1.Text = "Yes"
        Me.q6_1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(261, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Do you smoke even if you are in bed most of the day?"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.resultdesc)
        Me.GroupBox7.Controls.Add(Me.resultval)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 386)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(491, 87)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Result"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(258, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "and the withdrawal symptons are likely to be stronger."
        '
        'resultdesc
        '
        Me.resultdesc.AutoSize = True
        Me.resultdesc.Location = New System.Drawing.Point(58, 22)
        Me.resultdesc.MinimumSize = New System.Drawing.Size(400, 13)
        Me.resultdesc.Name = "resultdesc"
        Me.resultdesc.Size = New System.Drawing.Size(400, 13)
        Me.resultdesc.TabIndex = 19
        '
        'resultval
        '
        Me.resultval.BackColor = System.Drawing.Color.Cyan
        Me.resultval.Location = New System.Drawing.Point(6, 19)
        Me.resultval.Name = "resultval"
        Me.resultval.ReadOnly = True
        Me.resultval.Size = New System.Drawing.Size(46, 20)
        Me.resultval.TabIndex = 18
        Me.resultval.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(471, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "The higher your score, the more likely you are to have withdrawal symptons if you" & _
            " give up smoking,"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(523, 398)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 21)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(523, 424)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 21)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Restart Test"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(312, 484)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'result1
        '
        Me.result1.Location = New System.Drawing.Point(536, 451)
        Me.result1.Name = "result1"
        Me.result1.Size = New System.Drawing.Size(100, 20)
        Me.result1.TabIndex = 16
        Me.result1.Visible = False
        '
        'result2
        '
        Me.result2.Location = New System.Drawing.Point(535, 477)
        Me.result2.Name = "result2"
        Me.result2.Size = New System.Drawing.Size(100, 20)
        Me.result2.TabIndex = 17
        Me.result2.Visible = False
        '
        'result3
        '
        Me.result3.Location = New System.Drawing.Point(429, 477)
        Me.result3.Name = "result3"
        Me.result3.Size = New System.Drawing.Size(100, 20)
        Me.result3.TabIndex = 18
        Me.result3.Visible = False
        '
        'nicodep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.result3)
        Me.Controls.Add(Me.result2)
        Me.Controls.Add(Me.result1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Location = New System.Drawing.Point(79, 0)
        Me.Name = "nicodep"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "nicodep"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents q1_4 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_3 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents q2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents q3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q3_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents q5_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q5_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents q4_4 As System.Windows.Forms.RadioButton
    Friend WithEvents q4_3 As System.Windows.Forms.RadioButton
    Friend WithEvents q4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q4_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents q6_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q6_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents resultdesc As System.Windows.Forms.Label
    Friend WithEvents resultval As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents result1 As System.Windows.Forms.TextBox
    Friend WithEvents result2 As System.Windows.Forms.TextBox
    Friend WithEvents result3 As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
