<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nicotest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(nicotest))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.q2_3 = New System.Windows.Forms.RadioButton
        Me.q2_2 = New System.Windows.Forms.RadioButton
        Me.q2_1 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.q1_7 = New System.Windows.Forms.RadioButton
        Me.q1_6 = New System.Windows.Forms.RadioButton
        Me.q1_5 = New System.Windows.Forms.RadioButton
        Me.q1_4 = New System.Windows.Forms.RadioButton
        Me.q1_3 = New System.Windows.Forms.RadioButton
        Me.q1_2 = New System.Windows.Forms.RadioButton
        Me.q1_1 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.q3_3 = New System.Windows.Forms.RadioButton
        Me.q3_2 = New System.Windows.Forms.RadioButton
        Me.q3_1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.result = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.result1 = New System.Windows.Forms.TextBox
        Me.result2 = New System.Windows.Forms.TextBox
        Me.result3 = New System.Windows.Forms.TextBox
        Me.result4 = New System.Windows.Forms.TextBox
        Me.result5 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.q2_3)
        Me.GroupBox4.Controls.Add(Me.q2_2)
        Me.GroupBox4.Controls.Add(Me.q2_1)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(343, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(313, 108)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Question 2"
        '
        'q2_3
        '
        Me.q2_3.AutoSize = True
        Me.q2_3.Location = New System.Drawing.Point(9, 82)
        Me.q2_3.Name = "q2_3"
        Me.q2_3.Size = New System.Drawing.Size(59, 17)
        Me.q2_3.TabIndex = 20
        Me.q2_3.Text = "20 plus"
        Me.q2_3.UseVisualStyleBackColor = True
        '
        'q2_2
        '
        Me.q2_2.AutoSize = True
        Me.q2_2.Location = New System.Drawing.Point(9, 59)
        Me.q2_2.Name = "q2_2"
        Me.q2_2.Size = New System.Drawing.Size(58, 17)
        Me.q2_2.TabIndex = 19
        Me.q2_2.Text = "10 - 20"
        Me.q2_2.UseVisualStyleBackColor = True
        '
        'q2_1
        '
        Me.q2_1.AutoSize = True
        Me.q2_1.Location = New System.Drawing.Point(9, 36)
        Me.q2_1.Name = "q2_1"
        Me.q2_1.Size = New System.Drawing.Size(64, 17)
        Me.q2_1.TabIndex = 18
        Me.q2_1.Text = "9 or less"
        Me.q2_1.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.q1_7)
        Me.GroupBox1.Controls.Add(Me.q1_6)
        Me.GroupBox1.Controls.Add(Me.q1_5)
        Me.GroupBox1.Controls.Add(Me.q1_4)
        Me.GroupBox1.Controls.Add(Me.q1_3)
        Me.GroupBox1.Controls.Add(Me.q1_2)
        Me.GroupBox1.Controls.Add(Me.q1_1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(313, 222)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Question 1"
        '
        'q1_7
        '
        Me.q1_7.AutoSize = True
        Me.q1_7.Location = New System.Drawing.Point(9, 174)
        Me.q1_7.Name = "q1_7"
        Me.q1_7.Size = New System.Drawing.Size(82, 17)
        Me.q1_7.TabIndex = 24
        Me.q1_7.Text = "31 plus ppm"
        Me.q1_7.UseVisualStyleBackColor = True
        '
        'q1_6
        '
        Me.q1_6.AutoSize = True
        Me.q1_6.Location = New System.Drawing.Point(9, 151)
        Me.q1_6.Name = "q1_6"
        Me.q1_6.Size = New System.Drawing.Size(81, 17)
        Me.q1_6.TabIndex = 23
        Me.q1_6.Text = "26 - 30 ppm"
        Me.q1_6.UseVisualStyleBackColor = True
        '
        'q1_5
        '
        Me.q1_5.AutoSize = True
        Me.q1_5.Location = New System.Drawing.Point(9, 128)
        Me.q1_5.Name = "q1_5"
        Me.q1_5.Size = New System.Drawing.Size(81, 17)
        Me.q1_5.TabIndex = 22
        Me.q1_5.Text = "21 - 25 ppm"
        Me.q1_5.UseVisualStyleBackColor = True
        '
        'q1_4
        '
        Me.q1_4.AutoSize = True
        Me.q1_4.Location = New System.Drawing.Point(9, 105)
        Me.q1_4.Name = "q1_4"
        Me.q1_4.Size = New System.Drawing.Size(81, 17)
        Me.q1_4.TabIndex = 21
        Me.q1_4.Text = "16 - 20 ppm"
        Me.q1_4.UseVisualStyleBackColor = True
        '
        'q1_3
        '
        Me.q1_3.AutoSize = True
        Me.q1_3.Location = New System.Drawing.Point(9, 82)
        Me.q1_3.Name = "q1_3"
        Me.q1_3.Size = New System.Drawing.Size(81, 17)
        Me.q1_3.TabIndex = 20
        Me.q1_3.Text = "11 - 15 ppm"
        Me.q1_3.UseVisualStyleBackColor = True
        '
        'q1_2
        '
        Me.q1_2.AutoSize = True
        Me.q1_2.Location = New System.Drawing.Point(9, 59)
        Me.q1_2.Name = "q1_2"
        Me.q1_2.Size = New System.Drawing.Size(75, 17)
        Me.q1_2.TabIndex = 19
        Me.q1_2.Text = "7 - 10 ppm"
        Me.q1_2.UseVisualStyleBackColor = True
        '
        'q1_1
        '
        Me.q1_1.AutoSize = True
        Me.q1_1.Location = New System.Drawing.Point(9, 36)
        Me.q1_1.Name = "q1_1"
        Me.q1_1.Size = New System.Drawing.Size(69, 17)
        Me.q1_1.TabIndex = 18
        Me.q1_1.Text = "0 - 6 ppm"
        Me.q1_1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "What was your PPM reading?"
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
        Me.Label1.Size = New System.Drawing.Size(127, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "NiCOdep® Test"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.q3_3)
        Me.GroupBox2.Controls.Add(Me.q3_2)
        Me.GroupBox2.Controls.Add(Me.q3_1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(343, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(313, 108)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Question 3"
        '
        'q3_3
        '
        Me.q3_3.AutoSize = True
        Me.q3_3.Location = New System.Drawing.Point(9, 82)
        Me.q3_3.Name = "q3_3"
        Me.q3_3.Size = New System.Drawing.Size(97, 17)
        Me.q3_3.TabIndex = 20
        Me.q3_3.Text = "up to 5 minutes"
        Me.q3_3.UseVisualStyleBackColor = True
        '
        'q3_2
        '
        Me.q3_2.AutoSize = True
        Me.q3_2.Location = New System.Drawing.Point(9, 59)
        Me.q3_2.Name = "q3_2"
        Me.q3_2.Size = New System.Drawing.Size(91, 17)
        Me.q3_2.TabIndex = 19
        Me.q3_2.Text = "6 - 29 minutes"
        Me.q3_2.UseVisualStyleBackColor = True
        '
        'q3_1
        '
        Me.q3_1.AutoSize = True
        Me.q3_1.Location = New System.Drawing.Point(9, 36)
        Me.q3_1.Name = "q3_1"
        Me.q3_1.Size = New System.Drawing.Size(98, 17)
        Me.q3_1.TabIndex = 18
        Me.q3_1.Text = "30 minutes plus"
        Me.q3_1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(284, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "How long do you wait before your first cigarette of the day?"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.result)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 278)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(502, 191)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Results"
        '
        'result
        '
        Me.result.Location = New System.Drawing.Point(6, 16)
        Me.result.Name = "result"
        Me.result.Size = New System.Drawing.Size(490, 167)
        Me.result.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(529, 282)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(127, 23)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(529, 311)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(127, 23)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Restart Test"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(312, 491)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'result1
        '
        Me.result1.Location = New System.Drawing.Point(543, 345)
        Me.result1.Name = "result1"
        Me.result1.Size = New System.Drawing.Size(100, 20)
        Me.result1.TabIndex = 26
        Me.result1.Visible = False
        '
        'result2
        '
        Me.result2.Location = New System.Drawing.Point(543, 371)
        Me.result2.Name = "result2"
        Me.result2.Size = New System.Drawing.Size(100, 20)
        Me.result2.TabIndex = 27
        Me.result2.Visible = False
        '
        'result3
        '
        Me.result3.Location = New System.Drawing.Point(543, 397)
        Me.result3.Name = "result3"
        Me.result3.Size = New System.Drawing.Size(100, 20)
        Me.result3.TabIndex = 28
        Me.result3.Visible = False
        '
        'result4
        '
        Me.result4.Location = New System.Drawing.Point(543, 423)
        Me.result4.Name = "result4"
        Me.result4.Size = New System.Drawing.Size(100, 20)
        Me.result4.TabIndex = 29
        Me.result4.Visible = False
        '
        'result5
        '
        Me.result5.Location = New System.Drawing.Point(543, 449)
        Me.result5.Name = "result5"
        Me.result5.Size = New System.Drawing.Size(100, 20)
        Me.result5.TabIndex = 30
        Me.result5.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'nicotest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.result5)
        Me.Controls.Add(Me.result4)
        Me.Controls.Add(Me.result3)
        Me.Controls.Add(Me.result2)
        Me.Controls.Add(Me.result1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Location = New System.Drawing.Point(79, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "nicotest"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "nicotest"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents q2_3 As System.Windows.Forms.RadioButton
    Friend WithEvents q2_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q2_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents q1_4 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_3 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents q1_7 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_6 As System.Windows.Forms.RadioButton
    Friend WithEvents q1_5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents q3_3 As System.Windows.Forms.RadioButton
    Friend WithEvents q3_2 As System.Windows.Forms.RadioButton
    Friend WithEvents q3_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents result As System.Windows.Forms.Label
    Friend WithEvents result1 As System.Windows.Forms.TextBox
    Friend WithEvents result2 As System.Windows.Forms.TextBox
    Friend WithEvents result3 As System.Windows.Forms.TextBox
    Friend WithEvents result4 As System.Windows.Forms.TextBox
    Friend WithEvents result5 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
