' Pin codes typed on this form are looked up in a local SQLite file, address.db in the Report
' folder beside the executable, and the matching pin_cd_mstr rows become lists of place choices.
' Each pin handler first replaces the four form-level code lists (locality, state, district, post
' office) and fills them with distinct codes from the rows. It then passes each list to
' loadlocality, loadpostoffice, loaddistrict or loadState to get a table of codes with display
' names. The two text-box handlers bind those tables to ordinary combo boxes, while the three grid
' handlers turn them into non-editable combo cell types applied only to rows whose country cell
' reads "INDIA-91". Every lookup runs inside a Try whose Catch is empty, so a failure stops the
' remaining steps without any message, and a separate button handler runs three fill routines in a
' fixed order after the user confirms.
Imports System.Data.SQLite
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the grid reports a forward advance (AdvanceNext True), one empty row is appended to
    ''' Sheet1 so entry can continue on a new line; an advance in the other direction leaves the row
    ''' count as it was.
    ''' </summary>
    Private Sub SprSpecifyPers41_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprSpecifyPers41.Advance
        If e.AdvanceNext = True Then
            SprSpecifyPers41_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the pin box: the typed text is matched exactly against pin_cd, and if
    ''' at least one row comes back, the area, post office, district and state combos are rebound to
    ''' the places under that pin; otherwise they keep whatever list they had.
    ''' </summary>
    Private Sub txtpincode_Leave(sender As Object, e As EventArgs) Handles txtpincode.Leave
        ' The path is built from Application.StartupPath, so the database must sit in a Report
        ' folder next to the executable; System.Data.SQLite by default creates an empty file when
        ' none exists, after which the select fails and the empty Catch leaves the combos
        ' untouched.
        Dim pinCodePath As String = Application.StartupPath & "\Report\address.db"
        Dim cs As String = "Data Source=" & pinCodePath & ";Version=3;"
        Dim query As String = "select * from pin_cd_mstr where pin_cd = @pin"
        Dim dt As New DataTable
        ' These lists are shared with the other pin handlers and are replaced before the Try, so
        ' even a failed lookup leaves them empty, and after any handler runs they describe only
        ' the most recent pin looked up.
        DistrictCodeList = New List(Of String)
        StateCodeList = New List(Of String)
        LocalityCodeList = New List(Of String)
        PostOfficeCodeList = New List(Of String)
        Try
            Using connection As New SQLiteConnection(cs)
                Using cmd As New SQLiteCommand(query, connection)
                    ' The pin is sent as a parameter rather than joined into the SQL text, so
                    ' quotes or other characters typed into the box are compared as data instead
                    ' of changing the query.
                    cmd.Parameters.AddWithValue("@pin", txtpincode.Text)
                    ' The connection is opened before Fill, so the adapter leaves it open
                    ' afterward; the enclosing Using closes it when the block ends, whether or not
                    ' an exception occurs.
                    connection.Open()
                    Using adapter As New SQLiteDataAdapter(cmd)
                        ' Fill reuses the connection opened just above, and the adapter is
                        ' disposed right after, before the rows are walked.
                        adapter.Fill(dt)
                    End Using
                    ' With no matching rows nothing below runs, so the combos keep their previous
                    ' DataSource even though the code lists were just cleared.
                    If dt.Rows.Count > 0 Then
                        For i = 0 To dt.Rows.Count - 1
                            Dim dr As DataRow = dt.Rows(i)
                            ' One pin can return several rows that repeat the same state or
                            ' district, so each code is added only the first time it appears, in
                            ' first-seen order; for example rows (L1,S1,D1,P1) and (L2,S1,D1,P2)
                            ' give localities L1,L2, state S1, district D1 and post offices P1,P2.
                            ' A DBNull column becomes an empty string and is kept once like any
                            ' other code.
                            If Not LocalityCodeList.Contains(dr("locality_cd").ToString) Then
                                LocalityCodeList.Add(dr("locality_cd").ToString)
                            End If
                            If Not StateCodeList.Contains(dr("state_cd").ToString) Then
                                StateCodeList.Add(dr("state_cd").ToString)
                            End If
                            If Not DistrictCodeList.Contains(dr("district_cd").ToString) Then
                                DistrictCodeList.Add(dr("district_cd").ToString)
                            End If
                            If Not PostOfficeCodeList.Contains(dr("post_office_cd").ToString) Then
                                PostOfficeCodeList.Add(dr("post_office_cd").ToString)
                            End If
                        Next
                        ' Set dropdown values
                        Dim Dt1 As New Data.DataTable
                        ' The table from loadlocality must carry locality_name and locality_cd
                        ' columns; if one is absent, Columns returns Nothing, the ColumnName call
                        ' throws, the Catch ends the handler, and the post office, district and
                        ' state combos below stay as they were.
                        Dt1 = loadlocality(LocalityCodeList)
                        cboarea.DataSource = Dt1
                        cboarea.DisplayMember = Dt1.Columns("locality_name").ColumnName
                        cboarea.ValueMember = Dt1.Columns("locality_cd").ColumnName
                        ' Assigning a DataSource normally selects the first item, so the index is
                        ' reset to -1 to leave the choice blank until the user picks one from the
                        ' narrowed list.
                        cboarea.SelectedIndex = -1
                        ' Dt1 is only a holder: each combo keeps its own reference to the table it
                        ' was given, so pointing Dt1 at the next table does not disturb the
                        ' earlier binding.
                        Dt1 = loadpostoffice(PostOfficeCodeList)
                        cbopostoffice.DataSource = Dt1
                        cbopostoffice.DisplayMember = Dt1.Columns("post_office_name").ColumnName
                        cbopostoffice.ValueMember = Dt1.Columns("post_office_cd").ColumnName
                        cbopostoffice.SelectedIndex = -1
                        Dt1 = loaddistrict(DistrictCodeList)
                        cbodistrict.DataSource = Dt1
                        cbodistrict.DisplayMember = Dt1.Columns("district_desc").ColumnName
                        cbodistrict.ValueMember = Dt1.Columns("district_cd").ColumnName
                        cbodistrict.SelectedIndex = -1
                        Dt1 = loadState(StateCodeList)
                        cboBasicState.DataSource = Dt1
                        cboBasicState.DisplayMember = Dt1.Columns("state_desc").ColumnName
                        cboBasicState.ValueMember = Dt1.Columns("state_cd").ColumnName
                        cboBasicState.SelectedIndex = -1
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as for txtpincode, but driven by txtbookPin and feeding the cbobooklocality,
    ''' cbobookPost, cbobookdistrict and cbobookState combos; it reuses the same shared code lists,
    ''' so running it overwrites whatever the other pin box left in them.
    ''' </summary>
    Private Sub txtbookPin_Leave(sender As Object, e As EventArgs) Handles txtbookPin.Leave
        Dim pinCodePath As String = Application.StartupPath & "\Report\address.db"
        Dim cs As String = "Data Source=" & pinCodePath & ";Version=3;"
        Dim query As String = "select * from pin_cd_mstr where pin_cd = @pin"
        Dim dt As New DataTable
        DistrictCodeList = New List(Of String)
        StateCodeList = New List(Of String)
        LocalityCodeList = New List(Of String)
        PostOfficeCodeList = New List(Of String)
        Try
            Using connection As New SQLiteConnection(cs)
                Using cmd As New SQLiteCommand(query, connection)
                    ' The pin comes from txtbookPin's text as typed; nothing trims or checks it
                    ' before the query.
                    cmd.Parameters.AddWithValue("@pin", txtbookPin.Text)
                    connection.Open()
                    Using adapter As New SQLiteDataAdapter(cmd)
                        adapter.Fill(dt)
                    End Using
                    ' Zero rows skips all rebinding, so the cbobook combos keep their earlier
                    ' lists.
                    If dt.Rows.Count > 0 Then
                        For i = 0 To dt.Rows.Count - 1
                            Dim dr As DataRow = dt.Rows(i)
                            If Not LocalityCodeList.Contains(dr("locality_cd").ToString) Then
                                LocalityCodeList.Add(dr("locality_cd").ToString)
                            End If
                            If Not StateCodeList.Contains(dr("state_cd").ToString) Then
                                StateCodeList.Add(dr("state_cd").ToString)
                            End If
                            If Not DistrictCodeList.Contains(dr("district_cd").ToString) Then
                                DistrictCodeList.Add(dr("district_cd").ToString)
                            End If
                            If Not PostOfficeCodeList.Contains(dr("post_office_cd").ToString) Then
                                PostOfficeCodeList.Add(dr("post_office_cd").ToString)
                            End If
                        Next
                        ' Set dropdown values
                        Dim Dt1 As New Data.DataTable
                        ' Bind order is locality, post office, district, state; a failure in one
                        ' binding skips every binding after it, because the Catch sits outside the
                        ' whole block.
                        Dt1 = loadlocality(LocalityCodeList)
                        cbobooklocality.DataSource = Dt1
                        cbobooklocality.DisplayMember = Dt1.Columns("locality_name").ColumnName
                        cbobooklocality.ValueMember = Dt1.Columns("locality_cd").ColumnName
                        cbobooklocality.SelectedIndex = -1
                        Dt1 = loadpostoffice(PostOfficeCodeList)
                        cbobookPost.DataSource = Dt1
                        cbobookPost.DisplayMember = Dt1.Columns("post_office_name").ColumnName
                        cbobookPost.ValueMember = Dt1.Columns("post_office_cd").ColumnName
                        cbobookPost.SelectedIndex = -1
                        Dt1 = loaddistrict(DistrictCodeList)
                        cbobookdistrict.DataSource = Dt1
                        cbobookdistrict.DisplayMember = Dt1.Columns("district_desc").ColumnName
                        cbobookdistrict.ValueMember = Dt1.Columns("district_cd").ColumnName
                        cbobookdistrict.SelectedIndex = -1
                        Dt1 = loadState(StateCodeList)
                        cbobookState.DataSource = Dt1
                        cbobookState.DisplayMember = Dt1.Columns("state_desc").ColumnName
                        cbobookState.ValueMember = Dt1.Columns("state_cd").ColumnName
                        cbobookState.SelectedIndex = -1
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SprSpecifyPers41_Change(sender As Object, e As ChangeEventArgs) Handles SprSpecifyPers41.Change

    End Sub

    ''' <summary>
    ''' Reacts only to edits in column 12 of this sheet, which holds the pin, and excludes e.Row of
    ''' -1 so changes not tied to a data row are ignored. The matching places become drop-down cell
    ''' types for columns 13 to 16 of the same row.
    ''' </summary>
    Private Sub sprManagement1_Sheet1_CellChanged(sender As Object, e As SheetViewEventArgs) Handles sprManagement1_Sheet1.CellChanged
        If e.Column = 12 And e.Row <> -1 Then
            ' Text is used rather than Value, so the pin is compared exactly as the cell displays
            ' it.
            Dim pincodetext As String = sprManagement1_Sheet1.Cells(e.Row, e.Column).Text
            Dim pinCodePath As String = Application.StartupPath & "\Report\address.db"
            Dim cs As String = "Data Source=" & pinCodePath & ";Version=3;"
            Dim query As String = "select * from pin_cd_mstr where pin_cd = @pin"
            Dim dtPin As New DataTable
            DistrictCodeList = New List(Of String)
            StateCodeList = New List(Of String)
            LocalityCodeList = New List(Of String)
            PostOfficeCodeList = New List(Of String)
            Try
                Using connection As New SQLiteConnection(cs)
                    Using cmd As New SQLiteCommand(query, connection)
                        cmd.Parameters.AddWithValue("@pin", pincodetext)
                        connection.Open()
                        Using adapter As New SQLiteDataAdapter(cmd)
                            ' Rows go into the local dtPin; the name dt used later in this handler
                            ' is a different variable that is not declared here.
                            adapter.Fill(dtPin)
                        End Using
                        If dtPin.Rows.Count > 0 Then
                            For i = 0 To dtPin.Rows.Count - 1
                                Dim dr As DataRow = dtPin.Rows(i)
                                If Not LocalityCodeList.Contains(dr("locality_cd").ToString) Then
                                    LocalityCodeList.Add(dr("locality_cd").ToString)
                                End If
                                If Not StateCodeList.Contains(dr("state_cd").ToString) Then
                                    StateCodeList.Add(dr("state_cd").ToString)
                                End If
                                If Not DistrictCodeList.Contains(dr("district_cd").ToString) Then
                                    DistrictCodeList.Add(dr("district_cd").ToString)
                                End If
                                If Not PostOfficeCodeList.Contains(dr("post_office_cd").ToString) Then
                                    PostOfficeCodeList.Add(dr("post_office_cd").ToString)
                                End If
                            Next
                            ' Each combo cell type is built fresh for every edit: MaxDrop 10
                            ' limits how many items show before the list scrolls, Editable False
                            ' restricts input to listed items, and EditorValue ItemData makes the
                            ' cell's value the code from ItemData while Items supplies the text
                            ' shown.
                            Dim cbotype12 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype12.MaxDrop = 10
                            cbotype12.ListOffset = 0
                            cbotype12.ListWidth = 0
                            cbotype12.Editable = False
                            cbotype12.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            ' Unlike dtPin, dt is not local to this method, so each of these
                            ' assignments overwrites a variable that outlives the handler; after a
                            ' full run it holds the table returned by loadState.
                            dt = loadpostoffice(PostOfficeCodeList)
                            Dim itemDataList As New List(Of String)()
                            Dim itemList As New List(Of String)()
                            ' ItemData and Items are parallel: index i of one is the code and
                            ' index i of the other the name from the same row, e.g. a first row
                            ' with code P1 gives ItemData(0) = "P1" and Items(0) its
                            ' post_office_name. Filling both in one loop keeps them aligned.
                            For rowIndex As Integer = 0 To dt.Rows.Count - 1
                                itemDataList.Add(dt.Rows(rowIndex)("post_office_cd").ToString())
                                itemList.Add(dt.Rows(rowIndex)("post_office_name").ToString())
                            Next
                            cbotype12.ItemData = itemDataList.ToArray()
                            cbotype12.Items = itemList.ToArray()
                            ' The cell type changes only when column 9 reads exactly "INDIA-91",
                            ' case and spacing included; for any other value the cell keeps its
                            ' current type and the lists just built are dropped.
                            If sprManagement1_Sheet1.Cells(e.Row, 9).Text = "INDIA-91" Then sprManagement1_Sheet1.Cells(e.Row, 13).CellType = cbotype12

                            ' Locality choices go to column 14 under the same country test; the
                            ' steps mirror the post office block above.
                            Dim cbotype11 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype11.MaxDrop = 10
                            cbotype11.ListOffset = 0
                            cbotype11.ListWidth = 0
                            cbotype11.Editable = False
                            cbotype11.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData

                            dt = loadlocality(LocalityCodeList)
                            Dim itemDataList1 As New List(Of String)()
                            Dim itemList1 As New List(Of String)()
                            For rowIndex As Integer = 0 To dt.Rows.Count - 1
                                itemDataList1.Add(dt.Rows(rowIndex)("locality_cd").ToString())
                                itemList1.Add(dt.Rows(rowIndex)("locality_name").ToString())
                            Next
                            cbotype11.ItemData = itemDataList1.ToArray()
                            cbotype11.Items = itemList1.ToArray()
                            If sprManagement1_Sheet1.Cells(e.Row, 9).Text = "INDIA-91" Then sprManagement1_Sheet1.Cells(e.Row, 14).CellType = cbotype11

                            ' District choices go to column 15, again only for rows whose column 9
                            ' reads "INDIA-91".
                            dt = loaddistrict(DistrictCodeList)
                            Dim cbotype13 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype13.MaxDrop = 10
                            cbotype13.ListOffset = 0
                            cbotype13.ListWidth = 0
                            cbotype13.Editable = False
                            cbotype13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList3 As New List(Of String)()
                            Dim itemList3 As New List(Of String)()
                            For rowIndex As Integer = 0 To dt.Rows.Count - 1
                                itemDataList3.Add(dt.Rows(rowIndex)("district_cd").ToString())
                                itemList3.Add(dt.Rows(rowIndex)("district_desc").ToString())
                            Next
                            cbotype13.ItemData = itemDataList3.ToArray()
                            cbotype13.Items = itemList3.ToArray()
                            If sprManagement1_Sheet1.Cells(e.Row, 9).Text = "INDIA-91" Then sprManagement1_Sheet1.Cells(e.Row, 15).CellType = cbotype13

                            ' State choices go to column 16; this is the last cell type set, so an
                            ' exception in any earlier block leaves this column unchanged.
                            dt = loadState(StateCodeList)
                            Dim cbotynotuseupdowneeee As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotynotuseupdowneeee.MaxDrop = 10
                            cbotynotuseupdowneeee.ListOffset = 0
                            cbotynotuseupdowneeee.ListWidth = 0
                            cbotynotuseupdowneeee.Editable = False
                            cbotynotuseupdowneeee.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList4 As New List(Of String)()
                            Dim itemList4 As New List(Of String)()
                            For rowIndex As Integer = 0 To dt.Rows.Count - 1
                                itemDataList4.Add(dt.Rows(rowIndex)("state_cd").ToString())
                                itemList4.Add(dt.Rows(rowIndex)("state_desc").ToString())
                            Next
                            cbotynotuseupdowneeee.ItemData = itemDataList4.ToArray()
                            cbotynotuseupdowneeee.Items = itemList4.ToArray()
                            If sprManagement1_Sheet1.Cells(e.Row, 9).Text = "INDIA-91" Then sprManagement1_Sheet1.Cells(e.Row, 16).CellType = cbotynotuseupdowneeee
                        End If
                    End Using
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The second management sheet keeps its pin in column 11 and its country in column 8, so the
    ''' choice cells land one column to the left of the first sheet's: post office 12, locality 13,
    ''' district 14, state 15.
    ''' </summary>
    Private Sub sprManagement2_Sheet1_CellChanged(sender As Object, e As SheetViewEventArgs) Handles sprManagement2_Sheet1.CellChanged
        If e.Column = 11 Then
            Dim pincodetext As String = sprManagement2_Sheet1.Cells(e.Row, e.Column).Text
            Dim pinCodePath As String = Application.StartupPath & "\Report\address.db"
            Dim cs As String = "Data Source=" & pinCodePath & ";Version=3;"
            Dim query As String = "select * from pin_cd_mstr where pin_cd = @pin"
            ' Here dt is local and holds the raw pin rows, while Dt1 carries each table from the
            ' load functions, so the two never overwrite each other.
            Dim dt As New DataTable
            DistrictCodeList = New List(Of String)
            StateCodeList = New List(Of String)
            LocalityCodeList = New List(Of String)
            PostOfficeCodeList = New List(Of String)
            Try
                Using connection As New SQLiteConnection(cs)
                    Using cmd As New SQLiteCommand(query, connection)
                        cmd.Parameters.AddWithValue("@pin", pincodetext)
                        connection.Open()
                        Using adapter As New SQLiteDataAdapter(cmd)
                            adapter.Fill(dt)
                        End Using
                        If dt.Rows.Count > 0 Then
                            ' Same de-duplication as the other pin handlers: each code enters its
                            ' list once, in first-seen order.
                            For i = 0 To dt.Rows.Count - 1
                                Dim dr As DataRow = dt.Rows(i)
                                If Not LocalityCodeList.Contains(dr("locality_cd").ToString) Then
                                    LocalityCodeList.Add(dr("locality_cd").ToString)
                                End If
                                If Not StateCodeList.Contains(dr("state_cd").ToString) Then
                                    StateCodeList.Add(dr("state_cd").ToString)
                                End If
                                If Not DistrictCodeList.Contains(dr("district_cd").ToString) Then
                                    DistrictCodeList.Add(dr("district_cd").ToString)
                                End If
                                If Not PostOfficeCodeList.Contains(dr("post_office_cd").ToString) Then
                                    PostOfficeCodeList.Add(dr("post_office_cd").ToString)
                                End If
                            Next
                            ' Set dropdown values
                            Dim Dt1 As New Data.DataTable
                            Dim cbotype12 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype12.MaxDrop = 10
                            cbotype12.ListOffset = 0
                            cbotype12.ListWidth = 0
                            cbotype12.Editable = False
                            cbotype12.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            ' Post office codes map to ItemData and names to Items by position, so
                            ' both lists grow in the same loop and index i always points at one
                            ' row.
                            Dt1 = loadpostoffice(PostOfficeCodeList)
                            Dim itemDataList As New List(Of String)()
                            Dim itemList As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList.Add(Dt1.Rows(rowIndex)("post_office_cd").ToString())
                                itemList.Add(Dt1.Rows(rowIndex)("post_office_name").ToString())
                            Next
                            cbotype12.ItemData = itemDataList.ToArray()
                            cbotype12.Items = itemList.ToArray()
                            ' Only rows whose column 8 text is exactly "INDIA-91" get the post
                            ' office drop-down in column 12; other rows keep their existing cell
                            ' type.
                            If sprManagement2_Sheet1.Cells(e.Row, 8).Text = "INDIA-91" Then sprManagement2_Sheet1.Cells(e.Row, 12).CellType = cbotype12

                            Dim cbotype11 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype11.MaxDrop = 10
                            cbotype11.ListOffset = 0
                            cbotype11.ListWidth = 0
                            cbotype11.Editable = False
                            cbotype11.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dt1 = loadlocality(LocalityCodeList)
                            Dim itemDataList1 As New List(Of String)()
                            Dim itemList1 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList1.Add(Dt1.Rows(rowIndex)("locality_cd").ToString())
                                itemList1.Add(Dt1.Rows(rowIndex)("locality_name").ToString())
                            Next
                            cbotype11.ItemData = itemDataList1.ToArray()
                            cbotype11.Items = itemList1.ToArray()
                            ' Locality drop-down for column 13, subject to the same country check
                            ' on column 8.
                            If sprManagement2_Sheet1.Cells(e.Row, 8).Text = "INDIA-91" Then sprManagement2_Sheet1.Cells(e.Row, 13).CellType = cbotype11

                            Dt1 = loaddistrict(DistrictCodeList)
                            Dim cbotype13 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype13.MaxDrop = 10
                            cbotype13.ListOffset = 0
                            cbotype13.ListWidth = 0
                            cbotype13.Editable = False
                            cbotype13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList3 As New List(Of String)()
                            Dim itemList3 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList3.Add(Dt1.Rows(rowIndex)("district_cd").ToString())
                                itemList3.Add(Dt1.Rows(rowIndex)("district_desc").ToString())
                            Next
                            cbotype13.ItemData = itemDataList3.ToArray()
                            cbotype13.Items = itemList3.ToArray()
                            ' District drop-down for column 14, again only for "INDIA-91" rows.
                            If sprManagement2_Sheet1.Cells(e.Row, 8).Text = "INDIA-91" Then sprManagement2_Sheet1.Cells(e.Row, 14).CellType = cbotype13

                            Dt1 = loadState(StateCodeList)
                            Dim cbotynotuseupdowneeee As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotynotuseupdowneeee.MaxDrop = 10
                            cbotynotuseupdowneeee.ListOffset = 0
                            cbotynotuseupdowneeee.ListWidth = 0
                            cbotynotuseupdowneeee.Editable = False
                            cbotynotuseupdowneeee.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList4 As New List(Of String)()
                            Dim itemList4 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList4.Add(Dt1.Rows(rowIndex)("state_cd").ToString())
                                itemList4.Add(Dt1.Rows(rowIndex)("state_desc").ToString())
                            Next
                            cbotynotuseupdowneeee.ItemData = itemDataList4.ToArray()
                            cbotynotuseupdowneeee.Items = itemList4.ToArray()
                            ' State drop-down for column 15; being last, it is skipped if any
                            ' earlier step throws.
                            If sprManagement2_Sheet1.Cells(e.Row, 8).Text = "INDIA-91" Then sprManagement2_Sheet1.Cells(e.Row, 15).CellType = cbotynotuseupdowneeee
                        End If
                    End Using
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' On this sheet the pin sits in column 7 and the country in column 4; matching places become
    ''' drop-downs in columns 8 (post office), 9 (locality), 10 (district) and 11 (state) of the
    ''' edited row.
    ''' </summary>
    Private Sub SprSpecifyPers41_Sheet1_CellChanged(sender As Object, e As SheetViewEventArgs) Handles SprSpecifyPers41_Sheet1.CellChanged
        If e.Column = 7 Then
            Dim pincodetext As String = SprSpecifyPers41_Sheet1.Cells(e.Row, e.Column).Text
            Dim pinCodePath As String = Application.StartupPath & "\Report\address.db"
            Dim cs As String = "Data Source=" & pinCodePath & ";Version=3;"
            Dim query As String = "select * from pin_cd_mstr where pin_cd = @pin"
            Dim dt As New DataTable
            ' dt receives the raw pin rows and Dt1 the lookup tables, so the pin rows stay intact
            ' while the four tables are loaded in turn.
            Dim Dt1 As New DataTable
            DistrictCodeList = New List(Of String)
            StateCodeList = New List(Of String)
            LocalityCodeList = New List(Of String)
            PostOfficeCodeList = New List(Of String)
            Try
                Using connection As New SQLiteConnection(cs)
                    Using cmd As New SQLiteCommand(query, connection)
                        cmd.Parameters.AddWithValue("@pin", pincodetext)
                        connection.Open()
                        Using adapter As New SQLiteDataAdapter(cmd)
                            adapter.Fill(dt)
                        End Using
                        ' No matching rows means no cell type is built, so the edited row keeps
                        ' its previous cells.
                        If dt.Rows.Count > 0 Then
                            For i = 0 To dt.Rows.Count - 1
                                Dim dr As DataRow = dt.Rows(i)
                                If Not LocalityCodeList.Contains(dr("locality_cd").ToString) Then
                                    LocalityCodeList.Add(dr("locality_cd").ToString)
                                End If
                                If Not StateCodeList.Contains(dr("state_cd").ToString) Then
                                    StateCodeList.Add(dr("state_cd").ToString)
                                End If
                                If Not DistrictCodeList.Contains(dr("district_cd").ToString) Then
                                    DistrictCodeList.Add(dr("district_cd").ToString)
                                End If
                                If Not PostOfficeCodeList.Contains(dr("post_office_cd").ToString) Then
                                    PostOfficeCodeList.Add(dr("post_office_cd").ToString)
                                End If
                            Next
                            Dim cbotype12 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype12.MaxDrop = 10
                            cbotype12.ListOffset = 0
                            cbotype12.ListWidth = 0
                            cbotype12.Editable = False
                            cbotype12.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            ' Because EditorValue is ItemData, the value stored in column 8 after
                            ' a pick is the post_office_cd, not the name the user sees.
                            Dt1 = loadpostoffice(PostOfficeCodeList)
                            Dim itemDataList As New List(Of String)()
                            Dim itemList As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList.Add(Dt1.Rows(rowIndex)("post_office_cd").ToString())
                                itemList.Add(Dt1.Rows(rowIndex)("post_office_name").ToString())
                            Next
                            cbotype12.ItemData = itemDataList.ToArray()
                            cbotype12.Items = itemList.ToArray()
                            ' The country test uses column 4 on this sheet; rows with any other
                            ' text keep their current cell type in column 8.
                            If SprSpecifyPers41_Sheet1.Cells(e.Row, 4).Text = "INDIA-91" Then SprSpecifyPers41_Sheet1.Cells(e.Row, 8).CellType = cbotype12

                            Dim cbotype11 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype11.MaxDrop = 10
                            cbotype11.ListOffset = 0
                            cbotype11.ListWidth = 0
                            cbotype11.Editable = False
                            cbotype11.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData

                            Dt1 = loadlocality(LocalityCodeList)
                            Dim itemDataList1 As New List(Of String)()
                            Dim itemList1 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList1.Add(Dt1.Rows(rowIndex)("locality_cd").ToString())
                                itemList1.Add(Dt1.Rows(rowIndex)("locality_name").ToString())
                            Next
                            cbotype11.ItemData = itemDataList1.ToArray()
                            cbotype11.Items = itemList1.ToArray()
                            ' Locality drop-down for column 9, under the same column 4 check.
                            If SprSpecifyPers41_Sheet1.Cells(e.Row, 4).Text = "INDIA-91" Then SprSpecifyPers41_Sheet1.Cells(e.Row, 9).CellType = cbotype11

                            Dt1 = loaddistrict(DistrictCodeList)
                            Dim cbotype13 As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotype13.MaxDrop = 10
                            cbotype13.ListOffset = 0
                            cbotype13.ListWidth = 0
                            cbotype13.Editable = False
                            cbotype13.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList3 As New List(Of String)()
                            Dim itemList3 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList3.Add(Dt1.Rows(rowIndex)("district_cd").ToString())
                                itemList3.Add(Dt1.Rows(rowIndex)("district_desc").ToString())
                            Next
                            cbotype13.ItemData = itemDataList3.ToArray()
                            cbotype13.Items = itemList3.ToArray()
                            ' District drop-down for column 10, under the same column 4 check.
                            If SprSpecifyPers41_Sheet1.Cells(e.Row, 4).Text = "INDIA-91" Then SprSpecifyPers41_Sheet1.Cells(e.Row, 10).CellType = cbotype13

                            Dt1 = loadState(StateCodeList)
                            Dim cbotynotuseupdowneeee As New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType
                            cbotynotuseupdowneeee.MaxDrop = 10
                            cbotynotuseupdowneeee.ListOffset = 0
                            cbotynotuseupdowneeee.ListWidth = 0
                            cbotynotuseupdowneeee.Editable = False
                            cbotynotuseupdowneeee.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.ItemData
                            Dim itemDataList4 As New List(Of String)()
                            Dim itemList4 As New List(Of String)()
                            For rowIndex As Integer = 0 To Dt1.Rows.Count - 1
                                itemDataList4.Add(Dt1.Rows(rowIndex)("state_cd").ToString())
                                itemList4.Add(Dt1.Rows(rowIndex)("state_desc").ToString())
                            Next
                            cbotynotuseupdowneeee.ItemData = itemDataList4.ToArray()
                            cbotynotuseupdowneeee.Items = itemList4.ToArray()
                            ' State drop-down for column 11; it is the last step, so it is skipped
                            ' if any earlier block throws.
                            If SprSpecifyPers41_Sheet1.Cells(e.Row, 4).Text = "INDIA-91" Then SprSpecifyPers41_Sheet1.Cells(e.Row, 11).CellType = cbotynotuseupdowneeee
                        End If
                    End Using
                End Using
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation first; only a Yes answer runs LoadMasterData, then LoadAuditorDetails,
    ''' then FillFromTrustDetails in that order, and the success message follows as soon as the
    ''' three calls return without throwing. Any other answer does nothing.
    ''' </summary>
    Private Sub btnFillData_Click(sender As Object, e As EventArgs) Handles btnFillData.Click
        If DorraRex.ShowDialogMSG("Do you want to fill Basic Details and Trust Income.") = Windows.Forms.DialogResult.Yes Then
            LoadMasterData()
            LoadAuditorDetails()
            FillFromTrustDetails()
            DorraRex.ShowMessage("Data Fill Successfully")
        End If
    End Sub

End Class
