Partial Class Restaurant
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lbMain As System.Windows.Forms.Label
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents cbCost As System.Windows.Forms.ComboBox
    Friend WithEvents txtPCode As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtRoad As System.Windows.Forms.TextBox
    Friend WithEvents cbFoodType As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtDirections As System.Windows.Forms.TextBox
    Friend WithEvents ckChildren As System.Windows.Forms.CheckBox
    Friend WithEvents ckParking As System.Windows.Forms.CheckBox
    Friend WithEvents ckReservation As System.Windows.Forms.CheckBox
    Friend WithEvents ckLicensed As System.Windows.Forms.CheckBox
    Friend WithEvents ckTakeAway As System.Windows.Forms.CheckBox
    Friend WithEvents ckEatIn As System.Windows.Forms.CheckBox
    Friend WithEvents cbRParking As System.Windows.Forms.ComboBox
    Friend WithEvents cbRLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cbRValue As System.Windows.Forms.ComboBox
    Friend WithEvents cbRQuality As System.Windows.Forms.ComboBox
    Friend WithEvents cbRAtmosphere As System.Windows.Forms.ComboBox
    Friend WithEvents cbRService As System.Windows.Forms.ComboBox
    Friend WithEvents cbRStyle As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Restaurant))
        Me.lbMain = New System.Windows.Forms.Label()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbCost = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPCode = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRoad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbFoodType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtDirections = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cbRStyle = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbRService = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbRAtmosphere = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbRQuality = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbRValue = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbRLocation = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbRParking = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ckChildren = New System.Windows.Forms.CheckBox()
        Me.ckParking = New System.Windows.Forms.CheckBox()
        Me.ckReservation = New System.Windows.Forms.CheckBox()
        Me.ckLicensed = New System.Windows.Forms.CheckBox()
        Me.ckTakeAway = New System.Windows.Forms.CheckBox()
        Me.ckEatIn = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.tbMain = New System.Windows.Forms.ToolBar()
        Me.btnSave = New System.Windows.Forms.ToolBarButton()
        Me.btnClose = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tcMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbMain
        '
        Me.lbMain.BackColor = System.Drawing.Color.SteelBlue
        Me.lbMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbMain.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMain.ForeColor = System.Drawing.Color.White
        Me.lbMain.Location = New System.Drawing.Point(0, 0)
        Me.lbMain.Name = "lbMain"
        Me.lbMain.Size = New System.Drawing.Size(492, 32)
        Me.lbMain.TabIndex = 1
        Me.lbMain.Text = "Restaurant"
        Me.lbMain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcMain
        '
        Me.tcMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tcMain.Controls.Add(Me.TabPage1)
        Me.tcMain.Controls.Add(Me.TabPage3)
        Me.tcMain.Controls.Add(Me.TabPage4)
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Controls.Add(Me.TabPage5)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 74)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(492, 326)
        Me.tcMain.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cbCost)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtPCode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtWebsite)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtTel)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtCounty)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtRoad)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.cbFoodType)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(484, 297)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Contact"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(264, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 23)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Cost:"
        '
        'cbCost
        '
        Me.cbCost.Location = New System.Drawing.Point(328, 56)
        Me.cbCost.Name = "cbCost"
        Me.cbCost.Size = New System.Drawing.Size(144, 21)
        Me.cbCost.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 32)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Post code / zip:"
        '
        'txtPCode
        '
        Me.txtPCode.Location = New System.Drawing.Point(88, 208)
        Me.txtPCode.Name = "txtPCode"
        Me.txtPCode.Size = New System.Drawing.Size(144, 20)
        Me.txtPCode.TabIndex = 16
        Me.txtPCode.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(264, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 23)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(328, 208)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(144, 20)
        Me.txtEmail.TabIndex = 14
        Me.txtEmail.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(264, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 23)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Website:"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(328, 176)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(144, 20)
        Me.txtWebsite.TabIndex = 12
        Me.txtWebsite.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(264, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 23)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Tel:"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(328, 144)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(144, 20)
        Me.txtTel.TabIndex = 10
        Me.txtTel.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "County:"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(88, 176)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(144, 20)
        Me.txtCounty.TabIndex = 8
        Me.txtCounty.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "City:"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(88, 144)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(144, 20)
        Me.txtCity.TabIndex = 6
        Me.txtCity.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Road:"
        '
        'txtRoad
        '
        Me.txtRoad.Location = New System.Drawing.Point(88, 112)
        Me.txtRoad.Name = "txtRoad"
        Me.txtRoad.Size = New System.Drawing.Size(240, 20)
        Me.txtRoad.TabIndex = 4
        Me.txtRoad.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Type:"
        '
        'cbFoodType
        '
        Me.cbFoodType.Location = New System.Drawing.Point(88, 56)
        Me.cbFoodType.Name = "cbFoodType"
        Me.cbFoodType.Size = New System.Drawing.Size(144, 21)
        Me.cbFoodType.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(88, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(384, 20)
        Me.txtName.TabIndex = 0
        Me.txtName.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtDirections)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(484, 297)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Directions"
        '
        'txtDirections
        '
        Me.txtDirections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDirections.Location = New System.Drawing.Point(0, 0)
        Me.txtDirections.Multiline = True
        Me.txtDirections.Name = "txtDirections"
        Me.txtDirections.Size = New System.Drawing.Size(484, 297)
        Me.txtDirections.TabIndex = 1
        Me.txtDirections.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cbRStyle)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.cbRService)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.cbRAtmosphere)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.cbRQuality)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.cbRValue)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.cbRLocation)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.cbRParking)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(484, 297)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Ratings"
        '
        'cbRStyle
        '
        Me.cbRStyle.Location = New System.Drawing.Point(216, 224)
        Me.cbRStyle.Name = "cbRStyle"
        Me.cbRStyle.Size = New System.Drawing.Size(168, 21)
        Me.cbRStyle.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(96, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 16)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Style:"
        '
        'cbRService
        '
        Me.cbRService.Location = New System.Drawing.Point(216, 192)
        Me.cbRService.Name = "cbRService"
        Me.cbRService.Size = New System.Drawing.Size(168, 21)
        Me.cbRService.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(96, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 16)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Service:"
        '
        'cbRAtmosphere
        '
        Me.cbRAtmosphere.Location = New System.Drawing.Point(216, 160)
        Me.cbRAtmosphere.Name = "cbRAtmosphere"
        Me.cbRAtmosphere.Size = New System.Drawing.Size(168, 21)
        Me.cbRAtmosphere.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(96, 160)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Atmosphere:"
        '
        'cbRQuality
        '
        Me.cbRQuality.Location = New System.Drawing.Point(216, 128)
        Me.cbRQuality.Name = "cbRQuality"
        Me.cbRQuality.Size = New System.Drawing.Size(168, 21)
        Me.cbRQuality.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(96, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Quality:"
        '
        'cbRValue
        '
        Me.cbRValue.Location = New System.Drawing.Point(216, 96)
        Me.cbRValue.Name = "cbRValue"
        Me.cbRValue.Size = New System.Drawing.Size(168, 21)
        Me.cbRValue.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(96, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Value for money:"
        '
        'cbRLocation
        '
        Me.cbRLocation.Location = New System.Drawing.Point(216, 64)
        Me.cbRLocation.Name = "cbRLocation"
        Me.cbRLocation.Size = New System.Drawing.Size(168, 21)
        Me.cbRLocation.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(96, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Location:"
        '
        'cbRParking
        '
        Me.cbRParking.Location = New System.Drawing.Point(216, 32)
        Me.cbRParking.Name = "cbRParking"
        Me.cbRParking.Size = New System.Drawing.Size(168, 21)
        Me.cbRParking.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(96, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Parking facilities:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ckChildren)
        Me.TabPage2.Controls.Add(Me.ckParking)
        Me.TabPage2.Controls.Add(Me.ckReservation)
        Me.TabPage2.Controls.Add(Me.ckLicensed)
        Me.TabPage2.Controls.Add(Me.ckTakeAway)
        Me.TabPage2.Controls.Add(Me.ckEatIn)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(484, 297)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Facilities"
        '
        'ckChildren
        '
        Me.ckChildren.Location = New System.Drawing.Point(40, 192)
        Me.ckChildren.Name = "ckChildren"
        Me.ckChildren.Size = New System.Drawing.Size(128, 24)
        Me.ckChildren.TabIndex = 5
        Me.ckChildren.Text = "Caters for children"
        '
        'ckParking
        '
        Me.ckParking.Location = New System.Drawing.Point(40, 160)
        Me.ckParking.Name = "ckParking"
        Me.ckParking.Size = New System.Drawing.Size(128, 24)
        Me.ckParking.TabIndex = 4
        Me.ckParking.Text = "Has car parking"
        '
        'ckReservation
        '
        Me.ckReservation.Location = New System.Drawing.Point(40, 128)
        Me.ckReservation.Name = "ckReservation"
        Me.ckReservation.Size = New System.Drawing.Size(168, 24)
        Me.ckReservation.TabIndex = 3
        Me.ckReservation.Text = "Requires reservation"
        '
        'ckLicensed
        '
        Me.ckLicensed.Location = New System.Drawing.Point(40, 96)
        Me.ckLicensed.Name = "ckLicensed"
        Me.ckLicensed.TabIndex = 2
        Me.ckLicensed.Text = "Licensed"
        '
        'ckTakeAway
        '
        Me.ckTakeAway.Location = New System.Drawing.Point(40, 64)
        Me.ckTakeAway.Name = "ckTakeAway"
        Me.ckTakeAway.TabIndex = 1
        Me.ckTakeAway.Text = "Take away"
        '
        'ckEatIn
        '
        Me.ckEatIn.Location = New System.Drawing.Point(40, 32)
        Me.ckEatIn.Name = "ckEatIn"
        Me.ckEatIn.TabIndex = 0
        Me.ckEatIn.Text = "Eat in"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.txtNotes)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(484, 297)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(484, 297)
        Me.txtNotes.TabIndex = 0
        Me.txtNotes.Text = ""
        '
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnSave, Me.btnClose})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.ImageList1
        Me.tbMain.Location = New System.Drawing.Point(0, 32)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(492, 42)
        Me.tbMain.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.ImageIndex = 0
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.ImageIndex = 1
        Me.btnClose.Text = "Close"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Restaurant
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(492, 400)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.lbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Restaurant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New restaurant"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
