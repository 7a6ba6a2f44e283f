' Loads the data for each tab of the assessee's other-information form when the user clicks the
' tab strip. The handler picks a branch from the selected tab index, queries tables filtered on
' intAssesseeNo and the assessment year, and writes the results into Spread sheets, text boxes and
' combo boxes. Some tabs hand the work to other loaders, such as LoadFSITR, LoadScheduleFA,
' LoadDirectorDetails, clsListItem and loadschedule115TD. After filling a sheet, some branches
' call that sheet's Change handler so it runs over the loaded rows. StrSql, intAssesseeNo and
' strAY are shared by every branch, and StrSql is overwritten before each query.
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread

Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every Click of the tab strip, so clicking again reloads the current tab. Sheets
    ''' are never cleared here: data is written from row 0 upward, and any rows past the new data
    ''' keep whatever an earlier load left in them.
    ''' </summary>
    Private Sub TabOthSrc_Click(sender As Object, e As EventArgs) Handles TabOthSrc.Click
        ' The branches depend on tab positions, not tab names. If the tab pages are reordered, the
        ' wrong loader runs for a tab.
        Select Case TabOthSrc.SelectedIndex
            Case 0
                ' The first tab is filled entirely by LoadFSITR.
                Call LoadFSITR()
            Case 1
                ' Assessment years are compared as "YYYY-YY" strings, which sort in year
                ' order: "2020-21" >= "2019-20" is True and "2018-19" is False. This tab reads
                ' BriteRexMain.strAY, while the other tabs read strAY.
                If BriteRexMain.strAY >= "2019-20" Then
                    ' From 2019-20 on, the Schedule FA sheet is relabelled, two headers are
                    ' renamed and columns 10 to 12 are hidden before LoadScheduleFA fills it.
                    ' There is no Else branch, so once the columns are hidden they stay hidden
                    ' while the form is open, even if the year later changes.
                    lblFA.Text = "A. Details of Foreign Depository Accounts held (including any beneficial interest) at any time during the relevant accounting period "

                    sprFA_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Closing balance"
                    sprFA_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Gross interest paid/credited to the account during the period "
                    sprFA_Sheet1.Columns(10).Visible = False
                    sprFA_Sheet1.Columns(11).Visible = False
                    sprFA_Sheet1.Columns(12).Visible = False

                End If
                Call LoadScheduleFA()

                ' Every Schedule FA sheet is sized from TabPage2, leaving a 50-pixel margin so it
                ' fits inside the page.
                sprFA.Width = Me.TabPage2.Width - 50
                sprFB.Width = Me.TabPage2.Width - 50
                sprFC.Width = Me.TabPage2.Width - 50
                sprFD.Width = Me.TabPage2.Width - 50
                sprFE.Width = Me.TabPage2.Width - 50
                sprFF.Width = Me.TabPage2.Width - 50
                sprFG.Width = Me.TabPage2.Width - 50
                sprFAA2.Width = Me.TabPage2.Width - 50
                sprFAA3.Width = Me.TabPage2.Width - 50
                sprFAA4.Width = Me.TabPage2.Width - 50
            Case 2 'Schedule AL
                ' Each ScheduleAL row holds one Discription/AmountCost pair, and the description
                ' picks the target cell. Rows with a description not listed below are ignored. Val
                ' reads the leading number and gives 0 for text that doesn't start with a number:
                ' "1500.50" becomes 1500.5 and "" becomes 0.
                StrSql = "select * from ScheduleAL where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dt2 As DataTable = GetTable(StrSql)
                ' From 2017-18 on, amounts go to the sprSchAL17 layout and "Liability2017" goes to
                ' a text box. Earlier years use the sprSchAL layout, which has Land, Building and
                ' a liability row.
                If strAY >= "2017-18" Then
                    ' The Int16 counter means a table with more than 32767 rows raises an overflow
                    ' when the loop starts.
                    For Ctr As Int16 = 0 To dt2.Rows.Count - 1
                        Select Case dt2.Rows(Ctr)("Discription").ToString
                            Case "Jewellery"
                                sprSchAL17_Sheet1.Cells(1, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Archeological Collection"
                                sprSchAL17_Sheet1.Cells(2, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Vehicle Yacht"
                                sprSchAL17_Sheet1.Cells(3, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Deposit In Bank"
                                sprSchAL17_Sheet1.Cells(5, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Share and Securities"
                                sprSchAL17_Sheet1.Cells(6, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Insurance Policies"
                                sprSchAL17_Sheet1.Cells(7, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Loan And Advance"
                                sprSchAL17_Sheet1.Cells(8, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Cash In Hand"
                                sprSchAL17_Sheet1.Cells(9, 1).Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Liability2017"
                                txtLiability17.Text = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                        End Select
                    Next
                Else
                    ' In the older layout, this loop fills rows 2, 3, 6 to 13 and 15. Rows 4, 5
                    ' and 14 are never written here.
                    For Ctr As Int16 = 0 To dt2.Rows.Count - 1
                        Select Case dt2.Rows(Ctr)("Discription").ToString
                            Case "Land"
                                ' This branch sets cell Value, so the number is stored as a
                                ' number. The 2017-18 branch above sets Text instead.
                                sprSchAL_Sheet1.Cells(2, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Building"
                                sprSchAL_Sheet1.Cells(3, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Jewellery"
                                sprSchAL_Sheet1.Cells(11, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Archeological Collection"
                                sprSchAL_Sheet1.Cells(12, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)

                            Case "Deposit In Bank"
                                sprSchAL_Sheet1.Cells(6, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Share and Securities"
                                sprSchAL_Sheet1.Cells(7, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Insurance Policies"
                                sprSchAL_Sheet1.Cells(8, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Loan And Advance"
                                sprSchAL_Sheet1.Cells(9, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Cash In Hand"
                                sprSchAL_Sheet1.Cells(10, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Vehicle Yacht"
                                sprSchAL_Sheet1.Cells(13, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                            Case "Liability In Relation"
                                sprSchAL_Sheet1.Cells(15, 1).Value = Val(dt2.Rows(Ctr)("AmountCost").ToString)
                        End Select
                    Next
                End If

                ' The immovable-asset and AOP lists are loaded by clsListItem, which takes the
                ' target sheet and the ready-made query. Both queries use the same assessee and
                ' year filter as Schedule AL.
                Dim ObjAL As New clsListItem
                StrSql = "select * from SchALImmovable where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Call ObjAL.LoadScheduleAL(sprImmovableAsset_Sheet1, StrSql)

                StrSql = "select * from SchALAOP where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Call ObjAL.LoadSchALAOP(sprAOPDetails_Sheet1, StrSql)
                sprImmovableAsset.Width = Me.TabPage4.Width - 50
                sprAOPDetails.Width = Me.TabPage4.Width - 50

            Case 3 'PTI and ICDS
                ' The sheet width is set before loading so it matches the tab page, with the same
                ' 50-pixel margin as the other tabs.
                sprPTI.Width = Me.TabPage5.Width - 50
                StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim dt As DataTable = GetTable(StrSql)
                For ctr As Int16 = 0 To dt.Rows.Count - 1
                    ' The sheet grows once the counter reaches its last existing row, so a blank
                    ' row always follows the data. For example, with RowCount 3 and 3 data rows,
                    ' counter 2 meets 2 >= 2 and RowCount becomes 4. Rows 0 to 2 get data and row
                    ' 3 stays blank.
                    If ctr >= sprPTI_Sheet1.RowCount - 1 Then
                        sprPTI_Sheet1.RowCount = sprPTI_Sheet1.RowCount + 1
                    End If
                    sprPTI_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr)("InvstmntCvrdUs115UA115UB").ToString
                    sprPTI_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr)("BusinessName").ToString
                    sprPTI_Sheet1.Cells(ctr, 2).Text = dt.Rows(ctr)("BusinessPAN").ToString
                    sprPTI_Sheet1.Cells(ctr, 3).Text = dt.Rows(ctr)("IncomeHead").ToString
                    sprPTI_Sheet1.Cells(ctr, 4).Text = dt.Rows(ctr)("SecCode").ToString
                    sprPTI_Sheet1.Cells(ctr, 5).Text = dt.Rows(ctr)("IncomeAmt").ToString
                    sprPTI_Sheet1.Cells(ctr, 6).Text = dt.Rows(ctr)("IncInvestFnd").ToString
                    sprPTI_Sheet1.Cells(ctr, 7).Text = dt.Rows(ctr)("NetIncomeLoss").ToString
                    sprPTI_Sheet1.Cells(ctr, 8).Text = dt.Rows(ctr)("TDSAmt").ToString
                Next
                ' Calling the Change handler with Nothing for both arguments runs its logic once
                ' over the freshly loaded rows, as if the user had edited the sheet.
                Call sprPTI_Change(Nothing, Nothing)


                StrSql = "select * from Schedule5A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                ' The same dt variable is reused for Schedule5A. The empty DataTable created first
                ' is replaced at once by GetTable's result.
                dt = New DataTable
                dt = GetTable(StrSql)
                For ctr As Integer = 0 To dt.Rows.Count - 1
                    ' This sheet grows only when the counter equals the row count, so no blank row
                    ' is left. For example, RowCount 2 with 3 data rows ends with exactly 3 rows.
                    ' This differs from the PTI and ICDS sheets.
                    If sprPortuguese_Sheet1.Rows.Count <= ctr Then
                        sprPortuguese_Sheet1.RowCount = sprPortuguese_Sheet1.RowCount + 1
                    End If
                    sprPortuguese_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr)("IncomeHead").ToString
                    sprPortuguese_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr)("IncomeReceived").ToString
                    sprPortuguese_Sheet1.Cells(ctr, 2).Text = dt.Rows(ctr)("Amtapportioned").ToString
                    sprPortuguese_Sheet1.Cells(ctr, 3).Text = dt.Rows(ctr)("AmtTDS").ToString
                    sprPortuguese_Sheet1.Cells(ctr, 4).Text = dt.Rows(ctr)("TDSapportioned").ToString

                Next

                StrSql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dt = New DataTable
                dt = GetTable(StrSql)
                For ctr As Int16 = 0 To dt.Rows.Count - 1
                    ' The ICDS sheet uses the same rule as PTI, keeping one blank row after the
                    ' last loaded row.
                    If ctr >= sprSchICDS_Sheet1.RowCount - 1 Then
                        sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1
                    End If
                    sprSchICDS_Sheet1.Cells(ctr, 0).Text = dt.Rows(ctr)("ICDSDesc").ToString
                    sprSchICDS_Sheet1.Cells(ctr, 1).Text = dt.Rows(ctr)("ICDSAmount").ToString
                Next
                ' Only the ICDS table is disposed here. The earlier tables were held in the same
                ' variable and were replaced, not disposed.
                dt.Dispose()
                Call sprSchICDS_Change(Nothing, Nothing)
            Case 4 'Company Related Information
                sprUnlisted.Width = Me.TabPage6.Width - 50
                ' This builds the company list for the director and unlisted-share sheets. Each
                ' item reads "Name | PAN | status" and includes only assessees whose status is one
                ' of the three company types.
                Dim db As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                StrSql = "Select AssesseeName,PAN,status from AssesseeInfo where status in ('Private Company','Public Company','Foreign Company') order by AssesseeName"
                Dim dt As DataTable = GetTable(StrSql)
                ' The array is sized from the row count. With no company rows, the bound is -1 and
                ' the array is empty, so the combo gets no items.
                Dim list(dt.Rows.Count - 1) As String
                Dim dsSearch As DataTable
                For Ctr As Int16 = 0 To dt.Rows.Count - 1
                    list(Ctr) = dt.Rows(Ctr)("AssesseeName").ToString & " | " & dt.Rows(Ctr)("PAN").ToString & " | " & dt.Rows(Ctr)("status").ToString
                Next
                db.Items = list
                db.ListOffset = 0
                db.ListWidth = 0

                db.MaxDrop = 10
                ' Editable lets the user type a value that isn't in the list. The same cell-type
                ' object is given to column 0 of both sheets, so both share one item list.
                db.Editable = True
                sprDirector_Sheet1.Columns(0).CellType = db
                sprUnlisted_Sheet1.Columns(0).CellType = db
                ' Director details are loaded after the combo cell type is set, so the loaded
                ' values land in combo cells.
                LoadDirectorDetails(intAssesseeNo, strAY)


                ' This lists every assessee that has director records for the current assessment
                ' year, whatever its assessee number. The combo is bound only when there is at
                ' least one row, and SelectedIndex -1 leaves nothing selected. With no rows, the
                ' combo keeps any binding from an earlier click.
                StrSql = "select AssesseeNo,AssesseeName from AssesseeInfo where AssesseeNo in ( select AssesseeNo from Ass_Company_Dir where AY='" & strAY & "')"
                dsSearch = GetTable(StrSql)
                If dsSearch.Rows.Count > 0 Then
                    cboAnotherAssessee.DataSource = dsSearch
                    cboAnotherAssessee.DisplayMember = dsSearch.Columns(1).ColumnName
                    cboAnotherAssessee.ValueMember = dsSearch.Columns(0).ColumnName
                    cboAnotherAssessee.SelectedIndex = -1
                End If
                dsSearch.Dispose()
            Case 5 'Income and Add tax Details Pay
                ' blnIsMySql picks the data provider. Both branches run the same query and fill
                ' the same seven text boxes from the first row only. If no row exists, the boxes
                ' keep their current text.
                If blnIsMySql = False Then
                    StrSql = "Select * from ScheduleTSPADtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
                    Dim odrBuilding As SqlClient.SqlDataReader = GetReader(StrSql)
                    If odrBuilding.HasRows = True Then
                        odrBuilding.Read()
                        txtAmtPrimaryAdjUs92CE_2A.Text = Val(odrBuilding("AmtPrimaryAdjUs92CE_2A").ToString)
                        txtAdditionalIncTax18PercAbove.Text = Val(odrBuilding("AdditionalIncTax18PercAbove").ToString)
                        txtSurcharge12Perc.Text = Val(odrBuilding("Surcharge12Perc").ToString)
                        txtHealthEducationCess.Text = Val(odrBuilding("HealthEducationCess").ToString)
                        txtTotalAdditionalTax.Text = Val(odrBuilding("TotalAdditionalTax").ToString)
                        txtTaxesPaid.Text = Val(odrBuilding("TaxesPaid").ToString)
                        txtNetTaxPayable.Text = Val(odrBuilding("NetTaxPayable").ToString)

                    End If
                    ' The reader is closed whether or not a row was found, so the next query does
                    ' not meet an open reader.
                    odrBuilding.Close()
                Else
                    StrSql = "Select * from ScheduleTSPADtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
                    Dim odrBuilding As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)
                    If odrBuilding.HasRows = True Then
                        odrBuilding.Read()
                        txtAmtPrimaryAdjUs92CE_2A.Text = Val(odrBuilding("AmtPrimaryAdjUs92CE_2A").ToString)
                        txtAdditionalIncTax18PercAbove.Text = Val(odrBuilding("AdditionalIncTax18PercAbove").ToString)
                        txtSurcharge12Perc.Text = Val(odrBuilding("Surcharge12Perc").ToString)
                        txtHealthEducationCess.Text = Val(odrBuilding("HealthEducationCess").ToString)
                        txtTotalAdditionalTax.Text = Val(odrBuilding("TotalAdditionalTax").ToString)
                        txtTaxesPaid.Text = Val(odrBuilding("TaxesPaid").ToString)
                        txtNetTaxPayable.Text = Val(odrBuilding("NetTaxPayable").ToString)
                    End If
                    odrBuilding.Close()
                End If


                StrSql = "select * from ScheduleTSPA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
                Dim dt As DataTable = GetTable(StrSql)
                For Ctr As Integer = 0 To dt.Rows.Count - 1
                    ' The payment sheet keeps one blank row after the loaded rows, by the same
                    ' rule as the PTI sheet. The amount goes into Value, while the other columns
                    ' are set as Text.
                    If Ctr >= sprTPSAPaymentDetails_Sheet1.RowCount - 1 Then
                        sprTPSAPaymentDetails_Sheet1.RowCount = sprTPSAPaymentDetails_Sheet1.RowCount + 1
                    End If
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 0).Text = dt.Rows(Ctr)("BankName").ToString
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 1).Text = dt.Rows(Ctr)("BranchName").ToString
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 2).Text = dt.Rows(Ctr)("BSRCode").ToString
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 3).Text = dt.Rows(Ctr)("DepositDate").ToString
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 4).Text = dt.Rows(Ctr)("ChallanSrNo").ToString
                    sprTPSAPaymentDetails_Sheet1.Cells(Ctr, 5).Value = dt.Rows(Ctr)("Amount").ToString
                Next
                dt.Dispose()
            Case 6
                ' ITRGenInfo stores key/value rows: DescDtls names the field and DescValue holds
                ' its text. Keys not listed below are ignored. Both "cboStartUpDPIITFlag" and
                ' "StartUpDPIITFlag" fill the same combo, so whichever row comes later wins.
                ' "RecognizedasMSME" fills cboMSMEFlag.
                StrSql = "select * from ITRGenInfo where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim dt As DataTable = GetTable(StrSql)
                For ctr As Int16 = 0 To dt.Rows.Count - 1

                    Select Case dt.Rows(ctr)("DescDtls").ToString
                        Case "ForeignExchangeFlag"
                            cboForeignExchangeFlag.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "NRIPE"
                            cboNRIPE.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "cboStartUpDPIITFlag"
                            cboStartUpDPIITFlag.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "Sec115UB"
                            cboSec115UB.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "StartUpDPIITFlag"
                            cboStartUpDPIITFlag.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "BusinessTrustFlag"
                            cboBusinessTrustFlag.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "RecgnNumAllottedByDPIIT"
                            txtRecgnNumAllottedByDPIIT.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "InterMinisterialCertFlag"
                            cboInterMinisterialCertFlag.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "CertificationNumber"
                            txtCertificationNumber.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustShareFlg"
                            cboPvtDiscTrustShareFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustBusIncFlg"
                            cboPvtDiscTrustBusIncFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustWillFlg"
                            cboPvtDiscTrustWillFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustBasicFlg"
                            cboPvtDiscTrustBasicFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustReceivableFlg"
                            cboPvtDiscTrustReceivableFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustRelativesFlg"
                            cboPvtDiscTrustRelativesFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "PvtDiscTrustBusProfFlg"
                            cboPvtDiscTrustBusProfFlg.Text = dt.Rows(ctr)("DescValue").ToString
                        Case "RecognizedasMSME"
                            cboMSMEFlag.Text = dt.Rows(ctr)("DescValue").ToString

                        Case "MSMERegistrationNo"
                            txtMSMERegistrationNo.Text = dt.Rows(ctr)("DescValue").ToString
                    End Select
                Next
                dt.Dispose()

            Case 7 'Section 115TD
                ' The Section 115TD tab is filled entirely by loadschedule115TD.
                Call loadschedule115TD()
        End Select
    End Sub

End Class
