' Builds a horizontal-format Balance Sheet or Profit & Loss grid in a FarPoint spread. On load it
' picks the statement, makes sure the custom item table exists, and loads fixed items plus
' user-added items into two module-level DataTables. Those tables become dropdown cell types for
' columns 0 and 3, and the grid is then filled from FinAccountSheet for the current FY. The choice
' is kept in blnPlShow, which LoadData reads again, so it must be set before LoadData runs. The
' SQL Server and MySQL paths repeat the same logic, selected by blnIsMySql.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop


Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters here: blnPlShow is decided first, CreateTable runs before the item queries
    ''' that read FinCusHorItem, and the combos exist before LoadData writes text into those
    ''' columns.
    ''' </summary>
    Private Sub frmBS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(pnlFinAcc2)
        ' This is a plain string comparison, which works because the FY strings share one layout;
        ' for example "2019-20" >= "2018-19" is true, so the newer PL form is checked.
        If strFY >= "2018-19" Then
            ' PL mode is chosen when frmPL_2019 has created its window handle, meaning that form
            ' has been shown.
            blnPlShow = IIf(frmPL_2019.IsHandleCreated = True, True, False)
        Else
            blnPlShow = IIf(frmBalanceSheet_PL.pnlPL.Visible = True, True, False)
        End If

        CreateTable()
        If blnPlShow = True Then
            FillItemFromPL()
            ' Only PL mode relabels the columns; BS mode keeps the labels the designer set.
            sprBSH_Sheet1.Columns(0).Label = "Particulars (Debit)"
            sprBSH_Sheet1.Columns(3).Label = "Particulars (Credit)"
            ' Strings.Left takes the first four characters of strAY, for example "2019-20" gives
            ' "2019".
            Me.Text = "Profit & Loss A/c at 31st March, " & Strings.Left(strAY, 4).ToString() & " ( Horizontal Format )"
            lblLeft.Text = "Total Debit"
            lblRight.Text = "Total Credit"
            chkToBy.Visible = True

        Else
            FillItemFromBS()
            Me.Text = "Balance Sheet as on 31st March, " & Strings.Left(strAY, 4).ToString() & " ( Horizontal Format )"
            chkToBy.Visible = False
        End If
        LoadData(strFY)

    End Sub
    ''' <summary>
    ''' Each table starts with the fixed rows from clsBSPLItem, and the user's custom BS rows are
    ''' appended after them.
    ''' </summary>
    Private Sub FillItemFromBS()
        Dim objBSPLItem As New clsBSPLItem
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' intPANStatusType = 1 selects the "Com" variants of the fixed item lists.
        If intPANStatusType = 1 Then
            dtLiability = objBSPLItem.FillBSLiabilityCom
        Else
            dtLiability = objBSPLItem.FillBSLiability
        End If

        ' This holds the last zero-based index, so the first custom row gets an Id equal to the
        ' fixed row count; with 20 fixed rows the value is 19 and the first custom Id is 20.
        intLiabilityFixIntemCount = dtLiability.Rows.Count - 1

        If intPANStatusType = 1 Then
            dtAsset = objBSPLItem.FillBSAssetCom
        Else
            dtAsset = objBSPLItem.FillBSAsset
        End If
        intAssetFixIntemCount = dtAsset.Rows.Count - 1

        ' Particulars decides the target table: "Lia" rows go to liabilities and "Asset" rows go
        ' to assets. Any other value is skipped.
        StrSql = "Select Particulars,ItemName,SubGroup,GroupName from FinCusHorItem where AccountType='BS'"
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim Cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim DR1 As SqlClient.SqlDataReader
            DR1 = Cmd.ExecuteReader()
            ' If there are no custom rows, the tables keep only their fixed items.
            If DR1.HasRows Then
                Dim intLiaId As Integer = intLiabilityFixIntemCount
                Dim intAssetId As Integer = intAssetFixIntemCount
                While DR1.Read
                    If DR1("Particulars").ToString = "Lia" Then
                        intLiaId = intLiaId + 1
                        ' The values are positional, so their order must match the column order of
                        ' the table returned by clsBSPLItem.
                        dtLiability.Rows.Add({intLiaId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    ElseIf DR1("Particulars").ToString = "Asset" Then
                        intAssetId = intAssetId + 1
                        dtAsset.Rows.Add({intAssetId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    End If
                End While
            End If
            ' The reader is closed so the shared connection can run the next command.
            DR1.Close()

        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim DR1 As MySql.Data.MySqlClient.MySqlDataReader
            DR1 = Cmd.ExecuteReader()
            If DR1.HasRows Then
                Dim intLiaId As Integer = intLiabilityFixIntemCount
                Dim intAssetId As Integer = intAssetFixIntemCount
                While DR1.Read
                    If DR1("Particulars").ToString = "Lia" Then
                        intLiaId = intLiaId + 1
                        dtLiability.Rows.Add({intLiaId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    ElseIf DR1("Particulars").ToString = "Asset" Then
                        intAssetId = intAssetId + 1
                        dtAsset.Rows.Add({intAssetId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    End If
                End While
            End If
            DR1.Close()
        End If
        ' The combos are built after the custom rows are appended, so those rows appear in the
        ' dropdowns.
        FillLiabilityCombobox()
        FillAssetCombobox()
        Exit Sub
    End Sub
    ''' <summary>
    ''' This mirrors FillItemFromBS for P&amp;L: debit ("To") items fill dtPlTo and credit ("By")
    ''' items fill dtPlBy, each continuing its Ids after its fixed rows.
    ''' </summary>
    Private Sub FillItemFromPL()
        Dim objBSPLItem As New clsBSPLItem
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType


        dtPlTo = objBSPLItem.FillPLDebitItem
        intPLToFixIntemCount = dtPlTo.Rows.Count - 1

        dtPlBy = objBSPLItem.FillPLCreditItem
        intPLByFixIntemCount = dtPlBy.Rows.Count - 1

        ' "To" rows go to the debit table and "By" rows go to the credit table; other Particulars
        ' values are ignored.
        StrSql = "Select Particulars,ItemName,SubGroup,GroupName from FinCusHorItem where AccountType='PL'"
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim Cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim DR1 As SqlClient.SqlDataReader
            DR1 = Cmd.ExecuteReader()
            If DR1.HasRows Then
                Dim intToId As Integer = intPLToFixIntemCount
                Dim intById As Integer = intPLByFixIntemCount
                While DR1.Read
                    If DR1("Particulars").ToString = "To" Then
                        intToId = intToId + 1
                        dtPlTo.Rows.Add({intToId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    ElseIf DR1("Particulars").ToString = "By" Then
                        intById = intById + 1
                        dtPlBy.Rows.Add({intById, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    End If
                End While
            End If
            DR1.Close()

        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim Cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim DR1 As MySql.Data.MySqlClient.MySqlDataReader
            DR1 = Cmd.ExecuteReader()
            If DR1.HasRows Then
                Dim intToId As Integer = intPLToFixIntemCount
                Dim intById As Integer = intPLByFixIntemCount
                While DR1.Read
                    If DR1("Particulars").ToString = "To" Then
                        intToId = intToId + 1
                        dtPlTo.Rows.Add({intToId, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    ElseIf DR1("Particulars").ToString = "By" Then
                        intById = intById + 1
                        dtPlBy.Rows.Add({intById, DR1("ItemName").ToString, DR1("SubGroup").ToString, DR1("GroupName").ToString})
                    End If
                End While
            End If
            DR1.Close()
        End If
        FillPlToCombobox()
        FillPlByCombobox()
        Exit Sub
    End Sub

    ''' <summary>
    ''' This runs on every load. With On Error Resume Next, the error raised when the table already
    ''' exists is swallowed and the load goes on.
    ''' </summary>
    Private Sub CreateTable()
        On Error Resume Next
        If blnIsMySql = False Then
            StrSql = "CREATE TABLE [dbo].[FinCusHorItem](" & _
                     "[AccountType] [nvarchar](100) NULL," & _
                     "[Particulars] [nvarchar](max) NULL," & _
                     "[ItemName] [nvarchar](max) NULL," & _
                     "[SubGroup] [nvarchar](max) NULL," & _
                     "[GroupName] [nvarchar](max) NULL," & _
                     "[SrNo][bigint] IDENTITY(1,1) NOT NULL," & _
                     "CONSTRAINT [PK_FinCusHorItem] PRIMARY KEY CLUSTERED (SrNo Asc))"

            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.ExecuteNonQuery()
        Else


        End If
    End Sub
    ''' <summary>
    ''' The visible item text goes in Items and the matching Id goes in ItemData. With
    ''' EditorValue.ItemData, a cell's value is the Id string rather than the text.
    ''' </summary>
    Private Sub FillLiabilityCombobox()
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim strItem() As String
        Dim strItemData() As String
        ReDim strItem(dtLiability.Rows.Count - 1)
        ReDim strItemData(dtLiability.Rows.Count - 1)
        For i As Int16 = 0 To dtLiability.Rows.Count - 1
            strItem(i) = dtLiability.Rows(i)("Item").ToString
            strItemData(i) = dtLiability.Rows(i)("Id").ToString
        Next

        Cmbtype.EditorValue = EditorValue.ItemData  'Set the Combo EditValue as itemdata
        Cmbtype.Items = strItem
        Cmbtype.ItemData = strItemData
        Cmbtype.MaxDrop = 15
        Cmbtype.ListOffset = 0
        Cmbtype.ListWidth = 0
        Cmbtype.Editable = False 'Set the combo as not editable
        ' FillPlToCombobox also sets column 0. Only one of the two runs per load, chosen by
        ' blnPlShow.
        sprBSH_Sheet1.Columns(0).CellType = Cmbtype  'set the celltype of column 0 into Combo
        strItem = Nothing
        strItemData = Nothing
    End Sub

    ''' <summary>
    ''' Same as the liability combo, but for column 3. This one also turns on SuggestAppend
    ''' autocomplete, which the other three combos do not.
    ''' </summary>
    Private Sub FillAssetCombobox()
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim strItem() As String
        Dim strItemData() As String
        ReDim strItem(dtAsset.Rows.Count - 1)
        ReDim strItemData(dtAsset.Rows.Count - 1)
        For i As Int16 = 0 To dtAsset.Rows.Count - 1
            strItem(i) = dtAsset.Rows(i)("Item").ToString
            strItemData(i) = dtAsset.Rows(i)("Id").ToString
        Next

        Cmbtype.EditorValue = EditorValue.ItemData  'Set the Combo EditValue as itemdata
        Cmbtype.Items = strItem
        Cmbtype.ItemData = strItemData
        Cmbtype.MaxDrop = 15
        Cmbtype.ListOffset = 0
        Cmbtype.ListWidth = 0
        Cmbtype.Editable = False 'Set the combo as not editable
        Cmbtype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        sprBSH_Sheet1.Columns(3).CellType = Cmbtype  'set the celltype of column 3 into Combo
        strItemData = Nothing
        strItem = Nothing
    End Sub
    ''' <summary>
    ''' Debit-side dropdown for P&amp;L, placed in column 0 like the liability combo.
    ''' </summary>
    Private Sub FillPlToCombobox()
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim strItem() As String
        Dim strItemData() As String
        ReDim strItem(dtPlTo.Rows.Count - 1)
        ReDim strItemData(dtPlTo.Rows.Count - 1)
        For i As Int16 = 0 To dtPlTo.Rows.Count - 1
            strItem(i) = dtPlTo.Rows(i)("Item").ToString
            strItemData(i) = dtPlTo.Rows(i)("Id").ToString
        Next

        Cmbtype.EditorValue = EditorValue.ItemData  'Set the Combo EditValue as itemdata
        Cmbtype.Items = strItem
        Cmbtype.ItemData = strItemData
        Cmbtype.MaxDrop = 15
        Cmbtype.ListOffset = 0
        Cmbtype.ListWidth = 0
        Cmbtype.Editable = False 'Set the combo as not editable
        sprBSH_Sheet1.Columns(0).CellType = Cmbtype  'set the celltype of column 0 into Combo
        strItem = Nothing
        strItemData = Nothing
    End Sub

    ''' <summary>
    ''' Credit-side dropdown for P&amp;L, placed in column 3 like the asset combo.
    ''' </summary>
    Private Sub FillPlByCombobox()
        Dim Cmbtype As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim strItem() As String
        Dim strItemData() As String
        ReDim strItem(dtPlBy.Rows.Count - 1)
        ReDim strItemData(dtPlBy.Rows.Count - 1)
        For i As Int16 = 0 To dtPlBy.Rows.Count - 1
            strItem(i) = dtPlBy.Rows(i)("Item").ToString
            strItemData(i) = dtPlBy.Rows(i)("Id").ToString
        Next

        Cmbtype.EditorValue = EditorValue.ItemData  'Set the Combo EditValue as itemdata
        Cmbtype.Items = strItem
        Cmbtype.ItemData = strItemData
        Cmbtype.MaxDrop = 15
        Cmbtype.ListOffset = 0
        Cmbtype.ListWidth = 0
        Cmbtype.Editable = False 'Set the combo as not editable
        sprBSH_Sheet1.Columns(3).CellType = Cmbtype  'set the celltype of column 3 into Combo
        strItem = Nothing
        strItemData = Nothing
    End Sub
    ''' <summary>
    ''' When blnCopyData is True, the amount cells (columns 2 and 5) are left untouched while the
    ''' particulars and tags are still written. The totals are then summed from whatever those cells
    ''' already hold.
    ''' </summary>
    Private Sub LoadData(ByVal strLFY As String, Optional ByVal blnCopyData As Boolean = False)
        ' Single quotes are doubled so the FY can sit inside the SQL literal. For MySQL,
        ' backslashes are also doubled because MySQL treats them as escapes inside strings.
        Dim strFYSql As String = Replace(strLFY, "'", "''")
        If blnIsMySql = True Then strFYSql = Replace(strFYSql, "\", "\\")

        ' AccountID picks the saved PL or BS rows, and ordering by SrNo restores them in the order
        ' they were stored.
        If blnPlShow = True Then
            StrSql = "Select LTo,ToTag,LParticulars,LAmt1,RBy,ByTag,RParticulars,RAmt1 from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFYSql & "' AND AccountID='PL' order by SrNo"
        Else
            StrSql = "Select LTo,ToTag,LParticulars,LAmt1,RBy,ByTag,RParticulars,RAmt1 from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFYSql & "' AND AccountID='BS' order by SrNo"
        End If
        Dim block As DataTable

        block = GetTable(StrSql)
        For i As Int16 = 0 To CShort(block.Rows.Count - 1)
            ' The grid grows one row at a time so a spare empty row always follows the last filled
            ' one; for example, with RowCount 10, i = 9 raises it to 11.
            If i >= sprBSH_Sheet1.RowCount - 1 Then
                sprBSH_Sheet1.RowCount += 1
            End If
            sprBSH_Sheet1.Cells(i, 0).Text = block.Rows(i)("LTo").ToString
            sprBSH_Sheet1.Cells(i, 1).Text = block.Rows(i)("LParticulars").ToString
            ' The tag is stored on the particulars cell, not on the dropdown cell.
            sprBSH_Sheet1.Cells(i, 1).Tag = block.Rows(i)("ToTag").ToString
            ' A zero or non-numeric amount is shown as a blank cell rather than 0, because Val
            ' returns 0 for both.
            If blnCopyData = False Then sprBSH_Sheet1.Cells(i, 2).Value = IIf(Val(block.Rows(i)("LAmt1").ToString()) <> 0, Val(block.Rows(i)("LAmt1").ToString()), "")

            sprBSH_Sheet1.Cells(i, 3).Text = block.Rows(i)("RBy").ToString
            sprBSH_Sheet1.Cells(i, 4).Text = block.Rows(i)("RParticulars").ToString
            sprBSH_Sheet1.Cells(i, 4).Tag = block.Rows(i)("ByTag").ToString
            If blnCopyData = False Then sprBSH_Sheet1.Cells(i, 5).Value = IIf(Val(block.Rows(i)("RAmt1").ToString()) <> 0, Val(block.Rows(i)("RAmt1").ToString()), "")
            ' These running totals add onto whatever the text boxes already hold and are never
            ' reset here, so they must start empty or zero. Blank cells add 0. The same boxes hold
            ' debit and credit totals in PL mode.
            txtTotLiability.Text = Val(txtTotLiability.Text) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
            txtTotAsset.Text = Val(txtTotAsset.Text) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
        Next
        ' The fetched table is only needed while copying into the grid, so it is disposed once the
        ' loop ends.
        block.Dispose()
    End Sub

End Class
