<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class showdoc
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(showdoc))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.zoombox = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.pdf = New O2S.Components.PDFView4NET.PDFPageView()
        Me.PdfDocument1 = New O2S.Components.PDFView4NET.PDFDocument(Me.components)
        Me.pagenolab = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cboinstalledprinters = New System.Windows.Forms.ComboBox()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(479, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 23)
        Me.Button2.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.Button2, "Print current document")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(532, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Zoom:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'zoombox
        '
        Me.zoombox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.zoombox.FormattingEnabled = True
        Me.zoombox.Items.AddRange(New Object() {"Page Width", "10%", "20%", "30%", "40%", "50%", "60%", "70%", "80%", "90%", "100%", "110%", "120%", "130%", "140%", "150%", "200%", "250%"})
        Me.zoombox.Location = New System.Drawing.Point(575, 6)
        Me.zoombox.Name = "zoombox"
        Me.zoombox.Size = New System.Drawing.Size(92, 21)
        Me.zoombox.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.zoombox, "Select a zoom factor")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(312, 499)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.Button3, "Close")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.pdf)
        Me.Panel2.Controls.Add(Me.pagenolab)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.zoombox)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Location = New System.Drawing.Point(12, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(675, 467)
        Me.Panel2.TabIndex = 25
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(435, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(38, 23)
        Me.Button4.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.Button4, "Save current document")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'pdf
        '
        Me.pdf.AutoScroll = True
        Me.pdf.BackColor = System.Drawing.Color.White
        Me.pdf.Document = Me.PdfDocument1
        Me.pdf.Location = New System.Drawing.Point(-1, 33)
        Me.pdf.Name = "pdf"
        Me.pdf.PageNumber = 0
        Me.pdf.Size = New System.Drawing.Size(675, 432)
        Me.pdf.TabIndex = 33
        Me.pdf.WorkMode = O2S.Components.PDFView4NET.UserInteractiveWorkMode.Normal
        '
        'PdfDocument1
        '
        Me.PdfDocument1.PageLayout = O2S.Components.PDFView4NET.PDFPageLayout.SinglePage
        Me.PdfDocument1.PageMode = O2S.Components.PDFView4NET.PDFPageMode.UseNone
        Me.PdfDocument1.SerialNumber = "PDFVW-XXXXX-XXXXX-XXXXX-XXXXX-XXXXX"
        '
        'pagenolab
        '
        Me.pagenolab.AutoSize = True
        Me.pagenolab.Location = New System.Drawing.Point(305, 9)
        Me.pagenolab.Name = "pagenolab"
        Me.pagenolab.Size = New System.Drawing.Size(62, 13)
        Me.pagenolab.TabIndex = 32
        Me.pagenolab.Text = "Page 1 of 1"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(7, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(31, 23)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "|<"
        Me.ToolTip1.SetToolTip(Me.Button7, "First page")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(109, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(31, 23)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = ">|"
        Me.ToolTip1.SetToolTip(Me.Button8, "Last page")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(41, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(31, 23)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "<"
        Me.ToolTip1.SetToolTip(Me.Button5, "Previous Page")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(75, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(31, 23)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = ">"
        Me.ToolTip1.SetToolTip(Me.Button6, "Next Page")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Cboinstalledprinters
        '
        Me.Cboinstalledprinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cboinstalledprinters.FormattingEnabled = True
        Me.Cboinstalledprinters.Location = New System.Drawing.Point(483, 501)
        Me.Cboinstalledprinters.Name = "Cboinstalledprinters"
        Me.Cboinstalledprinters.Size = New System.Drawing.Size(197, 21)
        Me.Cboinstalledprinters.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Cboinstalledprinters, "Select the printer to be used")
        Me.Cboinstalledprinters.Visible = False
        '
        'showdoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cboinstalledprinters)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(79, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "showdoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "showdoc"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents zoombox As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents pagenolab As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PdfDocument1 As O2S.Components.PDFView4NET.PDFDocument
    Friend WithEvents pdf As O2S.Components.PDFView4NET.PDFPageView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Cboinstalledprinters As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
