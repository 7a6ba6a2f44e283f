' Saves profit-and-loss detail rows, picks which horizontal-to-vertical conversion routine to run,
' fills the assign-group list for the chosen group, and handles the balance-sheet side radios and
' buttons. Shared form state drives the choices: blnIsMySql selects the database path, strFY and
' intPANStatusType select the conversion routine, and blnPlShow, blnPlTo and blnLiability select
' which item table (dtPlTo, dtPlBy, dtLiability or dtAsset) the group combo reads. The radio
' handlers set blnLiability and blnPlTo before calling BS_PL_AddItem, so a later group selection
' reads the side that was last checked.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Newtonsoft
Imports Newtonsoft.Json
Imports HtmlAgilityPack
Imports BriteRex.API21
Imports System.Math
Imports FarPoint.Win
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports ElvaTec


Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces every FinAmountDetails row for the current assessee, FY and business name: it
    ''' deletes them all, then inserts one row per dtDetails row. An empty table therefore just
    ''' clears that business's rows. dtDetails must have Header, Discription and Amount columns. The
    ''' delete and each insert run as separate commands on the already open connection, so a failure
    ''' partway keeps the deletes and any inserts done before it.
    ''' </summary>
    Private Sub SaveDetails(ByRef dtDetails As DataTable, strBName As String)
        ' StrSql is shared, but each command is built from it straight away, so overwriting it
        ' later does not affect a command that was already built.
        DorraRex.StrSql = "Delete from FinAmountDetails where AssesseeNo=@AssesseeNo and FY=@FY and BusinessName=@BusinessName "
        ' Both branches use the same @-named parameters and SQL text, so only the command and
        ' connection types differ.
        If blnIsMySql = False Then
            Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdDelete.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdDelete.Parameters.AddWithValue("@FY", strFY)
            cmdDelete.Parameters.AddWithValue("@BusinessName", strBName)
            cmdDelete.ExecuteNonQuery()
        Else
            Dim cmdDelete As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmdDelete.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmdDelete.Parameters.AddWithValue("@FY", strFY)
            cmdDelete.Parameters.AddWithValue("@BusinessName", strBName)
            cmdDelete.ExecuteNonQuery()
        End If
        ' The Int16 counter caps the loop, so a table with more than 32,768 rows overflows when
        ' Count - 1 is converted.
        For i As Int16 = 0 To dtDetails.Rows.Count - 1
            DorraRex.StrSql = "Insert Into FinAmountDetails (AssesseeNo,FY,Header,BusinessName,AccountType,Discription,Amount)values(@AssesseeNo,@FY,@Header,@BusinessName,@AccountType,@Discription,@Amount)"
            If blnIsMySql = False Then
                Dim cmdInvoice As New SqlClient.SqlCommand(StrSql, cnTPIT)
                cmdInvoice.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmdInvoice.Parameters.AddWithValue("@FY", strFY)
                cmdInvoice.Parameters.AddWithValue("@Header", dtDetails.Rows(i).Item("Header").ToString)
                cmdInvoice.Parameters.AddWithValue("@BusinessName", strBName)
                ' Every row saved here is stored with AccountType "PL", whatever its Header.
                cmdInvoice.Parameters.AddWithValue("@AccountType", "PL")
                cmdInvoice.Parameters.AddWithValue("@Discription", dtDetails.Rows(i).Item("Discription").ToString)
                ' Val reads only the leading number, so "1,250" is stored as 1 and an empty cell
                ' is stored as 0.
                cmdInvoice.Parameters.AddWithValue("@Amount", Val(dtDetails.Rows(i).Item("Amount").ToString))
                cmdInvoice.ExecuteNonQuery()
            Else
                Dim cmdInvoice As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdInvoice.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                cmdInvoice.Parameters.AddWithValue("@FY", strFY)
                cmdInvoice.Parameters.AddWithValue("@Header", dtDetails.Rows(i).Item("Header").ToString)
                cmdInvoice.Parameters.AddWithValue("@BusinessName", strBName)
                cmdInvoice.Parameters.AddWithValue("@AccountType", "PL")
                cmdInvoice.Parameters.AddWithValue("@Discription", dtDetails.Rows(i).Item("Discription").ToString)
                cmdInvoice.Parameters.AddWithValue("@Amount", Val(dtDetails.Rows(i).Item("Amount").ToString))
                cmdInvoice.ExecuteNonQuery()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clears the target sheet on frmBalanceSheet_PL first, so every conversion starts from an
    ''' empty sheet. An intPANStatusType other than 0, 1 or 2 leaves the sheet cleared and converts
    ''' nothing.
    ''' </summary>
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        frmBalanceSheet_PL.ClearSheetData()
        ' FY values are fixed-width "YYYY-YY" strings, so a plain string comparison orders them by
        ' year: "2019-20" >= "2018-19" is true and "2017-18" is false. Only the P&L routines
        ' change with FY; both branches call the same balance-sheet routines.
        If strFY >= "2018-19" Then          'New Section As per Budget 2018
            Select Case intPANStatusType
                Case 0
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalIndNew()
                    Else
                        ConvertBShorizToVerticalInd()
                    End If
                Case 1
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalComNew()
                    Else
                        ConvertBShorizToVerticalCom()
                    End If
                Case 2
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalFirmNew()
                    Else
                        ConvertBShorizToVerticalFirm()
                    End If
            End Select
        Else
            Select Case intPANStatusType
                Case 0
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalInd()
                    Else
                        ConvertBShorizToVerticalInd()
                    End If
                Case 1
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalCom()
                    Else
                        ConvertBShorizToVerticalCom()
                    End If
                Case 2
                    If blnPlShow = True Then
                        ConvertPLhorizToVerticalFirm()
                    Else
                        ConvertBShorizToVerticalFirm()
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds cboAssignGroup from the table chosen by blnPlShow, blnPlTo and blnLiability. "All"
    ''' lists each distinct Item once. Any other group lists its rows whose Id is at or below the
    ''' table's fixed-item count. When the group matched more than one row, it also lists the items
    ''' grouped under each listed item, one level deep.
    ''' </summary>
    Private Sub cboGroupList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGroupList.SelectedIndexChanged
        cboAssignGroup.Items.Clear()
        If blnPlShow = True Then
            If blnPlTo = True Then
                If cboGroupList.Text = "All" Then
                    ' ToTable(True, "Item") keeps one row per distinct Item value, so repeated
                    ' items appear once in the list.
                    Dim DTall As DataTable = dtPlTo.DefaultView.ToTable(True, "Item")
                    For List As Int16 = 0 To DTall.Rows.Count - 1
                        cboAssignGroup.Items.Add(DTall.Rows(List).Item("Item").ToString)
                    Next
                Else
                    Dim drList() As DataRow
                    If cboGroupList.Text = "Rates and Taxes" Then
                        ' The Like filter matches every GroupName that starts with "Rates and
                        ' Taxes", not only that exact name.
                        drList = dtPlTo.Select("GroupName Like '" & cboGroupList.Text & "%'")
                    Else
                        drList = dtPlTo.Select("GroupName='" & cboGroupList.Text & "'")
                    End If

                    For Each row As DataRow In drList
                        ' The Id is read with Val, so a non-numeric Id counts as 0 and always
                        ' passes this limit.
                        If Val(row("Id").ToString) <= intPLToFixIntemCount Then
                            cboAssignGroup.Items.Add(row("Item").ToString)
                            ' Sub-items are only looked up for rows other than the group's own
                            ' heading row, and only when the group matched more than one row.
                            If drList.Length > 1 And row("Item").ToString <> cboGroupList.Text Then
                                Dim drSub() As DataRow = dtPlTo.Select("GroupName='" & row("Item").ToString & "'")
                                For Each drAdd As DataRow In drSub
                                    ' The Contains check stops a sub-item that appears under
                                    ' several listed items from being added twice.
                                    If Not cboAssignGroup.Items.Contains(drAdd("Item").ToString) Then
                                        cboAssignGroup.Items.Add(drAdd("Item").ToString)
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            Else
                If cboGroupList.Text = "All" Then
                    Dim DTall As DataTable = dtPlBy.DefaultView.ToTable(True, "Item")
                    For List As Int16 = 0 To DTall.Rows.Count - 1
                        cboAssignGroup.Items.Add(DTall.Rows(List).Item("Item").ToString)
                    Next
                Else
                    Dim drList() As DataRow
                    If cboGroupList.Text = "Rates and Taxes" Then
                        drList = dtPlBy.Select("GroupName Like '" & cboGroupList.Text & "%'")
                    Else
                        drList = dtPlBy.Select("GroupName='" & cboGroupList.Text & "'")
                    End If
                    drList = dtPlBy.Select("GroupName='" & cboGroupList.Text & "'")
                    For Each row As DataRow In drList
                        ' This branch works like the dtPlTo branch above, but compares Ids against
                        ' intPLByFixIntemCount.
                        If Val(row("Id").ToString) <= intPLByFixIntemCount Then
                            cboAssignGroup.Items.Add(row("Item").ToString)
                            If drList.Length > 1 And row("Item").ToString <> cboGroupList.Text Then
                                Dim drSub() As DataRow = dtPlBy.Select("GroupName='" & row("Item").ToString & "'")
                                For Each drAdd As DataRow In drSub
                                    If Not cboAssignGroup.Items.Contains(drAdd("Item").ToString) Then
                                        cboAssignGroup.Items.Add(drAdd("Item").ToString)
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            End If

        ElseIf blnLiability = True Then
            If cboGroupList.Text = "All" Then
                Dim DTall As DataTable = dtLiability.DefaultView.ToTable(True, "Item")
                For List As Int16 = 0 To DTall.Rows.Count - 1
                    cboAssignGroup.Items.Add(DTall.Rows(List).Item("Item").ToString)
                Next
            Else
                Dim drList() As DataRow
                If cboGroupList.Text = "Current Liabilities" Then
                    ' "Current Liabilities" also pulls in the rows grouped as Sundry Creditors.
                    drList = dtLiability.Select("GroupName='" & cboGroupList.Text & "' or GroupName='Sundry Creditors'")
                ElseIf cboGroupList.Text = "Others" Then
                    ' "Others" is not a GroupName in the table. It stands for these three fixed
                    ' groups.
                    drList = dtLiability.Select("GroupName='Advances' or GroupName='Credit balance of Profit and loss account' or GroupName='Deffered Tax Liability'")
                Else
                    drList = dtLiability.Select("GroupName='" & cboGroupList.Text & "'")
                End If


                For Each row As DataRow In drList
                    ' Liability rows are limited by intLiabilityFixIntemCount instead of the P&L
                    ' counts.
                    If Val(row("Id").ToString) <= intLiabilityFixIntemCount Then
                        cboAssignGroup.Items.Add(row("Item").ToString)
                        If drList.Length > 1 And row("Item").ToString <> cboGroupList.Text Then
                            Dim drSub() As DataRow = dtLiability.Select("GroupName='" & row("Item").ToString & "'")
                            For Each drAdd As DataRow In drSub
                                If Not cboAssignGroup.Items.Contains(drAdd("Item").ToString) Then
                                    cboAssignGroup.Items.Add(drAdd("Item").ToString)
                                End If
                            Next
                        End If
                    End If
                Next
            End If

        Else
            If cboGroupList.Text = "All" Then
                Dim DTall As DataTable = dtAsset.DefaultView.ToTable(True, "Item")
                For List As Int16 = 0 To DTall.Rows.Count - 1
                    cboAssignGroup.Items.Add(DTall.Rows(List).Item("Item").ToString)
                Next
            Else
                Dim drList() As DataRow
                If cboGroupList.Text = "Investments" Then
                    ' "Investments" also pulls in the long-term and short-term investment groups.
                    drList = dtAsset.Select("GroupName='" & cboGroupList.Text & "' or GroupName='Long Term Investment' or GroupName='Short Term Investments'")
                ElseIf cboGroupList.Text = "Others" Then
                    drList = dtAsset.Select("GroupName='Inventories' or GroupName='' or GroupName=''")
                Else
                    drList = dtAsset.Select("GroupName='" & cboGroupList.Text & "'")
                End If

                For Each row As DataRow In drList
                    ' Asset rows are limited by intAssetFixIntemCount.
                    If Val(row("Id").ToString) <= intAssetFixIntemCount Then
                        cboAssignGroup.Items.Add(row("Item").ToString)
                        If drList.Length > 1 And row("Item").ToString <> cboGroupList.Text Then
                            Dim drSub() As DataRow = dtAsset.Select("GroupName='" & row("Item").ToString & "'")
                            For Each drAdd As DataRow In drSub
                                If Not cboAssignGroup.Items.Contains(drAdd("Item").ToString) Then
                                    cboAssignGroup.Items.Add(drAdd("Item").ToString)
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds an empty four-column group table. It then adds up column 2 of sprBSH_Sheet1 for every
    ''' row whose column 1 text is "CAPITAL", whatever that cell's Tag holds. Val turns a
    ''' non-numeric amount into 0.
    ''' </summary>
    Private Sub PreviewBS()
        Dim DtGrp As New DataTable
        DtGrp.Columns.Add("Id", GetType(Integer))
        DtGrp.Columns.Add("Item", GetType(String))
        DtGrp.Columns.Add("GroupName", GetType(String))
        DtGrp.Columns.Add("SubGroupName", GetType(String))
        Dim dblTotalCapital As Double

        For i As Int16 = 0 To sprBSH_Sheet1.RowCount - 1
            If sprBSH_Sheet1.Cells(i, 1).Tag = "" Then
                If sprBSH_Sheet1.Cells(i, 1).Text = "CAPITAL" Then
                    dblTotalCapital = dblTotalCapital + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                End If
            Else
                If sprBSH_Sheet1.Cells(i, 1).Text = "CAPITAL" Then
                    dblTotalCapital = dblTotalCapital + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                End If
            End If
        Next

        For i As Int16 = 0 To sprBSH_Sheet1.RowCount - 1
            If sprBSH_Sheet1.Cells(i, 1).Tag = "" Then
                If sprBSH_Sheet1.Cells(i, 1).Text = "CAPITAL" Then
                    dblTotalCapital = dblTotalCapital + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                End If
            Else
                If sprBSH_Sheet1.Cells(i, 1).Text = "CAPITAL" Then
                    dblTotalCapital = dblTotalCapital + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                End If
            End If
        Next
    End Sub


#Region "Balance sheet Added Funcation"
    ''' <summary>
    ''' CheckedChanged fires on the radio being unchecked as well as checked. The Checked test makes
    ''' only the newly selected side reload its items.
    ''' </summary>
    Private Sub rdoLiability_CheckedChanged(sender As Object, e As EventArgs) Handles rdoLiability.CheckedChanged
        If rdoLiability.Checked = True Then
            blnLiability = True
            blnPlTo = True
            BS_PL_AddItem()
        End If
    End Sub

    ''' <summary>
    ''' Choosing Assets clears both flags, so the group combo then reads dtAsset.
    ''' </summary>
    Private Sub rdoAssets_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAssets.CheckedChanged
        If rdoAssets.Checked = True Then
            blnLiability = False
            blnPlTo = False
            BS_PL_AddItem()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reloads the form from the previous financial year's data held in strPreFY.
    ''' </summary>
    Private Sub btnCopyPrevious_Click(sender As Object, e As EventArgs) Handles btnCopyPrevious.Click
        Call LoadData(strPreFY, True)
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' The wait cursor stays up while the sheet is scanned and is set back to default
        ' afterwards.
        Cursor = Cursors.WaitCursor
        PreviewBS()
        Cursor = Cursors.Default
    End Sub

End Class
