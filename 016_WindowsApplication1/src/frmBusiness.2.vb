' Handles cell moves in the business grid and saves the business, firm salary/interest and partner
' grids to database tables keyed by intAssesseeNo and strAY. Each save method reads FarPoint sheet
' rows, maps cells by column index into DataRows, and passes the table to Connect.UpdateDataSet
' together with the SELECT text that produced it. StrSql, intAssesseeNo, strAY and
' strAssesseeStatus are form-level state shared by these methods. StrSql must still hold the
' matching SELECT when UpdateDataSet runs. Closing the form brings frmAssesseeIndex back into
' view.
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the move lands on any row other than the first, this stores the 1-based serial of the
    ''' row being left (e.Row) and loads that row's details. For example, leaving row 2 sets
    ''' intBussSrNo to 3.
    ''' </summary>
    Private Sub sprBusiness_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs)
        Dim lngBussSrNo As Integer
        If e.NewRow <> 0 Then
            lngBussSrNo = e.Row + 1
            intBussSrNo = lngBussSrNo

            LoadBusinessDetailOfSelectedBusiness(e.Row)

        End If

        ' Column 1 is the nature-of-business combo. When blnOtherSpecify is set, the text typed
        ' into the cell is added to the combo's item list unless it is already there.
        Select Case e.Column
            Case 1
                If blnOtherSpecify = True Then
                    Dim cboList As New ArrayList
                    cboList.AddRange(DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items)
                    If cboList.Contains(UCase(sprBusiness_Sheet1.Cells(e.Row, e.Column).Text).ToUpper) = True Then
                        ShowMessage("Item alredy present in the list, Please select item from the list.")
                    Else
                        cboList.Add(sprBusiness_Sheet1.Cells(e.Row, e.Column).Text)
                        ' Items is replaced with a new String array built from the list. The cell
                        ' type belongs to the whole column, so every row's dropdown gains the
                        ' item. Setting Editable to False then turns off free typing again.
                        DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Items = cboList.ToArray(GetType(String))
                        DirectCast(sprBusiness_Sheet1.Columns(1).CellType, FarPoint.Win.Spread.CellType.ComboBoxCellType).Editable = False
                    End If

                End If
                ' The flag is cleared whenever column 1 is left, so later entries are treated as
                ' free text only if the flag is set again.
                blnOtherSpecify = False

        End Select

    End Sub

    ''' <summary>
    ''' strFormStatus is compared with the literal string "True". If it matches, the index form is
    ''' restored to a normal, centred window; any other value maximises it.
    ''' </summary>
    Private Sub frmBusiness_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        frmAssesseeIndex.Visible = True

        If strFormStatus = "True" Then
            frmAssesseeIndex.WindowState = FormWindowState.Normal
            frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Upserts one BussFirmSalInt row for each non-empty row of the firm grid. Grid row i maps to
    ''' BussSrNo i + 1, so the third grid row is stored as serial 3. An existing record is edited in
    ''' place; otherwise a new row is built from the table schema returned by the SELECT.
    ''' </summary>
    Private Sub SaveNonProfessionalFirmDetails()
        Dim dt As New DataTable, dr As DataRow, newrow As Boolean


        ' NonEmptyRowCount sets the loop bound, so a grid with no filled rows writes nothing.
        For i As Integer = 0 To sprFirmSalInt_Sheet1.NonEmptyRowCount - 1
            StrSql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' AND BussSrNo = " & (i + 1).ToString
            dt.Clear()
            dt = Connect.GetTable(StrSql)
            If dt.Rows.Count = 0 Then
                newrow = True
                dr = dt.NewRow
            Else
                dr = dt.Rows(0)
            End If
            dr.Item("AssesseeNo") = intAssesseeNo
            dr.Item("AY") = strAY
            dr.Item("BussSrNo") = i + 1
            ' MultiBuss is stored as the text "True" or "False", not as a Boolean.
            dr.Item("MultiBuss") = If(chkFirmMultiBuss.Checked = True, "True", "False")
            dr.Item("BussinessName") = sprFirmSalInt_Sheet1.Cells(i, 0).Text
            ' Val turns an empty or non-numeric cell into 0, so the numeric columns never receive
            ' Nothing.
            dr.Item("InterestToPartners") = Val(sprFirmSalInt_Sheet1.Cells(i, 1).Value)
            dr.Item("InterestDisallowable") = Val(sprFirmSalInt_Sheet1.Cells(i, 2).Value)
            dr.Item("SalaryToPartners") = Val(sprFirmSalInt_Sheet1.Cells(i, 3).Value)
            dr.Item("BookProfit") = Val(sprFirmSalInt_Sheet1.Cells(i, 4).Value)
            dr.Item("SalaryAllowable") = Val(sprFirmSalInt_Sheet1.Cells(i, 5).Value)

            If newrow = True Then dt.Rows.Add(dr)
            Connect.UpdateDataSet(StrSql, dt)
        Next

    End Sub
    ''' <summary>
    ''' Saves the partner grid for one business (BussNo) and one partnership table, whose name is
    ''' the current cboCreateTable text.
    ''' </summary>
    Private Sub SavePartnersDetails(ByVal BussNo As Integer)

        ' With at most one partnership entry in the combo, every partner row for this assessee and
        ' AY is deleted first. The SELECT below then finds nothing, and every grid row is inserted
        ' fresh.
        If cboCreateTable.Items.Count <= 1 Then
            StrSql = "Delete FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Connect.RunSql(StrSql)
        End If

        ' The partnership text is escaped with MySqlHelper.EscapeString before it is joined into
        ' the SQL.
        StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussNo.ToString & " AND PartenershipDate = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboCreateTable.Text) & "'"
        Dim dt As DataTable
        dt = Connect.GetTable(StrSql)

        Dim newrow As Boolean
        If dt.Rows.Count = 0 Then
            newrow = True
        End If
        Dim dr As DataRow
        For k As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1

            If dt.Rows.Count = 0 Then
                newrow = True
                dr = dt.NewRow
            Else
                Dim drr() As DataRow
                ' Existing records are matched by SrNo against the zero-based grid index k. Grid
                ' row 0 updates SrNo 0, and grid row 4 updates SrNo 4 if it exists; otherwise a
                ' new row is added.
                drr = dt.Select("SrNo = " & k.ToString)
                If drr.Length > 0 Then
                    dr = drr(0)
                    newrow = False
                Else
                    dr = dt.NewRow
                    newrow = True
                End If
            End If

            dr.Item("BussSrNo") = BussNo
            dr.Item("SrNo") = k
            dr.Item("AssesseeNo") = intAssesseeNo
            dr.Item("AY") = strAY
            dr.Item("PartnerName") = sprPartnersDetails_Sheet1.Cells(k, 0).Text
            dr.Item("PartnerPAN") = sprPartnersDetails_Sheet1.Cells(k, 1).Text
            dr.Item("ProfitRatio") = Val(sprPartnersDetails_Sheet1.Cells(k, 2).Value)
            dr.Item("ProfitShare") = Val(sprPartnersDetails_Sheet1.Cells(k, 3).Value)
            dr.Item("SalRatio") = Val(sprPartnersDetails_Sheet1.Cells(k, 4).Value)
            dr.Item("SalaryPaid") = Val(sprPartnersDetails_Sheet1.Cells(k, 5).Value)
            dr.Item("PartnerSal") = Val(sprPartnersDetails_Sheet1.Cells(k, 6).Value)
            dr.Item("PartnerInt") = Val(sprPartnersDetails_Sheet1.Cells(k, 7).Value)
            dr.Item("CapitalBalance") = Val(sprPartnersDetails_Sheet1.Cells(k, 8).Value)
            dr.Item("CapitalIntRate") = sprPartnersDetails_Sheet1.Cells(k, 9).Text
            dr.Item("PartnerAddress") = sprPartnersDetails_Sheet1.Cells(k, 10).Text
            dr.Item("PartnerCity") = sprPartnersDetails_Sheet1.Cells(k, 11).Text
            dr.Item("PartnerState") = sprPartnersDetails_Sheet1.Cells(k, 12).Text
            dr.Item("PartnerPIN") = sprPartnersDetails_Sheet1.Cells(k, 13).Text
            dr.Item("PartnerPANstatus") = sprPartnersDetails_Sheet1.Cells(k, 14).Text
            dr.Item("LLPINo") = sprPartnersDetails_Sheet1.Cells(k, 15).Text
            dr.Item("Admitted") = sprPartnersDetails_Sheet1.Cells(k, 16).Text
            dr.Item("DateofAdmission") = sprPartnersDetails_Sheet1.Cells(k, 17).Text
            dr.Item("AadharNo") = sprPartnersDetails_Sheet1.Cells(k, 18).Text
            dr.Item("CountryName") = sprPartnersDetails_Sheet1.Cells(k, 19).Text
            dr.Item("ZipCode") = sprPartnersDetails_Sheet1.Cells(k, 20).Text
            dr.Item("PartenershipDate") = cboCreateTable.Text
            ' CheckState is stored as its integer value: Unchecked is 0, Checked is 1 and
            ' Indeterminate is 2.
            dr.Item("AutoCalcFlag") = CInt(chkAutoCalcPartnerDetail.CheckState)
            If newrow = True Then dt.Rows.Add(dr)
        Next

        dt.Dispose()
        ' All partner rows are written in one batch here, using the same SELECT text that loaded
        ' the table.
        Connect.UpdateDataSet(StrSql, dt)


    End Sub
    ''' <summary>
    ''' Replaces every business row for the assessee and AY. It deletes the old rows, then selects
    ''' them again only to get an empty table with the right schema, then adds one row per grid row
    ''' with a 1-based SrNo.
    ''' </summary>
    Private Sub SaveBusinessDetails()
        Dim dt As DataTable, dr As DataRow

        'Delete all the  previous records
        StrSql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Connect.RunSql(StrSql)

        StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        dt = Connect.GetTable(StrSql)


        For friRow As Integer = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr.Item("SrNo") = friRow + 1
            dr.Item("AssesseeNo") = intAssesseeNo
            dr.Item("AY") = strAY
            dr.Item("BusinessName") = sprBusiness_Sheet1.Cells(friRow, 0).Text
            dr.Item("BusOrProfNature") = sprBusiness_Sheet1.Cells(friRow, 1).Text
            ' The nature column keeps its display text in Text and its code in the cell's Tag;
            ' both are saved.
            dr.Item("BussProfeCode") = sprBusiness_Sheet1.Cells(friRow, 1).Tag
            dr.Item("BookOfAccount") = sprBusiness_Sheet1.Cells(friRow, 2).Text
            dr.Item("AuditSection") = sprBusiness_Sheet1.Cells(friRow, 3).Text
            dr.Item("NetProfitLoss") = sprBusiness_Sheet1.Cells(friRow, 4).Value
            ' Column 5 may have no cell type. Business is filled only when the cell has one, using
            ' that button's caption.
            If Not sprBusiness_Sheet1.Cells(friRow, 5).CellType Is Nothing Then
                dr.Item("Business") = CType(sprBusiness_Sheet1.Cells(friRow, 5).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text
            End If
            dr.Item("BusinessNature") = sprBusiness_Sheet1.Cells(friRow, 6).Text
            dr.Item("BusinessCode") = sprBusiness_Sheet1.Cells(friRow, 7).Text
            dr.Item("BusSubSector") = sprBusiness_Sheet1.Cells(friRow, 8).Text


            ' AY values are compared as strings, which orders correctly for the fixed "YYYY-YY"
            ' form. For example, "2019-20" >= "2017-18" is true.
            If (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") And strAY >= "2017-18" Then
                ' The checkboxes are tested in order, so the first checked one wins: 115BA, then
                ' 115BAA, then 115BAB. From 2020-21, 115BA is stored as "115BA"; before that it is
                ' stored as "True".
                If chk115BA.Checked = True Then
                    If strAY >= "2020-21" Then
                        dr.Item("Opting115BA") = "115BA"
                    Else
                        dr.Item("Opting115BA") = "True"
                    End If
                ElseIf chk115BAA.Checked = True Then
                    dr.Item("Opting115BA") = "115BAA"
                ElseIf chk115BAB.Checked = True Then
                    dr.Item("Opting115BA") = "115BAB"
                Else
                    dr.Item("Opting115BA") = "False"
                End If
                dr.Item("TotalTurnOver") = If(chkTotalTurnOver.Checked = True, "True", "False")
            End If

            dt.Rows.Add(dr)
        Next
        ' All new rows are inserted in one call, while StrSql still holds the SELECT.
        Connect.UpdateDataSet(StrSql, dt)

        ' For trust statuses, a single AOPTrustDetails row holds TrustBP. A count decides whether
        ' to update the existing row or insert a new one, and Val turns non-numeric income text
        ' into 0.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            StrSql = "Select count(*) from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            Dim Row As Int16 = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)

            If Row >= 1 Then
                StrSql = "Update AOPTrustDetails set TrustBP=" & Val(txtIncomeTrust.Text).ToString & "  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
                Connect.RunSql(StrSql)
            Else
                StrSql = "Insert into AOPTrustDetails (AssesseeNo,AY,TrustBP)values (" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & Val(txtIncomeTrust.Text).ToString & "' )"
                Connect.RunSql(StrSql)
            End If
        End If

        ' From 2020-21, the yes/no details are replaced as one row: the old row is deleted and a
        ' new one inserted, with every combo and text value escaped first.
        If strAY >= "2020-21" Then
            'Save Deemed Sectio 44AD and Agregate Receipt and agregate expenses details
            StrSql = "DELETE FROM BussYesNoDtls WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            Connect.RunSql(StrSql)

            StrSql = "insert into BussYesNoDtls(AssesseeNo,AY,DeemedSecApp,Exceed1Crore,AgregateReceive,AgregateExp,PreAYYN,PreAY,Ackno,AckDate)values(" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboDeemedSecApp.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboExceed1Crore.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboAgregateReceive.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboAgregateExp.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cbo115BA.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(cboSection115BAnoAY.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtSection115CurrAYRecNo.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(mskSection115CurrAYDate.Text) & "')"
            Connect.RunSql(StrSql)
        End If


    End Sub
End Class
