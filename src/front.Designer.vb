<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class front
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(front))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.filter_patientno = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.filter_surname = New System.Windows.Forms.TextBox()
        Me.custlist = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.addr5 = New System.Windows.Forms.TextBox()
        Me.addr4 = New System.Windows.Forms.TextBox()
        Me.addr2 = New System.Windows.Forms.TextBox()
        Me.postcode = New System.Windows.Forms.TextBox()
        Me.addr3 = New System.Windows.Forms.TextBox()
        Me.addr1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.title = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.patientno = New System.Windows.Forms.TextBox()
        Me.firstname = New System.Windows.Forms.TextBox()
        Me.surname = New System.Windows.Forms.TextBox()
        Me.label66 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dob = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.sex = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.testgraph = New Super2d3dGraphLibrary.Super2d3dGraph()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.testgraph2 = New Super2d3dGraphLibrary.Super2d3dGraph()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.custlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 19)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Add / Edit Patient"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.filter_patientno)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.filter_surname)
        Me.GroupBox1.Controls.Add(Me.custlist)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(675, 198)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Find Existing Patient To Edit"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(303, 22)
        Me.Label15.MinimumSize = New System.Drawing.Size(70, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Patient ID:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'filter_patientno
        '
        Me.filter_patientno.Location = New System.Drawing.Point(379, 19)
        Me.filter_patientno.Name = "filter_patientno"
        Me.filter_patientno.Size = New System.Drawing.Size(85, 20)
        Me.filter_patientno.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(531, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 21)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Apply Filter"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 22)
        Me.Label2.MinimumSize = New System.Drawing.Size(126, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Surname Contains:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'filter_surname
        '
        Me.filter_surname.Location = New System.Drawing.Point(141, 19)
        Me.filter_surname.Name = "filter_surname"
        Me.filter_surname.Size = New System.Drawing.Size(156, 20)
        Me.filter_surname.TabIndex = 1
        '
        'custlist
        '
        Me.custlist.AllowUserToAddRows = False
        Me.custlist.AllowUserToDeleteRows = False
        Me.custlist.AllowUserToOrderColumns = True
        Me.custlist.AllowUserToResizeRows = False
        Me.custlist.BackgroundColor = System.Drawing.SystemColors.Control
        Me.custlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.custlist.Location = New System.Drawing.Point(6, 44)
        Me.custlist.MultiSelect = False
        Me.custlist.Name = "custlist"
        Me.custlist.RowHeadersVisible = False
        Me.custlist.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.custlist.Size = New System.Drawing.Size(663, 146)
        Me.custlist.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.addr5)
        Me.GroupBox2.Controls.Add(Me.addr4)
        Me.GroupBox2.Controls.Add(Me.addr2)
        Me.GroupBox2.Controls.Add(Me.postcode)
        Me.GroupBox2.Controls.Add(Me.addr3)
        Me.GroupBox2.Controls.Add(Me.addr1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.title)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.patientno)
        Me.GroupBox2.Controls.Add(Me.firstname)
        Me.GroupBox2.Controls.Add(Me.surname)
        Me.GroupBox2.Controls.Add(Me.label66)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.dob)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.sex)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 254)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(675, 240)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Patient Details"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(94, 211)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(82, 21)
        Me.Button7.TabIndex = 46
        Me.Button7.TabStop = False
        Me.Button7.Text = "Excel Export"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'addr5
        '
        Me.addr5.Location = New System.Drawing.Point(434, 124)
        Me.addr5.MaxLength = 255
        Me.addr5.Name = "addr5"
        Me.addr5.Size = New System.Drawing.Size(218, 20)
        Me.addr5.TabIndex = 11
        '
        'addr4
        '
        Me.addr4.Location = New System.Drawing.Point(434, 97)
        Me.addr4.MaxLength = 255
        Me.addr4.Name = "addr4"
        Me.addr4.Size = New System.Drawing.Size(218, 20)
        Me.addr4.TabIndex = 10
        '
        'addr2
        '
        Me.addr2.Location = New System.Drawing.Point(434, 45)
        Me.addr2.MaxLength = 255
        Me.addr2.Name = "addr2"
        Me.addr2.Size = New System.Drawing.Size(218, 20)
        Me.addr2.TabIndex = 8
        '
        'postcode
        '
        Me.postcode.Location = New System.Drawing.Point(434, 150)
        Me.postcode.MaxLength = 20
        Me.postcode.Name = "postcode"
        Me.postcode.Size = New System.Drawing.Size(104, 20)
        Me.postcode.TabIndex = 12
        '
        'addr3
        '
        Me.addr3.Location = New System.Drawing.Point(434, 71)
        Me.addr3.MaxLength = 255
        Me.addr3.Name = "addr3"
        Me.addr3.Size = New System.Drawing.Size(218, 20)
        Me.addr3.TabIndex = 9
        '
        'addr1
        '
        Me.addr1.Location = New System.Drawing.Point(434, 19)
        Me.addr1.MaxLength = 255
        Me.addr1.Name = "addr1"
        Me.addr1.Size = New System.Drawing.Size(218, 20)
        Me.addr1.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(348, 153)
        Me.Label7.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Postcode:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(348, 22)
        Me.Label6.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Address:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(135, 19)
        Me.title.MaxLength = 50
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(62, 20)
        Me.title.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(49, 22)
        Me.Label3.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Title:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'patientno
        '
        Me.patientno.Location = New System.Drawing.Point(135, 124)
        Me.patientno.MaxLength = 10
        Me.patientno.Name = "patientno"
        Me.patientno.Size = New System.Drawing.Size(71, 20)
        Me.patientno.TabIndex = 5
        '
        'firstname
        '
        Me.firstname.Location = New System.Drawing.Point(135, 45)
        Me.firstname.MaxLength = 200
        Me.firstname.Name = "firstname"
        Me.firstname.Size = New System.Drawing.Size(218, 20)
        Me.firstname.TabIndex = 1
        '
        'surname
        '
        Me.surname.Location = New System.Drawing.Point(135, 71)
        Me.surname.MaxLength = 200
        Me.surname.Name = "surname"
        Me.surname.Size = New System.Drawing.Size(218, 20)
        Me.surname.TabIndex = 3
        '
        'label66
        '
        Me.label66.AutoSize = True
        Me.label66.BackColor = System.Drawing.Color.Transparent
        Me.label66.Location = New System.Drawing.Point(49, 127)
        Me.label66.MinimumSize = New System.Drawing.Size(80, 13)
        Me.label66.Name = "label66"
        Me.label66.Size = New System.Drawing.Size(80, 13)
        Me.label66.TabIndex = 37
        Me.label66.Text = "Patient ID:"
        Me.label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(9, 153)
        Me.Label12.MinimumSize = New System.Drawing.Size(120, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Date of Birth:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dob
        '
        Me.dob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dob.Location = New System.Drawing.Point(135, 150)
        Me.dob.Name = "dob"
        Me.dob.Size = New System.Drawing.Size(109, 20)
        Me.dob.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(49, 100)
        Me.Label8.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Sex:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sex
        '
        Me.sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sex.FormattingEnabled = True
        Me.sex.Items.AddRange(New Object() {"Male", "Female"})
        Me.sex.Location = New System.Drawing.Point(135, 97)
        Me.sex.Name = "sex"
        Me.sex.Size = New System.Drawing.Size(121, 21)
        Me.sex.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(49, 48)
        Me.Label5.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "First Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(49, 74)
        Me.Label4.MinimumSize = New System.Drawing.Size(80, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Surname:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(6, 211)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(82, 21)
        Me.Button6.TabIndex = 4
        Me.Button6.TabStop = False
        Me.Button6.Text = "Print Results"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.ForeColor = System.Drawing.Color.Red
        Me.Button4.Location = New System.Drawing.Point(293, 211)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(82, 21)
        Me.Button4.TabIndex = 3
        Me.Button4.TabStop = False
        Me.Button4.Text = "Delete"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(412, 211)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(82, 21)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(500, 211)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(169, 21)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Save Patient Details"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Location = New System.Drawing.Point(312, 500)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Close"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'testgraph
        '
        Me.testgraph.AutoRefresh = False
        Me.testgraph.BackStyle = Super2d3dGraphLibrary.STYLEBACKGROUND.STYLEBK_GRADIENT
        Me.testgraph.BorderColor = System.Drawing.Color.White
        Me.testgraph.BubbleMaxRadius = 100
        Me.testgraph.BuiltinDialogAllowed = True
        Me.testgraph.BuiltinDialogLanguage = Super2d3dGraphLibrary.LANGUAGE.ENGLISH
        Me.testgraph.Calculation = Super2d3dGraphLibrary.CALCULATION.CALCULATION_NONE
        Me.testgraph.CastShadows = True
        Me.testgraph.ChartInnerRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me.testgraph.CompositeMode = False
        Me.testgraph.DataTableBackColor = System.Drawing.Color.White
        Me.testgraph.DataTableColor = System.Drawing.Color.Black
        Me.testgraph.DataTableFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph.DataTableLastIndex = 0
        Me.testgraph.DataTableStartIndex = 0
        Me.testgraph.DataTableText = "Data Table"
        Me.testgraph.Depth = 30
        Me.testgraph.GanttSetToday = New Date(2008, 9, 18, 11, 48, 58, 324)
        Me.testgraph.GanttSetTodayLabel = "Today"
        Me.testgraph.GaugeBackStyle = Nothing
        Me.testgraph.GaugeBigTickStyle = Nothing
        Me.testgraph.GaugeBorderStyle = Nothing
        Me.testgraph.GaugeCentralCircleBackStyle = Nothing
        Me.testgraph.GaugeCentralCircleBorderStyle = Nothing
        Me.testgraph.GaugeCentralCircleRadius = Nothing
        Me.testgraph.GaugeMarginFactor = 0.1!
        Me.testgraph.GaugeNeedleStyle = Nothing
        Me.testgraph.GaugeSmallTickStyle = Nothing
        Me.testgraph.GridBackgroundImage = Nothing
        Me.testgraph.GridBackgroundImageTransparency = 0
        Me.testgraph.HoleSize = 40
        Me.testgraph.HotSpotBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.testgraph.HotSpotColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.testgraph.HotSpotDateTimeFormat = "d"
        Me.testgraph.HotSpotNumericFormat = "N"
        Me.testgraph.HotSpotsEnabled = True
        Me.testgraph.HotSpotShowCross = False
        Me.testgraph.HotSpotTooltips = Nothing
        Me.testgraph.Image = CType(resources.GetObject("testgraph.Image"), System.Drawing.Bitmap)
        Me.testgraph.ItemColors = Nothing
        Me.testgraph.ItemsHighlight = Nothing
        Me.testgraph.ItemsLegend = Nothing
        Me.testgraph.LegendAlignment = Super2d3dGraphLibrary.STYLEALIGNMENT.ALIGNMENT_CENTER
        Me.testgraph.LegendBackColor = System.Drawing.Color.White
        Me.testgraph.LegendColor = System.Drawing.Color.Black
        Me.testgraph.LegendFont = New System.Drawing.Font("Arial", 12.0!)
        Me.testgraph.LegendText = "Legend"
        Me.testgraph.LicenseeIdentifier = "YOUR-LICENSEE-ID"
        Me.testgraph.Location = New System.Drawing.Point(543, 0)
        Me.testgraph.MarginBottom = 20
        Me.testgraph.MarginLeft = 20
        Me.testgraph.MarginRight = 20
        Me.testgraph.MarginTop = 20
        Me.testgraph.MarkHighest = False
        Me.testgraph.MarkLowest = False
        Me.testgraph.Name = "testgraph"
        Me.testgraph.PointSize = 4
        Me.testgraph.PointStyle = Super2d3dGraphLibrary.STYLEPOINT.GRAPH_POINT_NONE
        Me.testgraph.Quality = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        Me.testgraph.Resolution = 72
        Me.testgraph.Series = Nothing
        Me.testgraph.SeriesBorderStyle = Nothing
        Me.testgraph.SeriesColor = Nothing
        Me.testgraph.SeriesFillStyle = Nothing
        Me.testgraph.SeriesLegend = Nothing
        Me.testgraph.SeriesLineStyle = Nothing
        Me.testgraph.SeriesPictures = Nothing
        Me.testgraph.ShadowColored = False
        Me.testgraph.ShadowOffset = 5
        Me.testgraph.ShadowSmooth = False
        Me.testgraph.ShowDataTable = False
        Me.testgraph.ShowDividersX = False
        Me.testgraph.ShowDividersZ = False
        Me.testgraph.ShowItemsLegend = False
        Me.testgraph.ShowLegend = False
        Me.testgraph.ShowLegendInDataTable = False
        Me.testgraph.ShowPoints = False
        Me.testgraph.ShowSolidColors = False
        Me.testgraph.ShowSurface = False
        Me.testgraph.ShowValues = False
        Me.testgraph.ShowValuesMax = System.Double.MaxValue
        Me.testgraph.ShowValuesMin = System.Double.MinValue
        Me.testgraph.ShowXAxis = False
        Me.testgraph.ShowYAxis = False
        Me.testgraph.ShowZAxis = False
        Me.testgraph.Size = New System.Drawing.Size(90, 40)
        Me.testgraph.SlantX = 30.0!
        Me.testgraph.SlantY = 30.0!
        Me.testgraph.Style = Super2d3dGraphLibrary.STYLE2D3D.STYLE3D_3DLINE
        Me.testgraph.TabIndex = 15
        Me.testgraph.Thickness = 5.0!
        Me.testgraph.Title = ""
        Me.testgraph.TitleColor = System.Drawing.Color.Black
        Me.testgraph.TitleFont = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph.ValuesAlignment = System.Drawing.StringAlignment.Far
        Me.testgraph.ValuesBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph.ValuesCaptions = New String() {""}
        Me.testgraph.ValuesColor = System.Drawing.Color.Black
        Me.testgraph.ValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph.ValuesFormat = "N"
        Me.testgraph.ValuesLocationStyle = Super2d3dGraphLibrary.STYLECAPTIONLOCATION.CAPTION_LOCATION_DEFAULT
        Me.testgraph.ValuesStyle = Super2d3dGraphLibrary.STYLECAPTION.CAPTION_SHOW_YVALUE
        Me.testgraph.Visible = False
        Me.testgraph.WallsBackColorPrincipal = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph.WallsBackColorSecondary = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph.WallsBackStyle = Super2d3dGraphLibrary.STYLEWALLBACKGROUND.STYLEWALLS_TRANSPARENT1
        Me.testgraph.WallStyle = Super2d3dGraphLibrary.STYLEWALLS.STYLE3D_NONE
        Me.testgraph.XAxisAngle = 0.3141593!
        Me.testgraph.XAxisColor = System.Drawing.Color.Black
        Me.testgraph.XAxisDividersCount = CType(0, Long)
        Me.testgraph.XAxisHeight = 1000
        Me.testgraph.XAxisLabelsRotated = False
        Me.testgraph.XAxisLabelsRotated90 = False
        Me.testgraph.XAxisNumericFormat = "N"
        Me.testgraph.XAxisScaleMaximum = 0!
        Me.testgraph.XAxisScaleMaximumDateTime = New Date(CType(0, Long))
        Me.testgraph.XAxisScaleMinimum = 0!
        Me.testgraph.XAxisScaleMinimumDateTime = New Date(CType(0, Long))
        Me.testgraph.XAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph.XAxisTickLength = 5
        Me.testgraph.XAxisTitle = ""
        Me.testgraph.XAxisTitleFont = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph.XAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph.YAxisAngle = 0.6283185!
        Me.testgraph.YAxisColor = System.Drawing.Color.Black
        Me.testgraph.YAxisDividersCount = CType(10, Long)
        Me.testgraph.YAxisIndicators = Nothing
        Me.testgraph.YAxisLabelsRotated = False
        Me.testgraph.YAxisLeftWidth = 0
        Me.testgraph.YAxisLocation = Super2d3dGraphLibrary.STYLEYAXISLOCATION.YAXIS_LOCATION_LEFT
        Me.testgraph.YAxisNumericFormat = "N"
        Me.testgraph.YAxisRightWidth = 0
        Me.testgraph.YAxisScaleMaximum = 0!
        Me.testgraph.YAxisScaleMinimum = 0!
        Me.testgraph.YAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph.YAxisShowDividers = False
        Me.testgraph.YAxisTickLength = 5
        Me.testgraph.YAxisTitle = ""
        Me.testgraph.YAxisTitleFont = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph.YAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph.ZAxisAngle = 0!
        Me.testgraph.ZAxisColor = System.Drawing.Color.Black
        Me.testgraph.ZAxisDividersCount = CType(0, Long)
        Me.testgraph.ZAxisNumericFormat = "N"
        Me.testgraph.ZAxisScaleMaximum = 0!
        Me.testgraph.ZAxisScaleMinimum = 0!
        Me.testgraph.ZAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph.ZAxisShowDividers = False
        Me.testgraph.ZAxisTickLength = 5
        Me.testgraph.ZAxisTitle = ""
        Me.testgraph.ZAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        '
        'HelpProvider1
        '
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetShowHelp(Me, True)
        '
        'testgraph2
        '
        Me.testgraph2.AutoRefresh = False
        Me.testgraph2.BackStyle = Super2d3dGraphLibrary.STYLEBACKGROUND.STYLEBK_GRADIENT
        Me.testgraph2.BorderColor = System.Drawing.Color.White
        Me.testgraph2.BubbleMaxRadius = 100
        Me.testgraph2.BuiltinDialogAllowed = True
        Me.testgraph2.BuiltinDialogLanguage = Super2d3dGraphLibrary.LANGUAGE.ENGLISH
        Me.testgraph2.Calculation = Super2d3dGraphLibrary.CALCULATION.CALCULATION_NONE
        Me.testgraph2.CastShadows = True
        Me.testgraph2.ChartInnerRectangle = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me.testgraph2.CompositeMode = False
        Me.testgraph2.DataTableBackColor = System.Drawing.Color.White
        Me.testgraph2.DataTableColor = System.Drawing.Color.Black
        Me.testgraph2.DataTableFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph2.DataTableLastIndex = 0
        Me.testgraph2.DataTableStartIndex = 0
        Me.testgraph2.DataTableText = "Data Table"
        Me.testgraph2.Depth = 30
        Me.testgraph2.GanttSetToday = New Date(2008, 9, 18, 11, 48, 58, 324)
        Me.testgraph2.GanttSetTodayLabel = "Today"
        Me.testgraph2.GaugeBackStyle = Nothing
        Me.testgraph2.GaugeBigTickStyle = Nothing
        Me.testgraph2.GaugeBorderStyle = Nothing
        Me.testgraph2.GaugeCentralCircleBackStyle = Nothing
        Me.testgraph2.GaugeCentralCircleBorderStyle = Nothing
        Me.testgraph2.GaugeCentralCircleRadius = Nothing
        Me.testgraph2.GaugeMarginFactor = 0.1!
        Me.testgraph2.GaugeNeedleStyle = Nothing
        Me.testgraph2.GaugeSmallTickStyle = Nothing
        Me.testgraph2.GridBackgroundImage = Nothing
        Me.testgraph2.GridBackgroundImageTransparency = 0
        Me.testgraph2.HoleSize = 40
        Me.testgraph2.HotSpotBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.testgraph2.HotSpotColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.testgraph2.HotSpotDateTimeFormat = "d"
        Me.testgraph2.HotSpotNumericFormat = "N"
        Me.testgraph2.HotSpotsEnabled = False
        Me.testgraph2.HotSpotShowCross = False
        Me.testgraph2.HotSpotTooltips = Nothing
        Me.testgraph2.Image = CType(resources.GetObject("testgraph2.Image"), System.Drawing.Bitmap)
        Me.testgraph2.ItemColors = Nothing
        Me.testgraph2.ItemsHighlight = Nothing
        Me.testgraph2.ItemsLegend = Nothing
        Me.testgraph2.LegendAlignment = Super2d3dGraphLibrary.STYLEALIGNMENT.ALIGNMENT_CENTER
        Me.testgraph2.LegendBackColor = System.Drawing.Color.White
        Me.testgraph2.LegendColor = System.Drawing.Color.Black
        Me.testgraph2.LegendFont = New System.Drawing.Font("Arial", 12.0!)
        Me.testgraph2.LegendText = "Legend"
        Me.testgraph2.LicenseeIdentifier = "YOUR-LICENSEE-ID"
        Me.testgraph2.Location = New System.Drawing.Point(452, 4)
        Me.testgraph2.MarginBottom = 20
        Me.testgraph2.MarginLeft = 20
        Me.testgraph2.MarginRight = 20
        Me.testgraph2.MarginTop = 20
        Me.testgraph2.MarkHighest = False
        Me.testgraph2.MarkLowest = False
        Me.testgraph2.Name = "testgraph2"
        Me.testgraph2.PointSize = 4
        Me.testgraph2.PointStyle = Super2d3dGraphLibrary.STYLEPOINT.GRAPH_POINT_NONE
        Me.testgraph2.Quality = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.testgraph2.Resolution = 72
        Me.testgraph2.Series = Nothing
        Me.testgraph2.SeriesBorderStyle = Nothing
        Me.testgraph2.SeriesColor = Nothing
        Me.testgraph2.SeriesFillStyle = Nothing
        Me.testgraph2.SeriesLegend = Nothing
        Me.testgraph2.SeriesLineStyle = Nothing
        Me.testgraph2.SeriesPictures = Nothing
        Me.testgraph2.ShadowColored = False
        Me.testgraph2.ShadowOffset = 5
        Me.testgraph2.ShadowSmooth = True
        Me.testgraph2.ShowDataTable = False
        Me.testgraph2.ShowDividersX = False
        Me.testgraph2.ShowDividersZ = False
        Me.testgraph2.ShowItemsLegend = False
        Me.testgraph2.ShowLegend = False
        Me.testgraph2.ShowLegendInDataTable = False
        Me.testgraph2.ShowPoints = False
        Me.testgraph2.ShowSolidColors = False
        Me.testgraph2.ShowSurface = True
        Me.testgraph2.ShowValues = False
        Me.testgraph2.ShowValuesMax = System.Double.MaxValue
        Me.testgraph2.ShowValuesMin = System.Double.MinValue
        Me.testgraph2.ShowXAxis = False
        Me.testgraph2.ShowYAxis = False
        Me.testgraph2.ShowZAxis = True
        Me.testgraph2.Size = New System.Drawing.Size(37, 36)
        Me.testgraph2.SlantX = 30.0!
        Me.testgraph2.SlantY = 30.0!
        Me.testgraph2.Style = Super2d3dGraphLibrary.STYLE2D3D.STYLE3D_3DLINE
        Me.testgraph2.TabIndex = 17
        Me.testgraph2.Thickness = 5.0!
        Me.testgraph2.Title = ""
        Me.testgraph2.TitleColor = System.Drawing.Color.Black
        Me.testgraph2.TitleFont = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph2.ValuesAlignment = System.Drawing.StringAlignment.Far
        Me.testgraph2.ValuesBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph2.ValuesCaptions = New String() {""}
        Me.testgraph2.ValuesColor = System.Drawing.Color.Black
        Me.testgraph2.ValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph2.ValuesFormat = "N"
        Me.testgraph2.ValuesLocationStyle = Super2d3dGraphLibrary.STYLECAPTIONLOCATION.CAPTION_LOCATION_DEFAULT
        Me.testgraph2.ValuesStyle = Super2d3dGraphLibrary.STYLECAPTION.CAPTION_SHOW_YVALUE
        Me.testgraph2.Visible = False
        Me.testgraph2.WallsBackColorPrincipal = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph2.WallsBackColorSecondary = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testgraph2.WallsBackStyle = Super2d3dGraphLibrary.STYLEWALLBACKGROUND.STYLEWALLS_TRANSPARENT1
        Me.testgraph2.WallStyle = Super2d3dGraphLibrary.STYLEWALLS.STYLE3D_NONE
        Me.testgraph2.XAxisAngle = 0.3141593!
        Me.testgraph2.XAxisColor = System.Drawing.Color.Black
        Me.testgraph2.XAxisDividersCount = CType(0, Long)
        Me.testgraph2.XAxisHeight = 1000
        Me.testgraph2.XAxisLabelsRotated = False
        Me.testgraph2.XAxisLabelsRotated90 = False
        Me.testgraph2.XAxisNumericFormat = "N"
        Me.testgraph2.XAxisScaleMaximum = 0!
        Me.testgraph2.XAxisScaleMaximumDateTime = New Date(CType(0, Long))
        Me.testgraph2.XAxisScaleMinimum = 0!
        Me.testgraph2.XAxisScaleMinimumDateTime = New Date(CType(0, Long))
        Me.testgraph2.XAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph2.XAxisTickLength = 5
        Me.testgraph2.XAxisTitle = ""
        Me.testgraph2.XAxisTitleFont = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph2.XAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph2.YAxisAngle = 0.6283185!
        Me.testgraph2.YAxisColor = System.Drawing.Color.Black
        Me.testgraph2.YAxisDividersCount = CType(10, Long)
        Me.testgraph2.YAxisIndicators = Nothing
        Me.testgraph2.YAxisLabelsRotated = False
        Me.testgraph2.YAxisLeftWidth = 0
        Me.testgraph2.YAxisLocation = Super2d3dGraphLibrary.STYLEYAXISLOCATION.YAXIS_LOCATION_LEFT
        Me.testgraph2.YAxisNumericFormat = "N"
        Me.testgraph2.YAxisRightWidth = 0
        Me.testgraph2.YAxisScaleMaximum = 0!
        Me.testgraph2.YAxisScaleMinimum = 0!
        Me.testgraph2.YAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph2.YAxisShowDividers = False
        Me.testgraph2.YAxisTickLength = 5
        Me.testgraph2.YAxisTitle = ""
        Me.testgraph2.YAxisTitleFont = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.testgraph2.YAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        Me.testgraph2.ZAxisAngle = 0!
        Me.testgraph2.ZAxisColor = System.Drawing.Color.Black
        Me.testgraph2.ZAxisDividersCount = CType(0, Long)
        Me.testgraph2.ZAxisNumericFormat = "N"
        Me.testgraph2.ZAxisScaleMaximum = 0!
        Me.testgraph2.ZAxisScaleMinimum = 0!
        Me.testgraph2.ZAxisScaleMode = Super2d3dGraphLibrary.SCALEMODE.SCALE_VALUES_OVERRIDE
        Me.testgraph2.ZAxisShowDividers = False
        Me.testgraph2.ZAxisTickLength = 5
        Me.testgraph2.ZAxisTitle = ""
        Me.testgraph2.ZAxisValuesFont = New System.Drawing.Font("Arial", 11.0!)
        '
        'front
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 526)
        Me.ControlBox = False
        Me.Controls.Add(Me.testgraph2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.testgraph)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Location = New System.Drawing.Point(79, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "front"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "front"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.custlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents custlist As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents filter_surname As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents filter_patientno As System.Windows.Forms.TextBox
    Friend WithEvents testgraph As Super2d3dGraphLibrary.Super2d3dGraph
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents testgraph2 As Super2d3dGraphLibrary.Super2d3dGraph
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
    Friend WithEvents Button7 As System.Windows.Forms.Button
End Class
