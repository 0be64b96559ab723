<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class addpatient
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.patientid = New System.Windows.Forms.TextBox
        Me.addr5 = New System.Windows.Forms.TextBox
        Me.addr4 = New System.Windows.Forms.TextBox
        Me.addr2 = New System.Windows.Forms.TextBox
        Me.postcode = New System.Windows.Forms.TextBox
        Me.addr3 = New System.Windows.Forms.TextBox
        Me.addr1 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.title = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.patientno = New System.Windows.Forms.TextBox
        Me.firstname = New System.Windows.Forms.TextBox
        Me.surname = New System.Windows.Forms.TextBox
        Me.label66 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.dob = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.sex = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(226, 179)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'patientid
        '
        Me.patientid.Location = New System.Drawing.Point(560, 138)
        Me.patientid.Name = "patientid"
        Me.patientid.Size = New System.Drawing.Size(34, 20)
        Me.patientid.TabIndex = 1
        '
        'addr5
        '
        Me.addr5.Location = New System.Drawing.Point(428, 112)
        Me.addr5.MaxLength = 255
        Me.addr5.Name = "addr5"
        Me.addr5.Size = New System.Drawing.Size(196, 20)
        Me.addr5.TabIndex = 56
        '
        'addr4
        '
        Me.addr4.Location = New System.Drawing.Point(428, 85)
        Me.addr4.MaxLength = 255
        Me.addr4.Name = "addr4"
        Me.addr4.Size = New System.Drawing.Size(196, 20)
        Me.addr4.TabIndex = 55
        '
        'addr2
        '
        Me.addr2.Location = New System.Drawing.Point(428, 33)
        Me.addr2.MaxLength = 255
        Me.addr2.Name = "addr2"
        Me.addr2.Size = New System.Drawing.Size(196, 20)
        Me.addr2.TabIndex = 53
        '
        'postcode
        '
        Me.postcode.Location = New System.Drawing.Point(428, 138)
        Me.postcode.MaxLength = 20
        Me.postcode.Name = "postcode"
        Me.postcode.Size = New System.Drawing.Size(104, 20)
        Me.postcode.TabIndex = 57
        '
        'addr3
        '
        Me.addr3.Location = New System.Drawing.Point(428, 59)
        Me.addr3.MaxLength = 255
        Me.addr3.Name = "addr3"
        Me.addr3.Size = New System.Drawing.Size(196, 20)
        Me.addr3.TabIndex = 54
        '
        'addr1
        '
        Me.addr1.Location = New System.Drawing.Point(428, 7)
        Me.addr1.MaxLength = 255
        Me.addr1.Name = "addr1"
        Me.addr1.Size = New System.Drawing.Size(196, 20)
        Me.addr1.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(342, 141)
        Me.Label7.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Postcode:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(342, 10)
        Me.Label6.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Address:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(129, 7)
        Me.title.MaxLength = 50
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(62, 20)
        Me.title.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(43, 10)
        Me.Label3.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Title:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'patientno
        '
        Me.patientno.Location = New System.Drawing.Point(129, 112)
        Me.patientno.MaxLength = 10
        Me.patientno.Name = "patientno"
        Me.patientno.Size = New System.Drawing.Size(71, 20)
        Me.patientno.TabIndex = 50
        '
        'firstname
        '
        Me.firstname.Location = New System.Drawing.Point(129, 33)
        Me.firstname.MaxLength = 200
        Me.firstname.Name = "firstname"
        Me.firstname.Size = New System.Drawing.Size(218, 20)
        Me.firstname.TabIndex = 47
        '
        'surname
        '
        Me.surname.Location = New System.Drawing.Point(129, 59)
        Me.surname.MaxLength = 200
        Me.surname.Name = "surname"
        Me.surname.Size = New System.Drawing.Size(218, 20)
        Me.surname.TabIndex = 48
        '
        'label66
        '
        Me.label66.AutoSize = True
        Me.label66.BackColor = System.Drawing.Color.Transparent
        Me.label66.Location = New System.Drawing.Point(43, 115)
        Me.label66.MinimumSize = New System.Drawing.Size(80, 13)
        Me.label66.Name = "label66"
        Me.label66.Size = New System.Drawing.Size(80, 13)
        Me.label66.TabIndex = 62
        Me.label66.Text = "Patient ID:"
        Me.label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(3, 141)
        Me.Label12.MinimumSize = New System.Drawing.Size(120, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Date of Birth:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dob
        '
        Me.dob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dob.Location = New System.Drawing.Point(129, 138)
        Me.dob.Name = "dob"
        Me.dob.Size = New System.Drawing.Size(109, 20)
        Me.dob.TabIndex = 51
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(43, 88)
        Me.Label8.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Sex:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sex
        '
        Me.sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sex.FormattingEnabled = True
        Me.sex.Items.AddRange(New Object() {"Male", "Female"})
        Me.sex.Location = New System.Drawing.Point(129, 85)
        Me.sex.Name = "sex"
        Me.sex.Size = New System.Drawing.Size(121, 21)
        Me.sex.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(43, 36)
        Me.Label5.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "First Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(43, 62)
        Me.Label4.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Surname:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.Location = New System.Drawing.Point(336, 179)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 66
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'addpatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(637, 215)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.addr5)
        Me.Controls.Add(Me.addr4)
        Me.Controls.Add(Me.addr2)
        Me.Controls.Add(Me.postcode)
        Me.Controls.Add(Me.addr3)
        Me.Controls.Add(Me.addr1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.patientno)
        Me.Controls.Add(Me.firstname)
        Me.Controls.Add(Me.surname)
        Me.Controls.Add(Me.label66)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dob)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.sex)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.patientid)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "addpatient"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Patient"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents patientid As System.Windows.Forms.TextBox
    Friend WithEvents addr5 As System.Windows.Forms.TextBox
    Friend WithEvents addr4 As System.Windows.Forms.TextBox
    Friend WithEvents addr2 As System.Windows.Forms.TextBox
    Friend WithEvents postcode As System.Windows.Forms.TextBox
    Friend WithEvents addr3 As System.Windows.Forms.TextBox
    Friend WithEvents addr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents title As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents patientno As System.Windows.Forms.TextBox
    Friend WithEvents firstname As System.Windows.Forms.TextBox
    Friend WithEvents surname As System.Windows.Forms.TextBox
    Friend WithEvents label66 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
