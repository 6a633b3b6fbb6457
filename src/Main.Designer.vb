Partial Class Main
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

    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents lbMain As System.Windows.Forms.Label
    Friend WithEvents eBar As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents gxMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem6 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup5 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Main))
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.lbMain = New System.Windows.Forms.Label
        Me.eBar = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.gxMain = New Janus.Windows.GridEX.GridEX
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        CType(Me.eBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'lbMain
        '
        Me.lbMain.BackColor = System.Drawing.Color.SteelBlue
        Me.lbMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbMain.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMain.ForeColor = System.Drawing.Color.White
        Me.lbMain.Location = New System.Drawing.Point(0, 0)
        Me.lbMain.Name = "lbMain"
        Me.lbMain.Size = New System.Drawing.Size(656, 32)
        Me.lbMain.TabIndex = 0
        Me.lbMain.Text = "Where2Go"
        Me.lbMain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'eBar
        '
        Me.eBar.Dock = System.Windows.Forms.DockStyle.Left
        ExplorerBarItem5.Key = "myRestaurants"
        ExplorerBarItem5.Text = "My restaurants"
        ExplorerBarItem6.Key = "myRatings"
        ExplorerBarItem6.Text = "My ratings"
        ExplorerBarGroup4.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem5, ExplorerBarItem6})
        ExplorerBarGroup4.Key = "GrpView"
        ExplorerBarGroup4.Text = "View"
        ExplorerBarItem1.Key = "new"
        ExplorerBarItem1.Text = "New restaurant"
        ExplorerBarItem2.Key = "edit"
        ExplorerBarItem2.Text = "Edit restaurant"
        ExplorerBarItem3.Key = "del"
        ExplorerBarItem3.Text = "Delete restaurant"
        ExplorerBarItem4.Key = "print"
        ExplorerBarItem4.Text = "Print details"
        ExplorerBarGroup5.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2, ExplorerBarItem3, ExplorerBarItem4})
        ExplorerBarGroup5.Key = "GrpAction"
        ExplorerBarGroup5.Text = "Actions"
        Me.eBar.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup4, ExplorerBarGroup5})
        Me.eBar.ItemsFormatStyle.Blend = 0.55!
        Me.eBar.Location = New System.Drawing.Point(0, 32)
        Me.eBar.Name = "eBar"
        Me.eBar.Size = New System.Drawing.Size(168, 406)
        Me.eBar.TabIndex = 1
        Me.eBar.Text = "ExplorerBar1"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(168, 32)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 406)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'gxMain
        '
        Me.gxMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gxMain.ColumnAutoResize = True
        Me.gxMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gxMain.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gxMain.Location = New System.Drawing.Point(171, 32)
        Me.gxMain.Name = "gxMain"
        Me.gxMain.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.gxMain.Size = New System.Drawing.Size(485, 406)
        Me.gxMain.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        Me.MenuItem3.Text = "License"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "Add key"
        '
        'Main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 438)
        Me.Controls.Add(Me.gxMain)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.eBar)
        Me.Controls.Add(Me.lbMain)
        Me.Menu = Me.MainMenu
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Where2Go - Restaurant Edition"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.eBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
