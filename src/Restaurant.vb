' Shows a form for adding or editing one restaurant row in an OLE DB database. The caller sets id,
' cn and mainFrm before the form loads. An id of 0 means a new entry; any other value is the
' restid of the row to edit. Load fills the choice lists and, for an existing row, copies its
' columns into the controls through LoadForm. The toolbar buttons route to SaveEntry, which
' inserts subject to a row limit checked through IsLicensed, or to UpdateEntry, which updates by
' restid; both ask the main form to reload its list after a successful write.
Imports System.Data.OleDb
Public Class Restaurant
    ''' <summary>
    ''' Zero marks a new restaurant; any other value is the restid key used by LoadForm's query and
    ''' UpdateEntry's where clause. Load reads it, so it must be set before the form is shown.
    ''' </summary>
    Public id As Integer
    ''' <summary>
    ''' Every command in this form runs on this connection, and ExecuteReader and ExecuteNonQuery
    ''' need it open when they run.
    ''' </summary>
    Public cn As OleDbConnection
    ''' <summary>
    ''' Supplies the gxMain row count that drives the add limit and the list that is reloaded after
    ''' each write, so it must be set before Save or Close is pressed.
    ''' </summary>
    Public mainFrm As Main

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The lists are filled before LoadForm runs. The five rating lists share one Poor-to-Excellent
    ''' scale, and the stored columns hold these strings as text because every load and save moves
    ''' them through the combo box Text.
    ''' </summary>
    Private Sub Restaurant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .cbCost.Items.Add("Very cheap")
            .cbCost.Items.Add("Cheap")
            .cbCost.Items.Add("Average")
            .cbCost.Items.Add("Expensive")
            .cbCost.Items.Add("Very expensive")

            .cbFoodType.Items.Add("American")
            .cbFoodType.Items.Add("Chinese")
            .cbFoodType.Items.Add("English")
            .cbFoodType.Items.Add("Fast food")
            .cbFoodType.Items.Add("French")
            .cbFoodType.Items.Add("Indian")
            .cbFoodType.Items.Add("Italian")
            .cbFoodType.Items.Add("Spanish")

            .cbRAtmosphere.Items.Add("Poor")
            .cbRAtmosphere.Items.Add("Below average")
            .cbRAtmosphere.Items.Add("Average")
            .cbRAtmosphere.Items.Add("Good")
            .cbRAtmosphere.Items.Add("Excellent")

            .cbRLocation.Items.Add("Poor")
            .cbRLocation.Items.Add("Below average")
            .cbRLocation.Items.Add("Average")
            .cbRLocation.Items.Add("Good")
            .cbRLocation.Items.Add("Excellent")

            .cbRParking.Items.Add("Poor")
            .cbRParking.Items.Add("Below average")
            .cbRParking.Items.Add("Average")
            .cbRParking.Items.Add("Good")
            .cbRParking.Items.Add("Excellent")

            .cbRQuality.Items.Add("Poor")
            .cbRQuality.Items.Add("Below average")
            .cbRQuality.Items.Add("Average")
            .cbRQuality.Items.Add("Good")
            .cbRQuality.Items.Add("Excellent")

            .cbRService.Items.Add("Poor")
            .cbRService.Items.Add("Below average")
            .cbRService.Items.Add("Average")
            .cbRService.Items.Add("Good")
            .cbRService.Items.Add("Excellent")

            .cbRStyle.Items.Add("Poor")
            .cbRStyle.Items.Add("Below average")
            .cbRStyle.Items.Add("Average")
            .cbRStyle.Items.Add("Good")
            .cbRStyle.Items.Add("Excellent")

            .cbRValue.Items.Add("Poor")
            .cbRValue.Items.Add("Below average")
            .cbRValue.Items.Add("Average")
            .cbRValue.Items.Add("Good")
            .cbRValue.Items.Add("Excellent")

            'load form with saved details, if any
            If id <> 0 Then LoadForm()

        End With
    End Sub

    ''' <summary>
    ''' Reads the row whose restid equals id and copies each column into its control. A DBNull
    ''' column leaves its control at the empty default. If no row matches, the form stays blank; if
    ''' several matched, the last row read would win.
    ''' </summary>
    Private Sub LoadForm()
        Dim cmd As OleDbCommand
        Dim rd As OleDbDataReader
        With Me
            cmd = New OleDbCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "select * from restaurant where restid=" & id
            rd = cmd.ExecuteReader()
            ' The loop runs while Read returns True, one pass per matching row.
            Do Until rd.Read = False
                If Not IsDBNull(rd("name")) Then .txtName.Text = rd("name")
                If Not IsDBNull(rd("road")) Then .txtRoad.Text = rd("road")
                If Not IsDBNull(rd("city")) Then .txtCity.Text = rd("city")
                If Not IsDBNull(rd("pcode")) Then .txtPCode.Text = rd("pcode")
                If Not IsDBNull(rd("county")) Then .txtCounty.Text = rd("county")
                If Not IsDBNull(rd("tel")) Then .txtTel.Text = rd("tel")
                If Not IsDBNull(rd("www")) Then .txtWebsite.Text = rd("www")
                If Not IsDBNull(rd("email")) Then .txtEmail.Text = rd("email")
                If Not IsDBNull(rd("foodtype")) Then .cbFoodType.Text = rd("foodtype")
                ' Checked takes the stored value through VB's implicit Boolean conversion, so the
                ' yes/no columns must hold values that convert to Boolean.
                If Not IsDBNull(rd("eatin")) Then .ckEatIn.Checked = rd("eatin")
                If Not IsDBNull(rd("takeaway")) Then .ckTakeAway.Checked = rd("takeaway")
                If Not IsDBNull(rd("licensed")) Then .ckLicensed.Checked = rd("licensed")
                If Not IsDBNull(rd("cost")) Then .cbCost.Text = rd("cost")
                If Not IsDBNull(rd("notes")) Then .txtNotes.Text = rd("notes")
                If Not IsDBNull(rd("directions")) Then .txtDirections.Text = rd("directions")
                If Not IsDBNull(rd("mustreserve")) Then .ckReservation.Checked = rd("mustreserve")
                If Not IsDBNull(rd("carpark")) Then .ckParking.Checked = rd("carpark")
                If Not IsDBNull(rd("children")) Then .ckChildren.Checked = rd("children")
                If Not IsDBNull(rd("r_parking")) Then .cbRParking.Text = rd("r_parking")
                If Not IsDBNull(rd("r_location")) Then .cbRLocation.Text = rd("r_location")
                If Not IsDBNull(rd("r_value")) Then .cbRValue.Text = rd("r_value")
                If Not IsDBNull(rd("r_quality")) Then .cbRQuality.Text = rd("r_quality")
                If Not IsDBNull(rd("r_atmosphere")) Then .cbRAtmosphere.Text = rd("r_atmosphere")
                If Not IsDBNull(rd("r_service")) Then .cbRService.Text = rd("r_service")
                If Not IsDBNull(rd("r_style")) Then .cbRStyle.Text = rd("r_style")
            Loop
            ' The reader is closed before any other command runs, because OleDb allows only one
            ' open reader per connection.
            rd.Close()
        End With
    End Sub

    ''' <summary>
    ''' Dispatches on the button caption, so changing a toolbar button's Text silently disconnects
    ''' its action.
    ''' </summary>
    Private Sub tbMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        If e.Button.Text = "Save" Then
            ' Save asks for a name; Close adds no new entry without one.
            If txtName.Text = "" Then
                MsgBox("Please enter a name.", MsgBoxStyle.Information, "EVNEVIK")
                Exit Sub
            End If
            ' Save on an existing entry updates the row and leaves the form open. Save on a new
            ' entry closes the form only after a successful insert inside SaveEntry.
            If id = 0 Then
                'adding a restaurant
                SaveEntry()
            Else
                'editing a restaurant
                UpdateEntry()
            End If

        ElseIf e.Button.Text = "Close" Then
            ' Close also writes the form. A new entry with a name goes through the add limit
            ' again; an existing one is updated.
            If id = 0 Then
                If txtName.Text <> "" Then SaveEntry()
            Else
                UpdateEntry()
            End If
            ' This close runs after either write path returns, whatever the outcome of that write.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the license table holds at least one row whose key column equals the fixed
    ''' string in the query and is not null. It returns False when no row matches, including when
    ''' the table is empty.
    ''' </summary>
    Private Function IsLicensed() As Boolean
        Dim cmd As New OleDbCommand
        Dim blnLicensed As Boolean = False
        With cmd
            Dim rd As OleDbDataReader
            .Connection = cn
            .CommandType = CommandType.Text
            .CommandText = "select * from license where key=""<LICENSE_KEY>"""
            rd = .ExecuteReader()
            Do Until rd.Read = False
                If Not IsDBNull(rd("key")) Then blnLicensed = True
            Loop
            rd.Close()
        End With
        Return blnLicensed
    End Function

    Private Sub SaveEntry()
        ' Example: with 9 rows in gxMain the add goes ahead and makes 10. With 10 rows, 10 > 9, so
        ' a key row is required. VB's And evaluates both sides, so IsLicensed queries the database
        ' on every add, even below the limit.
        If mainFrm.gxMain.RowCount > 9 And Not IsLicensed() Then
            MsgBox("Please purchase a copy in order to add more restaurants." & vbNewLine & "Simply PayPal only £5.00 or USD $7.50 to:" & vbNewLine & "sales@shop.example and receive your key.", MsgBoxStyle.Information, "EVNEVIK")
        Else
            Dim cmd As OleDbCommand
            Dim sqlRest As String = "insert into restaurant (name,road,city,pcode,county,tel,www,email,foodtype,eatin,takeaway,licensed,cost,notes,directions,mustreserve,carpark,children,r_parking,r_location,r_value,r_quality,r_atmosphere,r_service,r_style) values ("
            ' Holds 25 placeholders, one for each column in the list above.
            sqlRest &= "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?"
            sqlRest &= ")"
            ' Prints only the SQL text, with ? in place of the values.
            Console.WriteLine(sqlRest)
            cmd = New OleDbCommand
            With cmd
                .Connection = Me.cn
                .CommandType = CommandType.Text
                .CommandText = sqlRest
                ' OleDb binds ? placeholders by position, not by name. These AddWithValue calls
                ' must therefore stay in exactly the order of the column list; the names are only
                ' labels.
                .Parameters.AddWithValue("name", Me.txtName.Text)
                .Parameters.AddWithValue("road", Me.txtRoad.Text)
                .Parameters.AddWithValue("city", Me.txtCity.Text)
                .Parameters.AddWithValue("pcode", Me.txtPCode.Text)
                .Parameters.AddWithValue("county", Me.txtCounty.Text)
                .Parameters.AddWithValue("tel", Me.txtTel.Text)
                .Parameters.AddWithValue("www", Me.txtWebsite.Text)
                .Parameters.AddWithValue("email", Me.txtEmail.Text)
                .Parameters.AddWithValue("foodtype", Me.cbFoodType.Text)
                ' Checked adds a Boolean parameter for each yes/no column.
                .Parameters.AddWithValue("eatin", Me.ckEatIn.Checked)
                .Parameters.AddWithValue("takeaway", Me.ckTakeAway.Checked)
                .Parameters.AddWithValue("licensed", Me.ckLicensed.Checked)
                .Parameters.AddWithValue("cost", Me.cbCost.Text)
                .Parameters.AddWithValue("notes", Me.txtNotes.Text)
                .Parameters.AddWithValue("directions", Me.txtDirections.Text)
                .Parameters.AddWithValue("mustreserve", Me.ckReservation.Checked)
                .Parameters.AddWithValue("carpark", Me.ckParking.Checked)
                .Parameters.AddWithValue("children", Me.ckChildren.Checked)
                .Parameters.AddWithValue("r_parking", Me.cbRParking.Text)
                .Parameters.AddWithValue("r_location", Me.cbRLocation.Text)
                .Parameters.AddWithValue("r_value", Me.cbRValue.Text)
                .Parameters.AddWithValue("r_quality", Me.cbRQuality.Text)
                .Parameters.AddWithValue("r_atmosphere", Me.cbRAtmosphere.Text)
                .Parameters.AddWithValue("r_service", Me.cbRService.Text)
                .Parameters.AddWithValue("r_style", Me.cbRStyle.Text)
                Try
                    ' If the insert fails, the error is shown and Exit Sub skips both the close
                    ' and the list reload.
                    .ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "EVNEVIK")
                    Exit Sub
                End Try
            End With
            ' The form is closed before the main list is reloaded. When the limit refuses the add
            ' or the insert fails, the form stays open.
            Call Me.Close()
            mainFrm.LoadMyRestaurants()
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every listed column of the row whose restid equals id, using the current control
    ''' values. A blank text box is stored as empty text, not null. Nothing here closes the form.
    ''' </summary>
    Private Sub UpdateEntry()
        Dim cmd As OleDbCommand
        Dim sqlRest As String = "update restaurant set "
        sqlRest &= "name=?,"
        sqlRest &= "road=?,"
        sqlRest &= "city=?,"
        sqlRest &= "pcode=?,"
        sqlRest &= "county=?,"
        sqlRest &= "tel=?,"
        sqlRest &= "www=?,"
        sqlRest &= "email=?,"
        sqlRest &= "foodtype=?,"
        sqlRest &= "eatin=?,"
        sqlRest &= "takeaway=?,"
        sqlRest &= "licensed=?,"
        sqlRest &= "cost=?,"
        sqlRest &= "notes=?,"
        sqlRest &= "directions=?,"
        sqlRest &= "mustreserve=?,"
        sqlRest &= "carpark=?,"
        sqlRest &= "children=?,"
        sqlRest &= "r_parking=?,"
        sqlRest &= "r_location=?,"
        sqlRest &= "r_value=?,"
        sqlRest &= "r_quality=?,"
        sqlRest &= "r_atmosphere=?,"
        sqlRest &= "r_service=?,"
        sqlRest &= "r_style=?"
        ' The id is appended as an integer literal, so the where clause needs no parameter. Only
        ' the 25 set-clause placeholders are bound.
        sqlRest &= " where restid=" & id
        Console.WriteLine(sqlRest)
        cmd = New OleDbCommand
        With cmd
            .Connection = Me.cn
            .CommandType = CommandType.Text
            .CommandText = sqlRest
            ' The same positional rule applies: this order must match the set list above, from
            ' name through r_style.
            .Parameters.AddWithValue("name", Me.txtName.Text)
            .Parameters.AddWithValue("road", Me.txtRoad.Text)
            .Parameters.AddWithValue("city", Me.txtCity.Text)
            .Parameters.AddWithValue("pcode", Me.txtPCode.Text)
            .Parameters.AddWithValue("county", Me.txtCounty.Text)
            .Parameters.AddWithValue("tel", Me.txtTel.Text)
            .Parameters.AddWithValue("www", Me.txtWebsite.Text)
            .Parameters.AddWithValue("email", Me.txtEmail.Text)
            .Parameters.AddWithValue("foodtype", Me.cbFoodType.Text)
            .Parameters.AddWithValue("eatin", Me.ckEatIn.Checked)
            .Parameters.AddWithValue("takeaway", Me.ckTakeAway.Checked)
            .Parameters.AddWithValue("licensed", Me.ckLicensed.Checked)
            .Parameters.AddWithValue("cost", Me.cbCost.Text)
            .Parameters.AddWithValue("notes", Me.txtNotes.Text)
            .Parameters.AddWithValue("directions", Me.txtDirections.Text)
            .Parameters.AddWithValue("mustreserve", Me.ckReservation.Checked)
            .Parameters.AddWithValue("carpark", Me.ckParking.Checked)
            .Parameters.AddWithValue("children", Me.ckChildren.Checked)
            .Parameters.AddWithValue("r_parking", Me.cbRParking.Text)
            .Parameters.AddWithValue("r_location", Me.cbRLocation.Text)
            .Parameters.AddWithValue("r_value", Me.cbRValue.Text)
            .Parameters.AddWithValue("r_quality", Me.cbRQuality.Text)
            .Parameters.AddWithValue("r_atmosphere", Me.cbRAtmosphere.Text)
            .Parameters.AddWithValue("r_service", Me.cbRService.Text)
            .Parameters.AddWithValue("r_style", Me.cbRStyle.Text)
            ' A failed write is shown, and the main list is not reloaded.
            Try
                ' If the update fails, the error is shown and Exit Sub skips the reload, so the
                ' main list keeps its previous contents.
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EVNEVIK")
                Exit Sub
            End Try
        End With
        ' Reloads the main list after a successful update. Because the form stays open, Save on an
        ' existing entry can be pressed repeatedly, and each press rewrites the whole row.
        mainFrm.LoadMyRestaurants()
    End Sub
End Class
