<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class printout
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.hcp = New System.Windows.Forms.CheckBox
        Me.pi = New System.Windows.Forms.CheckBox
        Me.tr = New System.Windows.Forms.CheckBox
        Me.gr = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.preview = New System.Windows.Forms.PictureBox
        Me.datepanel = New System.Windows.Forms.Panel
        Me.readingto = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.readingfrom = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.preview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.datepanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Use the tick boxes below to select the items to print"
        '
        'hcp
        '
        Me.hcp.AutoSize = True
        Me.hcp.Location = New System.Drawing.Point(15, 37)
        Me.hcp.Name = "hcp"
        Me.hcp.Size = New System.Drawing.Size(197, 17)
        Me.hcp.TabIndex = 1
        Me.hcp.Text = "Health Care Professional Information"
        Me.hcp.UseVisualStyleBackColor = True
        '
        'pi
        '
        Me.pi.AutoSize = True
        Me.pi.Location = New System.Drawing.Point(15, 60)
        Me.pi.Name = "pi"
        Me.pi.Size = New System.Drawing.Size(114, 17)
        Me.pi.TabIndex = 2
        Me.pi.Text = "Patient Information"
        Me.pi.UseVisualStyleBackColor = True
        '
        'tr
        '
        Me.tr.AutoSize = True
        Me.tr.Location = New System.Drawing.Point(15, 83)
        Me.tr.Name = "tr"
        Me.tr.Size = New System.Drawing.Size(105, 17)
        Me.tr.TabIndex = 4
        Me.tr.Text = "Table Of Results"
        Me.tr.UseVisualStyleBackColor = True
        '
        'gr
        '
        Me.gr.AutoSize = True
        Me.gr.Location = New System.Drawing.Point(15, 106)
        Me.gr.Name = "gr"
        Me.gr.Size = New System.Drawing.Size(118, 17)
        Me.gr.TabIndex = 5
        Me.gr.Text = "Graph(s) Of Results"
        Me.gr.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(536, 178)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Print Results"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.preview)
        Me.GroupBox1.Location = New System.Drawing.Point(286, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(325, 161)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Logo"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button3.Location = New System.Drawing.Point(192, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(127, 21)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Clear Logo"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.Location = New System.Drawing.Point(6, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(127, 21)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Select Logo File"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'preview
        '
        Me.preview.Location = New System.Drawing.Point(6, 49)
        Me.preview.Name = "preview"
        Me.preview.Size = New System.Drawing.Size(313, 106)
        Me.preview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.preview.TabIndex = 0
        Me.preview.TabStop = False
        '
        'datepanel
        '
        Me.datepanel.Controls.Add(Me.readingto)
        Me.datepanel.Controls.Add(Me.Label3)
        Me.datepanel.Controls.Add(Me.readingfrom)
        Me.datepanel.Controls.Add(Me.Label2)
        Me.datepanel.Location = New System.Drawing.Point(7, 170)
        Me.datepanel.Name = "datepanel"
        Me.datepanel.Size = New System.Drawing.Size(412, 35)
        Me.datepanel.TabIndex = 10
        Me.datepanel.Visible = False
        '
        'readingto
        '
        Me.readingto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.readingto.Location = New System.Drawing.Point(308, 11)
        Me.readingto.Name = "readingto"
        Me.readingto.Size = New System.Drawing.Size(95, 20)
        Me.readingto.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(257, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "and"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'readingfrom
        '
        Me.readingfrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.readingfrom.Location = New System.Drawing.Point(156, 11)
        Me.readingfrom.Name = "readingfrom"
        Me.readingfrom.Size = New System.Drawing.Size(95, 20)
        Me.readingfrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Readings between:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.Location = New System.Drawing.Point(425, 178)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "Cancel"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'printout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(625, 210)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.datepanel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gr)
        Me.Controls.Add(Me.tr)
        Me.Controls.Add(Me.pi)
        Me.Controls.Add(Me.hcp)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "printout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Items To Print"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.preview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.datepanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents hcp As System.Windows.Forms.CheckBox
    Friend WithEvents pi As System.Windows.Forms.CheckBox
    Friend WithEvents tr As System.Windows.Forms.CheckBox
    Friend WithEvents gr As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents preview As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents datepanel As System.Windows.Forms.Panel
    Friend WithEvents readingto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents readingfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
