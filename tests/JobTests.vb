Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports EVNEVIK
Imports Mono.Data.Sqlite
Imports Xunit

' Each job of the program, run through its own forms on a database made from the shipped schema.
Public Class JobTests
    Implements IDisposable

    Private Const Columns As String = "name,road,city,pcode,county,tel,www,email,foodtype,eatin,takeaway,licensed,cost,notes,directions,mustreserve,carpark,children,r_parking,r_location,r_value,r_quality,r_atmosphere,r_service,r_style"
    Private Const Entry As String = "Alpha|1 High St|York|YO1|Yorks|0190|a.example|a@a.example|French|True|False|True|Cheap|Quiet|North|True|False|True|Poor|Below average|Average|Good|Excellent|Poor|Good"

    ''' <summary>
    ''' Each test gets its own folder under the temp path, and xUnit builds a new instance for every
    ''' test, so no two tests share a database file.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Database As SqliteConnection
    Private ReadOnly Shown As Main

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Database = New SqliteConnection("Data Source=" & Path.Combine(Folder, "w2gr.mdb"))
        Database.Open()
        ' The database file is made in the folder that is now the working directory, and the
        ' schema script found beside the test assembly is run on it before Main is constructed, so
        ' every test starts on empty tables.
        Query(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "w2gr.sql")))
        Shown = New Main
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The open forms are copied to a list first, because disposing a form takes it out of
        ' Application.OpenForms while the loop would still be walking that collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' The connection is disposed before the folder is deleted, since the database file lies
        ' inside that folder.
        Database.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Values are bound by position with no names, so they fill the "?" marks in order; statements
    ''' that return no rows, such as an insert or a trigger, give back an empty table that callers
    ''' ignore.
    ''' </summary>
    Private Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Dim table As New DataTable
        Using adapter As New SqliteDataAdapter(sql, Database)
            For Each value As Object In values
                adapter.SelectCommand.Parameters.AddWithValue(Nothing, value)
            Next
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Private Sub Seed(ByVal ParamArray names As String())
        For Each name As String In names
            Query("insert into restaurant (name) values (?)", name)
        Next
    End Sub

    Private Sub SeedEntry()
        ' Only the exact words "True" and "False" become Booleans: "French" stays text, "True"
        ' becomes True, so the flag columns receive real Booleans.
        Dim values = Entry.Split("|"c).Select(Function(v) If(v = "True" OrElse v = "False", CObj(CBool(v)), v))
        ' One "?" is written for each value, 25 in all, matching the 25 names in Columns.
        Query("insert into restaurant (" & Columns & ") values (" & String.Join(",", values.Select(Function(v) "?")) & ")", values.ToArray())
    End Sub

    Private Function Grid() As String
        ' Cell 1 holds the name, because column 0 is the hidden restid; seeding "Zeta" then
        ' "Alpha" gives "Alpha,Zeta" in the grid's own order.
        Return String.Join(",", Shown.gxMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value))
    End Function

    Private Sub ClickItem(ByVal text As String)
        ' Only buttons are searched, so the group's label is never matched, and Single fails the
        ' test unless exactly one item has this text.
        Shown.eBar.Controls.OfType(Of Button)().Single(Function(b) b.Text = text).PerformClick()
    End Sub

    Private Function OpenForm(Of T As Form)() As T
        ' Single also checks that exactly one form of this type is open, not merely that one was
        ' opened.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ' Answers each message box that opens while the action runs with the named button, and
    ' returns the messages.
    Private Function Answering(ByVal answer As String, ByVal action As Action) As List(Of String)
        ' Message boxes run a modal loop, so a WinForms timer, ticking on the UI thread, is what
        ' gets to run while the action is blocked inside the box.
        Dim messages As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        ' The message text is read by reflection from the message box form's
                        ' private msgbox_text field.
                        messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        ' Ampersands are removed because they mark mnemonic letters in button
                        ' text, so "&Yes" matches an answer of "Yes".
                        box.Controls.OfType(Of Button)().Single(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
                    Next
                End Sub
            timer.Start()
            ' The timer is disposed at End Using, so it cannot answer boxes opened later in the
            ' test.
            action()
        End Using
        Return messages
    End Function

    Private Sub Press(ByVal f As Restaurant, ByVal button As ToolBarButton)
        ' OnButtonClick is protected, so it is invoked by reflection with the button in its event
        ' arguments, raising ButtonClick as a real click would.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tbMain, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ' The form's fields in the order of Columns.
    Private Function Fields(ByVal f As Restaurant) As Control()
        Return {f.txtName, f.txtRoad, f.txtCity, f.txtPCode, f.txtCounty, f.txtTel, f.txtWebsite, f.txtEmail, f.cbFoodType, f.ckEatIn, f.ckTakeAway, f.ckLicensed, f.cbCost, f.txtNotes, f.txtDirections, f.ckReservation, f.ckParking, f.ckChildren, f.cbRParking, f.cbRLocation, f.cbRValue, f.cbRQuality, f.cbRAtmosphere, f.cbRService, f.cbRStyle}
    End Function

    Private Function Shows(ByVal f As Restaurant) As String
        ' Check boxes are read from Checked as "True" or "False" and every other field from Text,
        ' so the result can be compared with Entry as one string.
        Return String.Join("|", Fields(f).Select(Function(c) If(TypeOf c Is CheckBox, CStr(CType(c, CheckBox).Checked), c.Text)))
    End Function

    Private Function Stored() As String
        ' Only the first row is read, because the callers seed a single restaurant; each stored
        ' value must print as the text it was seeded from for the comparison with Entry to hold.
        Return String.Join("|", Query("select " & Columns & " from restaurant").Rows(0).ItemArray)
    End Function

    <Fact>
    Public Sub StartListsRestaurantsByName()
        ' The names are seeded out of order, so the grid must sort them by name rather than by
        ' insertion.
        Seed("Zeta", "Alpha")
        Shown.Show()
        Assert.Equal("Where2Go - Restaurant Edition", Shown.Text)
        Assert.Equal("Alpha,Zeta", Grid())
        Assert.Equal("restid,Name,FoodType,Tel,Cost,City,www", String.Join(",", Shown.gxMain.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText)))
        Assert.False(Shown.gxMain.Columns(0).Visible)
    End Sub

    <Fact>
    Public Sub ViewsReloadFromTheDatabase()
        Seed("Zeta")
        Shown.Show()
        ' "Alpha" is added after the form is shown, so it appears only if the view queries the
        ' database again.
        Seed("Alpha")
        ClickItem("My ratings")
        Assert.Equal("restid,Name,FoodType,Tel,Park,Loc,Val,Qual,Atmos,Serv,Style", String.Join(",", Shown.gxMain.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText)))
        Assert.False(Shown.gxMain.Columns(0).Visible)
        Assert.Equal("Alpha,Zeta", Grid())
        Seed("Beta")
        ClickItem("My restaurants")
        Assert.Equal("Alpha,Beta,Zeta", Grid())
        ' Back in the default view the grid again has the seven columns listed in the first test.
        Assert.Equal(7, Shown.gxMain.ColumnCount)
    End Sub

    <Fact>
    Public Sub NewRestaurantSavesEveryField()
        Shown.Show()
        ClickItem("New restaurant")
        Dim f = OpenForm(Of Restaurant)()
        ' Zip pairs each field with its Entry value by position; a combo box takes the value as
        ' its selected item, so the value must be one of its items.
        For Each pair In Fields(f).Zip(Entry.Split("|"c), Function(c, v) New With {c, v})
            If TypeOf pair.c Is CheckBox Then
                CType(pair.c, CheckBox).Checked = CBool(pair.v)
            ElseIf TypeOf pair.c Is ComboBox Then
                CType(pair.c, ComboBox).SelectedItem = pair.v
            Else
                pair.c.Text = pair.v
            End If
        Next
        ' The trigger makes the insert fail, so the error has to surface as a single message box
        ' while the form stays open; once the trigger is dropped, the same form saves.
        Query("create trigger refuse before insert on restaurant begin select raise(abort, 'disk full'); end")
        Assert.EndsWith("disk full", Assert.Single(Answering("OK", Sub() Press(f, f.btnSave))))
        Assert.False(f.IsDisposed)
        Query("drop trigger refuse")
        Press(f, f.btnSave)
        Assert.Equal(Entry, Stored())
        Assert.True(f.IsDisposed)
        Assert.Equal("Alpha", Grid())
    End Sub

    <Fact>
    Public Sub SaveWithoutANameIsRefused()
        Shown.Show()
        ClickItem("New restaurant")
        Dim f = OpenForm(Of Restaurant)()
        Assert.Equal({"Please enter a name."}, Answering("OK", Sub() Press(f, f.btnSave)))
        Assert.False(f.IsDisposed)
        Press(f, f.btnClose)
        ' Closing after the refusal writes nothing to the table.
        Assert.Equal(0, Query("select * from restaurant").Rows.Count)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub TrialStopsTheEleventhRestaurant()
        Seed("1", "2", "3", "4", "5", "6", "7", "8", "9")
        Shown.Show()
        For Each name As String In {"Tenth", "Eleventh"}
            ClickItem("New restaurant")
            Dim f = OpenForm(Of Restaurant)()
            f.txtName.Text = name
            Dim messages = Answering("OK", Sub() Press(f, f.btnSave))
            ' For "Tenth" both sides are False, with no message and the form closed; for
            ' "Eleventh" both are True, nine seeded rows plus "Tenth" making ten.
            Assert.Equal(name = "Eleventh", messages.Count = 1 AndAlso messages(0).StartsWith("Please purchase a copy"))
            Assert.Equal(name = "Eleventh", Not f.IsDisposed)
        Next
        Assert.Equal(10, Query("select * from restaurant").Rows.Count)
    End Sub

    <Fact>
    Public Sub EditFillsTheFormAndUpdatesTheRow()
        SeedEntry()
        Shown.Show()
        ClickItem("Edit restaurant")
        Dim f = OpenForm(Of Restaurant)()
        Assert.Equal(Entry, Shows(f))
        f.txtName.Text = "Beta"
        f.ckEatIn.Checked = False
        f.cbRStyle.SelectedItem = "Poor"
        Query("create trigger refuse before update on restaurant begin select raise(abort, 'disk full'); end")
        Assert.EndsWith("disk full", Assert.Single(Answering("OK", Sub() Press(f, f.btnSave))))
        ' The failed update leaves the stored row exactly as seeded.
        Assert.Equal(Entry, Stored())
        Query("drop trigger refuse")
        ' Close writes the edits, as the next check of Stored shows.
        Press(f, f.btnClose)
        ' The three replacements give the expected row: "Alpha" becomes "Beta", the eat-in flag
        ' after "French" turns False, and the last rating after "Poor" becomes "Poor".
        Assert.Equal(Entry.Replace("Alpha", "Beta").Replace("French|True", "French|False").Replace("Poor|Good", "Poor|Poor"), Stored())
        Assert.True(f.IsDisposed)
        Assert.Equal("Beta", Grid())
        ' OnDoubleClick is protected, so it is invoked by reflection on the grid to stand for a
        ' double click, which must open the edit form on the current row.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Shown.gxMain, {EventArgs.Empty})
        Assert.Equal("Beta", OpenForm(Of Restaurant)().txtName.Text)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirst()
        Seed("Alpha", "Beta")
        Shown.Show()
        ' The second row, "Beta", is made current so that the delete acts on it.
        Shown.gxMain.CurrentCell = Shown.gxMain.Rows(1).Cells(1)
        Assert.Equal({"Are you sure ?"}, Answering("No", Sub() ClickItem("Delete restaurant")))
        Assert.Equal(2, Query("select * from restaurant").Rows.Count)
        Answering("Yes", Sub() ClickItem("Delete restaurant"))
        Assert.Equal("Alpha", Grid())
        Assert.Equal("Alpha", Query("select name from restaurant").Rows(0)(0))
        ' This removes "Alpha", the last row left.
        Answering("Yes", Sub() ClickItem("Delete restaurant"))
        ' With no row left, edit, delete and print do nothing.
        For Each item As String In {"Edit restaurant", "Delete restaurant", "Print details"}
            Assert.Empty(Answering("OK", Sub() ClickItem(item)))
        Next
        ' No form apart from Main is left open by these clicks.
        Assert.Equal({Shown}, Application.OpenForms.Cast(Of Form)())
    End Sub

    <Fact>
    Public Sub PrintTypesTheDetailsIntoWord()
        SeedEntry()
        Shown.Show()
        ClickItem("Print details")
        Dim word = OpenForm(Of WordApplication)()
        Assert.True(word.Visible)
        ' Controls(0) is the text box the Word window adds first; each string is one line of it,
        ' the empty strings are blank lines between sections, and each label runs straight into
        ' its value with no space.
        Assert.Equal(String.Join(vbNewLine, {"Alpha", "", "1 High St", "York", "YO1", "Yorks", "", "0190", "a.example", "a@a.example", "",
            "Type of restaurant:French", "", "Eat in:True", "Take away:False", "Licensed:True", "Cost:Cheap", "Notes:Quiet", "Direction:North",
            "Requires a reservation:True", "Car park:False", "Caters for children:True", "", "Ratings", "Parking:Poor", "Location:Below average",
            "Value for money:Average", "Quality:Good", "Atmosphere:Excellent", "Service:Poor", "Style:Good"}), word.Controls(0).Text)
    End Sub

    <Fact>
    Public Sub AddKeyStoresOnlyTheRightKey()
        Shown.Show()
        Shown.MenuItem4.PerformClick()
        Dim f = OpenForm(Of AddKey)()
        f.txtKey.Text = "wrong"
        ' A wrong key is refused with one message and nothing reaches the license table.
        Assert.Equal({"Invalid key"}, Answering("OK", Sub() f.btnAdd.PerformClick()))
        Assert.Equal(0, Query("select * from license").Rows.Count)
        f.txtKey.Text = "9869ie"
        f.btnAdd.PerformClick()
        ' The accepted key is stored exactly as typed, and the form then closes.
        Assert.Equal("9869ie", Query("select [key] from license").Rows(0)(0))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Shown.Show()
        Shown.MenuItem2.PerformClick()
        Assert.True(Shown.IsDisposed)
    End Sub

End Class
