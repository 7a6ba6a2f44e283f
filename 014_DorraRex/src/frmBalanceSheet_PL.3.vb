' Sets up a form that shows balance-sheet and profit-and-loss business lists and a depreciation
' grid for the current assessee and financial year. It relies on the shared values dtAssessee,
' intAssesseeNo, strFY and strPreFY, and runs its queries through Connect. On load, the assessee's
' status picks one of three table pairs, which FillBSBusinessName and FillPLBusinessName read to
' fill the two business combos. LoadDepreciation fills the grid from rows saved for the year. When
' none exist, it carries the previous year's closing balances forward as opening balances, then
' runs the grid's change handler.
Imports System.Data.OleDb

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first row of dtAssessee, so that table must already hold the selected
    ''' assessee before the form loads.
    ''' </summary>
    Private Sub frmBalanceSheet_PL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        Dim StrPath As String = Nothing
        ' Marks the load as in progress; it is set back to 0 as the last step of this handler.
        blnFormload = -1
        ' The status is sorted into three groups: 0 for Individual or HUF, 1 for the three company
        ' kinds, and 2 for any other status. That number then chooses the table names passed
        ' below.
        If dtAssessee.Rows(0)("status").ToString() = "Individual" Or dtAssessee.Rows(0)("status").ToString() = "HUF" Then
            intPANStatusType = 0
        ElseIf dtAssessee.Rows(0)("status").ToString() = "Private Company" Or dtAssessee.Rows(0)("status").ToString() = "Public Company" Or dtAssessee.Rows(0)("status").ToString() = "Foreign Company" Then
            intPANStatusType = 1
        Else
            intPANStatusType = 2
        End If
        ' DefaultSetting runs before the combos are filled, so whatever it sets is already in
        ' place when the business names arrive.
        DefaultSetting()
        If intPANStatusType = 0 Then
            FillBSBusinessName("FinBSIndOrHUF")
            FillPLBusinessName("FinPLIndOrHUF")
        ElseIf intPANStatusType = 1 Then
            FillBSBusinessName("FinBSCompany")
            FillPLBusinessName("FinPLCompany")
        ElseIf intPANStatusType = 2 Then
            FillBSBusinessName("FinBSFirm")
            FillPLBusinessName("FinPLFirm")
        End If
        ' When neither the current nor the previous year has a saved business name, the assessee's
        ' own name becomes the only entry. Group 0 uses OfficeName, and groups 1 and 2 use
        ' AssesseeName, with apostrophes stripped as in the Fill methods.
        If (cboBusinessBS.Items.Count > 0) Then
            cboBusinessBS.SelectedIndex = 0
        Else
            If intPANStatusType = 0 Then
                cboBusinessBS.Items.Add(dtAssessee.Rows(0)("OfficeName").ToString().Replace("'", ""))
                cboBusinessBS.SelectedIndex = 0
            ElseIf intPANStatusType = 1 Then
                cboBusinessBS.Items.Add(dtAssessee.Rows(0)("AssesseeName").ToString().Replace("'", ""))
                cboBusinessBS.SelectedIndex = 0
            ElseIf intPANStatusType = 2 Then
                cboBusinessBS.Items.Add(dtAssessee.Rows(0)("AssesseeName").ToString().Replace("'", ""))
                cboBusinessBS.SelectedIndex = 0
            End If
        End If
        If (cboBusinessPL.Items.Count > 0) Then
            cboBusinessPL.SelectedIndex = 0
        Else
            If intPANStatusType = 0 Then
                cboBusinessPL.Items.Add(dtAssessee.Rows(0)("OfficeName").ToString().Replace("'", ""))
                cboBusinessPL.SelectedIndex = 0
            ElseIf intPANStatusType = 1 Then
                cboBusinessPL.Items.Add(dtAssessee.Rows(0)("AssesseeName").ToString().Replace("'", ""))
                cboBusinessPL.SelectedIndex = 0
            ElseIf intPANStatusType = 2 Then
                cboBusinessPL.Items.Add(dtAssessee.Rows(0)("AssesseeName").ToString().Replace("'", ""))
                cboBusinessPL.SelectedIndex = 0
            End If
        End If
        txtDepName.Text = dtAssessee.Rows(0)("AssesseeName").ToString()
        pnlBS.Visible = True
        pnlBS.BringToFront()
        pnlBS.Dock = DockStyle.Fill
        ' Builds the drop-down for the grid's asset column (column 1) from every distinct asset
        ' row in FinAssetNames, sorted by name.
        StrSql = "Select distinct AssetBlock,AssetNames,DepreciationRate,DepRate2018 FROM FinAssetNames ORDER BY AssetNames ASC"
        dtAssetName = New DataTable()
        dtAssetName = Connect.GetTable(StrSql)
        Dim j As Short
        Dim cas As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim MyDr() As DataRow = dtAssetName.Select
        cas.ListWidth = 0
        cas.ListOffset = 0
        ' Shows ten entries at a time; Editable lets the user type an asset that is not in the
        ' list.
        cas.MaxDrop = 10
        cas.MaxLength = 1000
        cas.Editable = True
        If Not MyDr.Length < 0 Then

            Dim i As String() = New String(MyDr.Length - 1) {}

            ' Copies the names in table order into an array sized to the row count, so an empty
            ' table gives an empty list.
            For Each x As DataRow In MyDr
                i(j) = x("AssetNames").ToString()
                j += 1

            Next

            cas.Items = i
            sprDepChart_Sheet1.Columns(1).CellType = cas
        End If
        ' Clearing the text first means that assigning strFY is a real change whenever strFY is
        ' not empty, even if the combo already showed that year.
        cboFY.Text = ""
        cboFY.Text = strFY.ToString()
        blnFormload = 0

    End Sub
    ''' <summary>
    ''' Replaces the asset drop-down with only the assets already saved in FinDepreciationSheet for
    ''' this assessee and year, one entry per saved row.
    ''' </summary>
    Private Sub LoadAssetAssesseWise()

        StrSql = "Select Asset from FinDepreciationSheet Where AssesseeNo=" + intAssesseeNo.ToString() + " AND FY='" + strFY.ToString() + "' "
        Dim dtFillg1Asset As DataTable = Connect.GetTable(StrSql)

        If Not dtFillg1Asset.Rows.Count < 0 Then

            Dim i As String() = New String(dtFillg1Asset.Rows.Count - 1) {}
            For k As Integer = 0 To dtFillg1Asset.Rows.Count - 1
                i(k) = dtFillg1Asset.Rows(k)("Asset").ToString()
            Next

            Dim cas As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cas.Items = i

            sprDepChart_Sheet1.Columns(1).CellType = cas
        End If

    End Sub
    Public Sub LoadDepreciation()
        ' Years are compared as strings, which orders correctly for the "YYYY-YY" form. For
        ' example, "2025-26" > "2024-25" turns round-off off by default, while "2024-25" and
        ' earlier years turn it on; a saved flag below can override either default.
        If strFY > "2024-25" Then
            ChkRoundoff.Checked = False

        Else
            ChkRoundoff.Checked = True
        End If
        ' Clears the contents of every cell, so rows from an earlier call do not remain under a
        ' shorter reload.
        sprDepChart_Sheet1.ClearRange(0, 0, sprDepChart_Sheet1.RowCount, sprDepChart_Sheet1.ColumnCount, True)
        StrSql = "Select * from FinDepreciationSheet where AssesseeNo='" + intAssesseeNo.ToString() + "' and FY='" + strFY.ToString() + "' and Sheet='DepreciationSheet1' order by 'Index'"

        Dim dtDepChart As DataTable = Connect.GetTable(StrSql)
        If dtDepChart.Rows.Count > 0 Then
            For IntI As Integer = 0 To dtDepChart.Rows.Count - 1
                ' Adds one grid row whenever the loop reaches the last existing row, so any number
                ' of saved rows fits.
                If IntI >= sprDepChart_Sheet1.Rows.Count - 1 Then sprDepChart_Sheet1.Rows.Count += 1

                sprDepChart_Sheet1.Cells(IntI, 0).Text = dtDepChart.Rows(IntI)("BlockOfAsset").ToString()
                sprDepChart_Sheet1.Cells(IntI, 1).Text = dtDepChart.Rows(IntI)("Asset").ToString()
                sprDepChart_Sheet1.Cells(IntI, 2).Text = dtDepChart.Rows(IntI)("DepRate").ToString()
                ' A saved MoreThan50 value goes back into the tag of the rate cell, where the
                ' carry-forward branch below stores its marker.
                If dtDepChart.Rows(IntI)("MoreThan50").ToString() <> vbNullString Then
                    sprDepChart_Sheet1.Cells(IntI, 2).Tag = dtDepChart.Rows(IntI)("MoreThan50").ToString()
                End If
                sprDepChart_Sheet1.Cells(IntI, 3).Text = dtDepChart.Rows(IntI)("OpeningBal").ToString()
                sprDepChart_Sheet1.Cells(IntI, 4).Text = dtDepChart.Rows(IntI)("AddBef30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 5).Text = dtDepChart.Rows(IntI)("AddAft30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 6).Text = dtDepChart.Rows(IntI)("SaleBef30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 7).Text = dtDepChart.Rows(IntI)("SaleAft30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 8).Text = dtDepChart.Rows(IntI)("Sale").ToString()
                sprDepChart_Sheet1.Cells(IntI, 9).Text = dtDepChart.Rows(IntI)("WDVOn30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 10).Text = dtDepChart.Rows(IntI)("WDVOn31Mar").ToString()
                sprDepChart_Sheet1.Cells(IntI, 11).Text = dtDepChart.Rows(IntI)("WDV").ToString()
                ' Column 12 holds the block-exists state, and only the exact text "Yes" counts as
                ' true. Column 25 is not filled from the saved row.
                If dtDepChart.Rows(IntI)("BlockExistsFlag").ToString() = "Yes" Then
                    sprDepChart_Sheet1.Cells(IntI, 12).Text = True
                Else
                    sprDepChart_Sheet1.Cells(IntI, 12).Text = False
                End If
                sprDepChart_Sheet1.Cells(IntI, 13).Text = dtDepChart.Rows(IntI)("DeprOn30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 14).Text = dtDepChart.Rows(IntI)("DeprOn31Mar").ToString()
                sprDepChart_Sheet1.Cells(IntI, 15).Text = dtDepChart.Rows(IntI)("Depreciation").ToString()
                sprDepChart_Sheet1.Cells(IntI, 16).Text = dtDepChart.Rows(IntI)("DeprOnBefore30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 17).Text = dtDepChart.Rows(IntI)("DeprOnAfter30Sep").ToString()
                sprDepChart_Sheet1.Cells(IntI, 18).Text = dtDepChart.Rows(IntI)("AdditionalDep180Days").ToString()
                sprDepChart_Sheet1.Cells(IntI, 19).Text = dtDepChart.Rows(IntI)("TotDepreciation").ToString()
                sprDepChart_Sheet1.Cells(IntI, 20).Text = dtDepChart.Rows(IntI)("DepDisallow").ToString()
                sprDepChart_Sheet1.Cells(IntI, 21).Text = dtDepChart.Rows(IntI)("NetDepreciation").ToString()
                sprDepChart_Sheet1.Cells(IntI, 22).Text = dtDepChart.Rows(IntI)("Expenditure").ToString()
                sprDepChart_Sheet1.Cells(IntI, 23).Text = dtDepChart.Rows(IntI)("ClosingBal").ToString()
                sprDepChart_Sheet1.Cells(IntI, 24).Text = dtDepChart.Rows(IntI)("CapitalGainOrLoss").ToString()
                sprDepChart_Sheet1.Cells(IntI, 26).Text = dtDepChart.Rows(IntI)("PropAggDep").ToString()
                ' The round-off choice is read from the first saved row on every pass, so one flag
                ' applies to the whole sheet. Any value other than YES or NO keeps the default set
                ' above.
                If dtDepChart.Rows(0)("ChkRoundoff").ToString() = "YES" Then
                    ChkRoundoff.Checked = True

                ElseIf dtDepChart.Rows(0)("ChkRoundoff").ToString() = "NO" Then
                    ChkRoundoff.Checked = False
                End If
            Next


        Else
            Dim PrevFY As String = Nothing
            ' With nothing saved for the year, balances are carried forward from the previous
            ' year; 2014-15 reads them from the desktop database through OLE DB.
            If strFY = "2014-15" Then
                If cnOleFinDeskTop.State <> ConnectionState.Open Then
                    cnOleFinDeskTop.Open()
                End If

                ' For "2014-15" this gives 2014-1 = 2013 and 15-1 = 14, so PrevFY is "2013-2014".
                ' That four-digit form is used only for the DepreciationSheet table.
                PrevFY = Int(CDbl(Strings.Left(strFY, 4)) - 1).ToString + "-20" + Int(CDbl(Strings.Right(strFY, 2)) - 1).ToString

                ' The old table is keyed by the assessee's OldAssesseeNo, and Val turns a blank or
                ' non-numeric value into 0.
                StrSql = "Select * FROM DepreciationSheet WHERE AssesseeNo=" & Val(dtAssessee.Rows(0)("OldAssesseeNo").ToString()).ToString() & " AND FY='" & PrevFY.ToString() & "'"
                Dim da As New Data.OleDb.OleDbDataAdapter(StrSql, cnOleFinDeskTop)
                ' Fills the empty table returned by the first query, so the loop below sees only
                ' the old year's rows.
                da.Fill(dtDepChart)

                For IntI As Integer = 0 To dtDepChart.Rows.Count - 1
                    If IntI >= sprDepChart_Sheet1.RowCount Then sprDepChart_Sheet1.RowCount += 1

                    sprDepChart_Sheet1.Cells(IntI, 0).Text = dtDepChart.Rows(IntI)("BlockOfAsset").ToString()
                    sprDepChart_Sheet1.Cells(IntI, 1).Text = dtDepChart.Rows(IntI)("Asset").ToString()
                    ' The old table keeps rates as fractions, so 0.15 becomes 15 here to match the
                    ' percentages used elsewhere in the grid.
                    sprDepChart_Sheet1.Cells(IntI, 2).Value = CDbl(dtDepChart.Rows(IntI)("DepRate").ToString()) * 100
                    ' Last year's closing balance becomes this year's opening balance in column 3;
                    ' the other amount columns stay empty.
                    sprDepChart_Sheet1.Cells(IntI, 3).Text = dtDepChart.Rows(IntI)("ClosingBal").ToString()
                    ' The old table stores the block flag as a number, and only 1 means the block
                    ' exists; a blank or non-numeric flag makes CDbl throw.
                    If CDbl(dtDepChart.Rows(IntI)("BlockExistsFlag").ToString()) = 1 Then
                        sprDepChart_Sheet1.Cells(IntI, 12).Value = True
                    Else
                        sprDepChart_Sheet1.Cells(IntI, 12).Value = False
                    End If
                Next
            Else
                ' For "2016-17" this gives "2015-16", the same two-digit form that strFY uses.
                PrevFY = Int(CDbl(Strings.Left(strFY, 4)) - 1).ToString + "-" + Int(CDbl(Strings.Right(strFY, 2)) - 1).ToString
                dtDepChart = New DataTable
                StrSql = "Select * from FinDepreciationSheet where AssesseeNo='" + intAssesseeNo.ToString() + "' and FY='" + PrevFY.ToString() + "' and Sheet='DepreciationSheet1' order by 'Index'"
                dtDepChart = Connect.GetTable(StrSql)

                For IntI As Integer = 0 To dtDepChart.Rows.Count - 1
                    If IntI >= sprDepChart_Sheet1.RowCount Then sprDepChart_Sheet1.RowCount += 1

                    sprDepChart_Sheet1.Cells(IntI, 0).Text = dtDepChart.Rows(IntI)("BlockOfAsset").ToString()
                    sprDepChart_Sheet1.Cells(IntI, 1).Text = dtDepChart.Rows(IntI)("Asset").ToString()
                    ' From 2017-18 onward, a carried-forward rate above 40 is shown as 40, and the
                    ' cell tag "Yes" marks that it was capped. For example, a saved rate of 60
                    ' shows 40, while a rate of 30 is copied unchanged.
                    If strFY >= "2017-18" And Val(dtDepChart.Rows(IntI)("DepRate").ToString()) > 40 Then
                        sprDepChart_Sheet1.Cells(IntI, 2).Tag = "Yes"
                        sprDepChart_Sheet1.Cells(IntI, 2).Value = 40
                    Else
                        sprDepChart_Sheet1.Cells(IntI, 2).Value = dtDepChart.Rows(IntI)("DepRate").ToString()
                    End If

                    sprDepChart_Sheet1.Cells(IntI, 3).Text = dtDepChart.Rows(IntI)("ClosingBal").ToString()
                    If dtDepChart.Rows(IntI)("BlockExistsFlag").ToString() = "Yes" Then
                        sprDepChart_Sheet1.Cells(IntI, 12).Value = True
                    Else
                        sprDepChart_Sheet1.Cells(IntI, 12).Value = False
                    End If
                Next
            End If
        End If
        ' After the grid is filled, runs the grid's change handler as though cell (0,0) had been
        ' edited.
        sprDepChart_Change(New Object(), New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprDepChart), 0, 0))
        dtDepChart.Dispose()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Any failure to start the viewer for the rates document is ignored, and the click does
        ' nothing.
        On Error Resume Next
        Dim url As String = "explorer https://products.example/temp/DepreciationRates.pdf"
        Shell(url, AppWinStyle.MaximizedFocus)
    End Sub

    ''' <summary>
    ''' Lists the balance-sheet business names stored in the table named by strBussName for this
    ''' assessee and year. When the year has none, it uses the previous year's names from strPreFY
    ''' instead.
    ''' </summary>
    Private Sub FillBSBusinessName(ByVal strBussName As String)
        ' Clearing first means repeated calls replace the list rather than append duplicates.
        cboBusinessBS.Items.Clear()
        Dim BusinessName As String = ""
        StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strFY.ToString() & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If (dt.Rows.Count > 0) Then
            For p As Integer = 0 To dt.Rows.Count - 1
                BusinessName = dt.Rows(p)("BusinessName").ToString()
                ' Apostrophes are removed from each name before it is listed.
                cboBusinessBS.Items.Add(BusinessName.Replace("'", ""))
            Next
        Else
            ' The table is queried again for strPreFY, and whatever it returns, including nothing,
            ' becomes the list.
            StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo=" & intAssesseeNo.ToString() & " and FY='" & strPreFY.ToString() & "'"
            dt = Connect.GetTable(StrSql)
            For p As Integer = 0 To dt.Rows.Count - 1
                BusinessName = dt.Rows(p)("BusinessName").ToString()
                cboBusinessBS.Items.Add(BusinessName.Replace("'", ""))
            Next

        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Does the same as FillBSBusinessName for the profit-and-loss combo, except that AssesseeNo is
    ''' compared as a quoted value.
    ''' </summary>
    Private Sub FillPLBusinessName(ByVal strBussName As String)
        cboBusinessPL.Items.Clear()
        StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & strFY.ToString() & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim BusinessName As String = ""
        If (dt.Rows.Count > 0) Then
            For p As Integer = 0 To dt.Rows.Count - 1
                BusinessName = dt.Rows(p)("BusinessName").ToString()
                cboBusinessPL.Items.Add(BusinessName.Replace("'", ""))
            Next
        Else
            StrSql = "Select BusinessName from " & strBussName & " where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & strPreFY.ToString() & "'"
            dt = Connect.GetTable(StrSql)
            For p As Integer = 0 To dt.Rows.Count - 1
                BusinessName = dt.Rows(p)("BusinessName").ToString()
                cboBusinessPL.Items.Add(BusinessName.Replace("'", ""))
            Next
        End If
        dt.Dispose()
    End Sub

End Class
