' Saves and edits the business or profession entries of one assessee for one assessment year. The
' business grid's combo cells are set up from code tables, and column 1 edits and row changes are
' handled as the user leaves a cell. Each save routine puts a query in BriteRexMain.StrSql and
' loads it through Connect.GetTable. It then fills or adds rows from spreadsheet cells and passes
' the same query and table to Connect.UpdateDataSet. The query text therefore has to stay in
' StrSql until that update runs. Assessment years such as "2018-19" are compared as strings, which
' orders them correctly only while they keep this fixed "YYYY-YY" form.
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Upper-cases the label only to compare it with the listed natures; any match returns "1".
    ''' Anything else comes back exactly as passed, in its original case. For example "share broker"
    ''' gives "1", "Trading" gives "Trading", and an empty string gives an empty string.
    ''' </summary>
    Private Function NoDeemedSec44ADA(ByVal strDeemedNature As String) As String
        Select Case UCase(strDeemedNature)
            Case "BROKER"
                strDeemedNature = CStr(1)
            Case "COMMISSION AGENT"
                strDeemedNature = CStr(1)
            Case "LIC AGENT"
                strDeemedNature = CStr(1)
            Case "SHARE BROKER"
                strDeemedNature = CStr(1)
            Case "MONEY LENDING"
                strDeemedNature = CStr(1)
            Case "EDUCATIONAL INSTITUTE"
                strDeemedNature = CStr(1)
            Case "AGENTS OF GOVT. BONDS & SECURITIES"
                strDeemedNature = CStr(1)
            Case "BUILDERS"
                strDeemedNature = CStr(1)
            Case "CHAIN STORES"
                strDeemedNature = CStr(1)
            Case "EXCISE CONTRACTORS"
                strDeemedNature = CStr(1)
            Case "ESTATE AGENT"
                strDeemedNature = CStr(1)
            Case "FINANCIAL SERVICES"
                strDeemedNature = CStr(1)
            Case "PROPERTY DEVELOPERS"
                strDeemedNature = CStr(1)
        End Select
        Return strDeemedNature

    End Function
    ''' <summary>
    ''' Builds the multi-column dropdown used by every cell of grid column 6, which
    ''' SaveBusinessDetails later stores as BusinessNature.
    ''' </summary>
    Public Sub LoadCodeCombo()
        Dim dtBusiness As DataTable
        Dim cmbColumn As New FarPoint.Win.Spread.CellType.MultiColumnComboBoxCellType
        ' String comparison works character by character, so "2019-20" passes this test and
        ' "2017-18" does not.
        If BriteRexMain.strAY >= "2018-19" Then
            BriteRexMain.StrSql = "SELECT distinct RowId,Sector,SubSector,Code,BusSection FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString & " order by Sector"
            dtBusiness = Connect.GetTable(BriteRexMain.StrSql)
            ' If the assessee has no codes of its own, the list falls back to the whole code
            ' table.
            If dtBusiness.Rows.Count = 0 Then
                ' Outside MySQL, ROW_NUMBER keeps a single row per Code, the one with the highest
                ' RowId. The MySQL query's DISTINCT covers all five columns, so it can return
                ' several rows for one Code when their other columns differ.
                If blnIsMySql = False Then
                    BriteRexMain.StrSql = "select * from (select rowid,Sector,SubSector ,Code,BusSection,ROW_NUMBER() over(partition by code order by Rowid desc) rn from businessnaturecode)a where rn=1"
                Else
                    BriteRexMain.StrSql = "SELECT distinct RowId,Sector,SubSector,Code,BusSection FROM BusinessNatureCode order by Sector"
                End If
                dtBusiness = Connect.GetTable(BriteRexMain.StrSql)
            End If
            cmbColumn.DataSourceList = dtBusiness
        Else
            ' Earlier years take the code list from ClsCreateTable.dtBusCode, which
            ' FillBusinessDetail fills before the list is bound.
            ClsCreateTable.FillBusinessDetail()
            cmbColumn.DataSourceList = ClsCreateTable.dtBusCode
        End If

        cmbColumn.ListWidth = 520
        cmbColumn.MaxDrop = 25
        ' ColumnEdit chooses which column of the dropdown list supplies the text placed in the
        ' cell.
        cmbColumn.ColumnEdit = 2
        cmbColumn.ListAlignment = FarPoint.Win.ListAlignment.Right
        cmbColumn.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        sprBusiness_Sheet1.Columns(6).CellType = cmbColumn
    End Sub

    ''' <summary>
    ''' Gives a single cell in column 3 of the given row its own combo of audit sections and acts.
    ''' SaveBusinessDetails saves this cell's text as AuditSection.
    ''' </summary>
    Private Sub FillAuditedSecList(ByVal intRow As Short)
        Dim stAUD As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        stAUD.ListWidth = 0
        stAUD.MaxDrop = 15
        ' Because the combo is editable, the user can also type a section that is not among the 24
        ' entries below.
        stAUD.Editable = True

        ' Dim StItems(23) declares 24 slots, indexes 0 to 23, and each one is filled.
        Dim StItems(23) As String
        StItems(0) = "44AB"
        StItems(1) = "10B"
        StItems(2) = "92E"
        StItems(3) = "Banking Regulation Act, 1949"
        StItems(4) = "Central Excise Act,1944"
        StItems(5) = "Central Sales Tax Act, 1956"
        StItems(6) = "Central Goods and Services Tax Act, 2017"
        StItems(7) = "Maharashtra Co-operative Societies Act, 1960"
        StItems(8) = "Charitable And Religious Trusts Act, 1920"
        StItems(9) = "Companies Act, 2013"
        StItems(10) = "Electricity Act, 2003"
        StItems(11) = "Employees Provident Fund and Miscellaneous Provisions Act, 1952"
        StItems(12) = "Foreign Exchange Management Act, 1999"
        StItems(13) = "Government Superannuation Fund Act, 1956"
        StItems(14) = "Indian Trusts Act, 1882"
        StItems(15) = "Integrated Goods and Services Tax Act, 2017"
        StItems(16) = "Limited Liability Partnership Act, 2008"
        StItems(17) = "Payment of Gratuity Act, 1972"
        StItems(18) = "SEBI Act, 1992"
        StItems(19) = "Securities Contract (Regulation) Act, 1956"
        StItems(20) = "State Goods and Services Tax Act, 2017"
        StItems(21) = "Union Territories Goods and Services Tax Act, 2017"
        StItems(22) = "Foreign Contribution Regulation Act, 2010"
        StItems(23) = "Society Registration Act, 1860"
        stAUD.Items = StItems
        sprBusiness_Sheet1.Cells(intRow, 3).CellType = stAUD

    End Sub

    Private Sub sprBusiness_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprBusiness.LeaveCell

        ' Runs whenever the destination row is not 0. It sets the one-based serial number of the
        ' row being left and loads that business's details, so moving into row 0 skips this step.
        If e.NewRow <> 0 Then
            intBussSrNo = e.Row + 1
            LoadBusinessDetailOfSelectedBusiness(e.Row)
        End If

        Select Case e.Column
            Case 1
                ' When blnOtherSpecify is set, the text typed in column 1 is added as a new choice
                ' to the combo shared by the whole column.
                If blnOtherSpecify = True Then
                    Dim arrayList As New ArrayList
                    arrayList.AddRange(CType(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items)
                    ' The typed text is upper-cased before the lookup, so it finds only list items
                    ' that are stored in upper case. Mixed-case entries that are already in the
                    ' list are not caught here.
                    If arrayList.Contains(UCase(sprBusiness_Sheet1.Cells(e.Row, e.Column).Text).ToUpper) = True Then
                        ShowMessage("Item alredy present in the list, Please select item from the list.")
                    Else
                        arrayList.Add(sprBusiness_Sheet1.Cells(e.Row, e.Column).Text)
                        CType(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = CType(arrayList.ToArray(GetType(String)), String())
                        ' After the new item is added, the column combo returns to pick-only mode.
                        CType(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False

                    End If

                End If
                ' The flag is cleared every time column 1 is left, including when a duplicate was
                ' rejected.
                blnOtherSpecify = False
        End Select

    End Sub

    ''' <summary>
    ''' Brings the index form back when this form closes. It is restored centred when strFormStatus
    ''' is "True" and maximized otherwise.
    ''' </summary>
    Private Sub frmBusiness_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        frmAssesseeIndex.Visible = True
        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub
    ''' <summary>
    ''' Creates or updates one BussFirmSalInt row for each non-empty row of the firm grid. Each row
    ''' is keyed by assessee, AY and BussSrNo, where BussSrNo is the grid row index plus one. Rows
    ''' stored earlier with higher serial numbers are left as they are.
    ''' </summary>
    Private Sub SaveNonProfessionalFirmDetails()
        Dim dtable As New DataTable
        Dim Drow As DataRow
        Dim blnflag As Boolean

        For intRow As Integer = 0 To sprFirmSalInt_Sheet1.NonEmptyRowCount - 1
            BriteRexMain.StrSql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' AND BussSrNo = " & intRow + 1
            dtable.Clear()
            dtable = Connect.GetTable(BriteRexMain.StrSql)

            ' If nothing is stored for this serial number yet, a new row is created. Otherwise the
            ' first stored row is edited in place.
            If dtable.Rows.Count = 0 Then
                blnflag = True
                Drow = dtable.NewRow
            Else
                blnflag = False
                Drow = dtable.Rows(0)
            End If

            Drow.Item("AssesseeNo") = intAssesseeNo
            Drow.Item("AY") = strAY
            Drow.Item("BussSrNo") = intRow + 1
            ' The two checkbox states are saved as the strings "True" or "False" and repeated on
            ' every row.
            Drow.Item("MultiBuss") = IIf((chkFirmMultiBuss.Checked = True), "True", "False")
            Drow.Item("EditBookProfit") = IIf((ChkEditBookProfit.Checked = True), "True", "False")
            Drow.Item("BussinessName") = sprFirmSalInt_Sheet1.Cells(intRow, 0).Text
            ' Val turns a blank or non-numeric cell into 0.
            Drow.Item("InterestToPartners") = Val(sprFirmSalInt_Sheet1.Cells(intRow, 1).Value)
            Drow.Item("InterestDisallowable") = Val(sprFirmSalInt_Sheet1.Cells(intRow, 2).Value)
            Drow.Item("SalaryToPartners") = Val(sprFirmSalInt_Sheet1.Cells(intRow, 3).Value)
            Drow.Item("BookProfit") = Val(sprFirmSalInt_Sheet1.Cells(intRow, 4).Value)
            Drow.Item("SalaryAllowable") = Val(sprFirmSalInt_Sheet1.Cells(intRow, 5).Value)

            ' Only new rows need adding. An edited existing row is already part of the table, so
            ' UpdateDataSet writes its change.
            If blnflag = True Then
                dtable.Rows.Add(Drow)
            End If

            ' Each grid row is sent to the database inside the loop, using the query that was just
            ' run.
            Connect.UpdateDataSet(BriteRexMain.StrSql, dtable)
        Next
    End Sub
    ''' <summary>
    ''' Saves the partner grid for business number BussNo and the partnership date shown in
    ''' cboCreateTable. Stored rows are matched to grid rows by SrNo.
    ''' </summary>
    Private Sub SavePartnersDetails(ByVal BussNo As Integer)
        Dim Drow As DataRow
        Dim dtable As DataTable
        Dim blnflag As Boolean

        ' If the date combo has at most one entry, every partner row for this assessee and AY is
        ' deleted first, for all business numbers.
        If cboCreateTable.Items.Count <= 1 Then
            BriteRexMain.StrSql = "Delete FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Connect.RunSql(BriteRexMain.StrSql)
        End If
        ' Single quotes in the date text are doubled so the text can sit inside the SQL literal.
        BriteRexMain.StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussNo & " AND PartenershipDate = '" & Replace(cboCreateTable.Text, "'", "''") & "'"

        dtable = Connect.GetTable(BriteRexMain.StrSql)
        If dtable.Rows.Count = 0 Then
            blnflag = True
        End If


        For introw As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
            ' With an empty table every grid row becomes a new row. Otherwise a stored row whose
            ' SrNo equals the zero-based grid index is reused. For example, with 3 partners and
            ' stored SrNo 0 and 1, rows 0 and 1 are updated and row 2 is added.
            If dtable.Rows.Count = 0 Then
                blnflag = True
                Drow = dtable.NewRow
            Else
                Dim rows() As DataRow
                rows = dtable.Select("SrNo = " & introw.ToString)
                If rows.Length > 0 Then
                    Drow = rows(0)
                    blnflag = False
                Else
                    Drow = dtable.NewRow
                    blnflag = True
                End If
            End If

            Drow.Item("BussSrNo") = BussNo
            ' SrNo here is zero-based, while BussSrNo is one-based across this form.
            Drow.Item("SrNo") = introw
            Drow.Item("AssesseeNo") = intAssesseeNo
            Drow.Item("AY") = strAY
            Drow.Item("PartnerName") = sprPartnersDetails_Sheet1.Cells(introw, 0).Text
            Drow.Item("PartnerPAN") = sprPartnersDetails_Sheet1.Cells(introw, 1).Text
            Drow.Item("ProfitRatio") = Val(sprPartnersDetails_Sheet1.Cells(introw, 2).Value)
            Drow.Item("ProfitShare") = Val(sprPartnersDetails_Sheet1.Cells(introw, 3).Value)
            Drow.Item("SalRatio") = Val(sprPartnersDetails_Sheet1.Cells(introw, 4).Value)
            Drow.Item("SalaryPaid") = Val(sprPartnersDetails_Sheet1.Cells(introw, 5).Value)
            Drow.Item("PartnerSal") = Val(sprPartnersDetails_Sheet1.Cells(introw, 6).Value)
            Drow.Item("PartnerInt") = Val(sprPartnersDetails_Sheet1.Cells(introw, 7).Value)
            Drow.Item("CapitalBalance") = Val(sprPartnersDetails_Sheet1.Cells(introw, 8).Value)
            Drow.Item("CapitalIntRate") = sprPartnersDetails_Sheet1.Cells(introw, 9).Text
            Drow.Item("PartnerAddress") = sprPartnersDetails_Sheet1.Cells(introw, 10).Text
            Drow.Item("PartnerCity") = sprPartnersDetails_Sheet1.Cells(introw, 11).Text
            Drow.Item("PartnerState") = sprPartnersDetails_Sheet1.Cells(introw, 12).Text
            Drow.Item("PartnerPIN") = sprPartnersDetails_Sheet1.Cells(introw, 13).Text
            Drow.Item("PartnerPANstatus") = sprPartnersDetails_Sheet1.Cells(introw, 14).Text
            Drow.Item("LLPINo") = sprPartnersDetails_Sheet1.Cells(introw, 15).Text
            Drow.Item("Admitted") = sprPartnersDetails_Sheet1.Cells(introw, 16).Text
            Drow.Item("DateofAdmission") = sprPartnersDetails_Sheet1.Cells(introw, 17).Text
            Drow.Item("AadharNo") = sprPartnersDetails_Sheet1.Cells(introw, 18).Text
            Drow.Item("CountryName") = sprPartnersDetails_Sheet1.Cells(introw, 19).Text
            Drow.Item("ZipCode") = sprPartnersDetails_Sheet1.Cells(introw, 20).Text
            ' The date is written without escaping because it goes into a DataRow field and not
            ' into SQL text.
            Drow.Item("PartenershipDate") = cboCreateTable.Text
            ' CheckState is saved as its integer value, 0, 1 or 2.
            Drow.Item("AutoCalcFlag") = CInt(chkAutoCalcPartnerDetail.CheckState)
            Drow.Item("ExcludeRetiredPartner") = IIf((chkRetiredPartner.Checked = True), "True", "False")

            If blnflag = True Then
                dtable.Rows.Add(Drow)
            End If
        Next
        dtable.Dispose()
        Connect.UpdateDataSet(BriteRexMain.StrSql, dtable)

    End Sub
    ''' <summary>
    ''' Rewrites the business rows for this assessee and AY. All stored rows are deleted, then the
    ''' now-empty table is selected again to get its columns, and one row is inserted per non-empty
    ''' grid row.
    ''' </summary>
    Private Sub SaveBusinessDetails()

        Dim dtable As DataTable
        Dim Drow As DataRow

        BriteRexMain.StrSql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Connect.RunSql(BriteRexMain.StrSql)

        BriteRexMain.StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"

        dtable = Connect.GetTable(BriteRexMain.StrSql)
        For intRow As Integer = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1


            Drow = dtable.NewRow

            ' SrNo is one-based, so it matches the BussSrNo used by the other save routines.
            Drow.Item("SrNo") = intRow + 1
            Drow.Item("AssesseeNo") = intAssesseeNo
            Drow.Item("AY") = strAY
            Drow.Item("BusinessName") = sprBusiness_Sheet1.Cells(intRow, 0).Text
            Drow.Item("BusOrProfNature") = sprBusiness_Sheet1.Cells(intRow, 1).Text
            Drow.Item("BussProfeCode") = sprBusiness_Sheet1.Cells(intRow, 1).Tag  'Code assigned in tag property
            Drow.Item("BookOfAccount") = sprBusiness_Sheet1.Cells(intRow, 2).Text
            Drow.Item("AuditSection") = sprBusiness_Sheet1.Cells(intRow, 3).Text
            Drow.Item("NetProfitLoss") = sprBusiness_Sheet1.Cells(intRow, 4).Value
            ' The column 5 button caption is saved only for cells that have a cell type; otherwise
            ' Business is left unset.
            If sprBusiness_Sheet1.Cells(intRow, 5).CellType IsNot Nothing Then
                Drow.Item("Business") = CType(sprBusiness_Sheet1.Cells(intRow, 5).CellType, ButtonCellType).Text
            End If
            Drow.Item("BusinessNature") = sprBusiness_Sheet1.Cells(intRow, 6).Text
            Drow.Item("BusinessCode") = sprBusiness_Sheet1.Cells(intRow, 7).Text
            Drow.Item("BusSubSector") = sprBusiness_Sheet1.Cells(intRow, 8).Text
            Drow.Item("BusSecCode") = sprBusiness_Sheet1.Cells(intRow, 9).Text
            ' The tax-option fields are written only for private and public companies from AY
            ' 2017-18 on.
            If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And strAY >= "2017-18" Then
                ' The checkboxes are tested in order: chk115BA first, then 115BAA, then 115BAB.
                ' Before 2020-21 the 115BA choice is stored as "True", and from that year on as
                ' "115BA". If none is ticked, "False" is stored.
                If chk115BA.Checked = True Then
                    If strAY >= "2020-21" Then
                        Drow.Item("Opting115BA") = "115BA"
                    Else
                        Drow.Item("Opting115BA") = "True"
                    End If
                Else
                    If chk115BAA.Checked = True Then
                        Drow.Item("Opting115BA") = "115BAA"
                    ElseIf chk115BAB.Checked = True Then
                        Drow.Item("Opting115BA") = "115BAB"
                    Else
                        Drow.Item("Opting115BA") = "False"
                    End If

                End If

                Drow.Item("TotalTurnOver") = IIf((chkTotalTurnOver.Checked = True), "True", "False")
                ' The speculative-income flag is saved only from AY 2024-25 on.
                If strAY >= "2024-25" Then
                    Drow.Item("SpeculativeInculdeInPL") = IIf((chkIsIncludeInPL.Checked = True), "True", "False")
                End If
            End If
            dtable.Rows.Add(Drow)
        Next
        Connect.UpdateDataSet(BriteRexMain.StrSql, dtable)

        ' For trust statuses the business income is upserted into AOPTrustDetails. An existing row
        ' is updated, and otherwise a new one is inserted. Val turns non-numeric text into 0.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            BriteRexMain.StrSql = "Select count(*) from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim NumFlag As Short = CShort(Val(Connect.GetSqlvalue(BriteRexMain.StrSql, Nothing).ToString()))
            If NumFlag >= 1 Then

                BriteRexMain.StrSql = "Update AOPTrustDetails set TrustBP=" & Val(txtIncomeTrust.Text).ToString & "  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                Connect.RunSql(BriteRexMain.StrSql)
            Else

                BriteRexMain.StrSql = "Insert into AOPTrustDetails (AssesseeNo,AY,TrustBP)values (" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & Val(txtIncomeTrust.Text).ToString & "' )"
                Connect.RunSql(BriteRexMain.StrSql)
            End If
        End If

        ' From AY 2020-21 on, the yes/no answers are replaced by one new row built from the combo
        ' and text values. Single quotes are doubled in each value before it goes into the insert.
        If strAY >= "2020-21" Then
            BriteRexMain.StrSql = "DELETE FROM BussYesNoDtls WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Connect.RunSql(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "insert into BussYesNoDtls(AssesseeNo,AY,DeemedSecApp,Exceed1Crore,AgregateReceive,AgregateExp,PreAYYN,PreAY,Ackno,AckDate)values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & Replace(cboDeemedSecApp.Text, "'", "''") & "','" & Replace(cboExceed1Crore.Text, "'", "''") & "','" & Replace(cboAgregateReceive.Text, "'", "''") & "','" & Replace(cboAgregateExp.Text, "'", "''") & "','" & Replace(cbo115BA.Text, "'", "''") & "','" & Replace(cboSection115BAnoAY.Text, "'", "''") & "','" & Replace(txtSection115CurrAYRecNo.Text, "'", "''") & "','" & Replace(mskSection115CurrAYDate.Text, "'", "''") & "')"
            Connect.RunSql(BriteRexMain.StrSql)

        End If
    End Sub

End Class
