' Lists restaurants from a Jet database in a grid and sends explorer-bar commands to list, rating,
' add, edit, delete and Word print actions. One OleDbConnection, opened in the Load handler, is
' kept for the form's life and handed to every child form and command, so Connect must run before
' any query. Both grid queries put restid first and hide it, and every action that needs a record
' reads the current row's Cells(0) as that key. Adding and editing happen in Restaurant forms that
' receive the connection and this form, while deleting and printing run here against the selected
' row.
Imports System.Data.OleDb

Public Class Main

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Created empty and given its connection string only in Connect. It stays open afterwards and
    ''' is not closed in this class, so child forms can reuse it.
    ''' </summary>
    Dim cn As New OleDbConnection

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Connect runs first because the adapter below needs an open, configured connection. The
        ' grid then gets the same restaurant list that LoadMyRestaurants produces.
        Connect()
        With Me
            Dim da As New OleDbDataAdapter("select restid,Name,FoodType,Tel,Cost,City,www from restaurant order by name", cn)
            Dim ds As New DataSet
            da.Fill(ds)
            .gxMain.DataSource = ds.Tables(0)
            ' RetrieveStructure runs before the column change because that setting addresses the
            ' columns it builds from the new table. Column 0 is restid, which stays in the grid
            ' for lookups but is hidden.
            .gxMain.RetrieveStructure()
            .gxMain.RootTable.Columns(0).Visible = False
        End With

    End Sub

    Private Sub Connect()
        ' Both files are looked up in the process's current working directory, not the
        ' executable's folder, so they must sit in whatever directory is current at launch.
        Dim CurrDir As String = Environment.CurrentDirectory & "\"
        ' Jet checks the user ID against the workgroup file named by Jet OLEDB:System database,
        ' then opens the data file.
        Dim ConnString As String = "Provider=microsoft.jet.oledb.4.0;Password = YOUR_PASSWORD;Persist Security Info=True;User ID=YOUR_USER_ID;Data Source=" & (CurrDir & "w2gr.mdb") & ";Jet OLEDB:System database=" & (CurrDir & "evnevik.mdw") & ";"


        cn.ConnectionString = ConnString
        ' Open throws if either file is missing or the login is rejected, and nothing in Connect
        ' catches it, so the Load handler fails.
        cn.Open()
    End Sub
    ''' <summary>
    ''' Reloads the default list. It is also called after a delete so the grid drops the removed
    ''' row.
    ''' </summary>
    Sub LoadMyRestaurants()
        With Me
            Dim da As New OleDbDataAdapter("select restid,Name,FoodType,Tel,Cost,City,www from restaurant order by name", cn)
            Dim ds As New DataSet
            da.Fill(ds)
            .gxMain.DataSource = ds.Tables(0)
            .gxMain.RetrieveStructure()
            .gxMain.RootTable.Columns(0).Visible = False
        End With

    End Sub

    Sub LoadMyRatings()
        With Me
            ' Shows the seven rating columns under short aliases, for example r_parking as Park,
            ' beside name, food type and telephone. restid stays first so Cells(0) still holds the
            ' key.
            Dim da As New OleDbDataAdapter("select restid,Name,FoodType,Tel,r_parking as Park,r_location as Loc,r_value as Val,r_quality as Qual,r_atmosphere as Atmos,r_service as Serv,r_style as Style from restaurant order by name", cn)
            Dim ds As New DataSet
            da.Fill(ds)

            .gxMain.DataSource = ds.Tables(0)
            .gxMain.RetrieveStructure()
            .gxMain.RootTable.Columns(0).Visible = False
            ' The widths go to columns 1 to 3, which are Name, FoodType and Tel in this query's
            ' order. Reordering the select list would move them onto other columns.
            .gxMain.RootTable.Columns(1).Width = 300
            .gxMain.RootTable.Columns(2).Width = 200
            .gxMain.RootTable.Columns(3).Width = 300

        End With

    End Sub

    Public CurrentView As String

    ''' <summary>
    ''' Dispatches on the item's Key string. A key that matches no branch does nothing.
    ''' </summary>
    Private Sub eBar_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles eBar.ItemClick
        If e.Item.Key = "myRestaurants" Then
            LoadMyRestaurants()

        ElseIf e.Item.Key = "myRatings" Then
            LoadMyRatings()

        ElseIf e.Item.Key = "print" Then
            PrintMe()

        ElseIf e.Item.Key = "new" Then
            With Me
                ' A new Restaurant form gets the shared connection and this form but no id, unlike
                ' the edit branch.
                Dim f As New Restaurant
                f.cn = cn
                f.mainFrm = Me
                f.Show()
            End With

        ElseIf e.Item.Key = "edit" Then
            ' With no current row there is no key to edit, so nothing opens.
            If gxMain.GetRow Is Nothing Then Exit Sub
            With Me
                Dim f As New Restaurant
                f.cn = cn
                f.mainFrm = Me
                ' Cells(0) is the hidden restid column, which both grid queries place first.
                f.id = gxMain.GetRow.Cells(0).Value
                f.Show()
            End With

        ElseIf e.Item.Key = "del" Then
            Dim cmd As OleDbCommand
            If gxMain.GetRow Is Nothing Then Exit Sub
            With Me
                ' Answering No leaves the row untouched.
                If MsgBox("Are you sure ?", MsgBoxStyle.YesNo, "EVNEVIK") = MsgBoxResult.No Then Exit Sub
                cmd = New OleDbCommand
                cmd.Connection = cn
                cmd.CommandType = CommandType.Text
                ' The ? placeholder is matched by position in OLE DB, so the parameter name given
                ' below plays no part in matching. The value is the current row's restid.
                cmd.CommandText = "delete from restaurant where restid=?"
                cmd.Parameters.AddWithValue("restid", gxMain.GetRow.Cells(0).Value)
                cmd.ExecuteNonQuery()
                ' The grid is reloaded with the restaurant list even when the ratings view was
                ' showing.
                LoadMyRestaurants()
            End With
        End If
    End Sub

    Private Sub gxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gxMain.DoubleClick
        Dim f As Restaurant
        With Me
            f = New Restaurant
            f.cn = cn
            f.mainFrm = Me

            Try
                ' Unlike the edit command, there is no current-row check here. If GetRow returns
                ' Nothing, this access throws, the empty Catch swallows it, and the created form
                ' is never shown.
                f.id = gxMain.GetRow.Cells(0).Value
                f.Show()
            Catch : End Try
        End With
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Types every column of the selected restaurant into a new, visible Word document, reaching
    ''' Word through late binding via CreateObject.
    ''' </summary>
    Private Sub PrintMe()
        ' Declared without a type, so it is Object and stays Nothing until CreateObject succeeds;
        ' the Catch block tests that.
        Dim oWord
        ' Starts as Nothing so the Catch can tell whether a reader was opened.
        Dim dr As OleDbDataReader = Nothing
        If gxMain.GetRow Is Nothing Then Exit Sub
        Try
            oWord = CreateObject("word.application")
            oWord.documents.add()
            oWord.Parent.Visible = True
            ' Any exception in this block closes the reader. Only a failure to start Word ends in
            ' the "Word is required" message.
            Dim cmd As OleDbCommand = New OleDbCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "select * from restaurant where restid=?"
            cmd.Parameters.AddWithValue("restid", gxMain.GetRow.Cells(0).Value)
            ' The query filters on a single restid, so one matching row gives one pass of the
            ' loop.
            dr = cmd.ExecuteReader
            While dr.Read
                If Not IsDBNull(dr("name")) Then
                    oWord.selection.typetext(dr("name"))
                End If
                ' Paragraph breaks are typed whether or not a field is null, so a missing value
                ' leaves a blank line and later fields keep their places. For example, a null road
                ' still leaves an empty line before the city.
                oWord.Selection.TypeParagraph()
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("road")) Then
                    oWord.selection.typetext(dr("road"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("city")) Then
                    oWord.selection.typetext(dr("city"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("pcode")) Then
                    oWord.selection.typetext(dr("pcode"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("county")) Then
                    oWord.selection.typetext(dr("county"))
                End If
                oWord.Selection.TypeParagraph()
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("tel")) Then
                    oWord.selection.typetext(dr("tel"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("www")) Then
                    oWord.selection.typetext(dr("www"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("email")) Then
                    oWord.selection.typetext(dr("email"))
                End If
                oWord.Selection.TypeParagraph()
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("foodtype")) Then
                    oWord.selection.typetext("Type of restaurant:" & dr("foodtype"))
                End If
                oWord.Selection.TypeParagraph()
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("eatin")) Then
                    ' CStr turns the flag value into text before it is joined to the label.
                    oWord.selection.typetext("Eat in:" & CStr(dr("eatin")))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("takeaway")) Then
                    oWord.selection.typetext("Take away:" & CStr(dr("takeaway")))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("licensed")) Then
                    oWord.selection.typetext("Licensed:" & CStr(dr("licensed")))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("cost")) Then
                    oWord.selection.typetext("Cost:" & dr("cost"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("notes")) Then
                    oWord.selection.typetext("Notes:" & dr("notes"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("directions")) Then
                    oWord.selection.typetext("Direction:" & dr("directions"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("mustreserve")) Then
                    oWord.selection.typetext("Requires a reservation:" & CStr(dr("mustreserve")))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("carpark")) Then
                    oWord.selection.typetext("Car park:" & CStr(dr("carpark")))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("children")) Then
                    oWord.selection.typetext("Caters for children:" & CStr(dr("children")))
                End If
                oWord.Selection.TypeParagraph()
                oWord.Selection.TypeParagraph()
                ' The Ratings heading is always typed, even when every rating below it is null.
                oWord.selection.typetext("Ratings")
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_parking")) Then
                    oWord.selection.typetext("Parking:" & dr("r_parking"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_location")) Then
                    oWord.selection.typetext("Location:" & dr("r_location"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_value")) Then
                    oWord.selection.typetext("Value for money:" & dr("r_value"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_quality")) Then
                    oWord.selection.typetext("Quality:" & dr("r_quality"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_atmosphere")) Then
                    oWord.selection.typetext("Atmosphere:" & dr("r_atmosphere"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_service")) Then
                    oWord.selection.typetext("Service:" & dr("r_service"))
                End If
                oWord.Selection.TypeParagraph()
                If Not IsDBNull(dr("r_style")) Then
                    oWord.selection.typetext("Style:" & dr("r_style"))
                End If

            End While
            dr.Close()
        Catch ex As Exception
            If dr IsNot Nothing Then dr.Close()
            If oWord Is Nothing Then
                MsgBox("Word is required in order to print the report.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "EVNEVIK")
            Else
                ' Once Word is running, any other error, such as a column name the reader lacks,
                ' shows the exception text, and the partly typed document stays open.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "EVNEVIK")
            End If
        End Try
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' AddKey receives only the shared connection, with no reference back to this form.
        Dim AddKeyFrm As New AddKey
        AddKeyFrm.cn = cn
        AddKeyFrm.Show()
    End Sub
End Class
