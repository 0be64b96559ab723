<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class siteinfo
    Inherits System.Windows.Forms.Form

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
        Me.surgery = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.addr1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.addr2 = New System.Windows.Forms.TextBox
        Me.addr3 = New System.Windows.Forms.TextBox
        Me.addr4 = New System.Windows.Forms.TextBox
        Me.postcode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.telno = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.faxno = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'surgery
        '
        Me.surgery.Location = New System.Drawing.Point(110, 12)
        Me.surgery.Name = "surgery"
        Me.surgery.Size = New System.Drawing.Size(250, 20)
        Me.surgery.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.Text = "Surgery"
        '
        'addr1
        '
        Me.addr1.Location = New System.Drawing.Point(110, 38)
        Me.addr1.Name = "addr1"
        Me.addr1.Size = New System.Drawing.Size(250, 20)
        Me.addr1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.Text = "Address"
        '
        'addr2
        '
        Me.addr2.Location = New System.Drawing.Point(110, 64)
        Me.addr2.Name = "addr2"
        Me.addr2.Size = New System.Drawing.Size(250, 20)
        Me.addr2.TabIndex = 2
        '
        'addr3
        '
        Me.addr3.Location = New System.Drawing.Point(110, 90)
        Me.addr3.Name = "addr3"
        Me.addr3.Size = New System.Drawing.Size(250, 20)
        Me.addr3.TabIndex = 3
        '
        'addr4
        '
        Me.addr4.Location = New System.Drawing.Point(110, 116)
        Me.addr4.Name = "addr4"
        Me.addr4.Size = New System.Drawing.Size(250, 20)
        Me.addr4.TabIndex = 4
        '
        'postcode
        '
        Me.postcode.Location = New System.Drawing.Point(110, 142)
        Me.postcode.Name = "postcode"
        Me.postcode.Size = New System.Drawing.Size(250, 20)
        Me.postcode.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 16)
        Me.Label6.Text = "Postcode"
        '
        'telno
        '
        Me.telno.Location = New System.Drawing.Point(110, 168)
        Me.telno.Name = "telno"
        Me.telno.Size = New System.Drawing.Size(250, 20)
        Me.telno.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 16)
        Me.Label7.Text = "Telephone"
        '
        'faxno
        '
        Me.faxno.Location = New System.Drawing.Point(110, 194)
        Me.faxno.Name = "faxno"
        Me.faxno.Size = New System.Drawing.Size(250, 20)
        Me.faxno.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 16)
        Me.Label8.Text = "Fax"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(204, 228)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Cancel"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(285, 228)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Save"
        '
        'siteinfo
        '
        Me.AcceptButton = Me.Button2
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(372, 263)
        Me.Controls.Add(Me.surgery)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.addr1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.addr2)
        Me.Controls.Add(Me.addr3)
        Me.Controls.Add(Me.addr4)
        Me.Controls.Add(Me.postcode)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.telno)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.faxno)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "siteinfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Health Care Professional Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents surgery As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents addr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents addr2 As System.Windows.Forms.TextBox
    Friend WithEvents addr3 As System.Windows.Forms.TextBox
    Friend WithEvents addr4 As System.Windows.Forms.TextBox
    Friend WithEvents postcode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents telno As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents faxno As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
