' Loads saved business, firm and partner data for the current assessee and assessment year into
' the business form's spreadsheets, check boxes and text boxes. LoadBusinessDetails fills the
' business list, then loads the first business's details and, depending on year and status, the
' yes/no answers and trust income. LoadNonProfessionalFirmDetails fills the firm salary/interest
' row, collects partnership dates from business 1, and calls LoadPartnersDetails, which fills the
' partner grid and totals it. Every query is filtered by the shared intAssesseeNo and strAY, and
' the connection used depends on blnIsMySql.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    Private Sub LoadNonProfessionalFirmDetails()
        Dim DsNonProfFirm As DataTable = New DataTable
        Dim drNonProfFirm As DataRow
        Dim i As Integer = 0
        ' Fetches the firm's salary/interest rows for this assessee and year; the loop below only
        ' uses the first row returned.
        StrSql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        DsNonProfFirm.Clear()
        DsNonProfFirm = GetTable(StrSql)
        ' Reads table row 0 into sheet row 0 and then leaves at Exit For, so extra rows are
        ' ignored. An empty result leaves the sheet and both check boxes as they were.
        For i = 0 To DsNonProfFirm.Rows.Count - 1
            drNonProfFirm = DsNonProfFirm.Rows(0)
            ' The flag columns are compared as text, so only a stored value rendering as "True"
            ' ticks the box and anything else, DBNull included, clears it.
            If drNonProfFirm("MultiBuss").ToString = "True" Then
                chkFirmMultiBuss.Checked = True
            Else
                chkFirmMultiBuss.Checked = False
            End If
            If drNonProfFirm("EditBookProfit").ToString = "True" Then
                ChkEditBookProfit.Checked = True
            Else
                ChkEditBookProfit.Checked = False
            End If
            sprFirmSalInt_Sheet1.Cells(i, 0).Text = drNonProfFirm("BussinessName").ToString
            ' A null or zero amount shows as a blank cell rather than 0, and the same rule applies
            ' to the four columns that follow.
            sprFirmSalInt_Sheet1.Cells(i, 1).Value = If(IsDBNull(drNonProfFirm("InterestToPartners")) = True, "", If(drNonProfFirm("InterestToPartners") = 0, "", drNonProfFirm("InterestToPartners")))
            sprFirmSalInt_Sheet1.Cells(i, 2).Value = If(IsDBNull(drNonProfFirm("InterestDisallowable")) = True, "", If(drNonProfFirm("InterestDisallowable") = 0, "", drNonProfFirm("InterestDisallowable")))
            sprFirmSalInt_Sheet1.Cells(i, 3).Value = If(IsDBNull(drNonProfFirm("SalaryToPartners")) = True, "", If(drNonProfFirm("SalaryToPartners") = 0, "", drNonProfFirm("SalaryToPartners")))
            sprFirmSalInt_Sheet1.Cells(i, 4).Value = If(IsDBNull(drNonProfFirm("BookProfit")) = True, "", If(drNonProfFirm("BookProfit") = 0, "", drNonProfFirm("BookProfit")))
            sprFirmSalInt_Sheet1.Cells(i, 5).Value = If(IsDBNull(drNonProfFirm("SalaryAllowable")) = True, "", If(drNonProfFirm("SalaryAllowable") = 0, "", drNonProfFirm("SalaryAllowable")))
            Exit For
        Next
        DsNonProfFirm.Clear()

        ' Shows the partner group box at a fixed position and size and brings it to the front so
        ' it covers the controls under it.
        btnSavePartner.Visible = True
        grbPartnerDetails.Location = New Point(4, 310)
        grbPartnerDetails.Size = New Point(1001, 280)

        grbPartnerDetails.Visible = True
        grbPartnerDetails.BringToFront()
        intBtnLocation = 137
        ' Both branches run the same query and differ only in the provider and connection, chosen
        ' by blnIsMySql.
        If blnIsMySql = False Then
            ' Gets the distinct partnership dates stored for business 1, leaving out rows whose
            ' date is the literal text 'NULL'.
            StrSql = "SELECT distinct PartenershipDate FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = 1 and PartenershipDate<>'NULL'"
            OpenConnection()
            Dim cmd As SqlCommand = New SqlCommand(StrSql, cnTPIT)
            Dim objreader As SqlDataReader
            objreader = cmd.ExecuteReader
            ' The date list is only made visible when at least one date exists; otherwise it keeps
            ' its current visibility.
            If objreader.HasRows Then
                While objreader.Read()
                    cboCreateTable.Items.Add(objreader("PartenershipDate").ToString)
                End While
                cboCreateTable.Visible = True
            End If
            objreader.Close()
        Else
            StrSql = "SELECT distinct PartenershipDate FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = 1 and PartenershipDate<>'NULL'"
            OpenConnection()
            Dim cmdmysql As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
            Dim objreader As MySqlDataReader
            objreader = cmdmysql.ExecuteReader
            If objreader.HasRows Then
                While objreader.Read()
                    cboCreateTable.Items.Add(objreader("PartenershipDate").ToString)
                End While
                cboCreateTable.Visible = True
            End If
            objreader.Close()
        End If
        ' Loads the partners of business 1 for whatever date the combo currently shows.
        ' LoadPartnersDetails filters on the combo's text itself, not on this argument.
        LoadPartnersDetails(1, cboCreateTable.Text)

        ' Sizes the group box from Panel1 and the grid from the group box, keeping a 50-pixel
        ' margin at each level.
        grbPartnerDetails.Width = Panel1.Width - 50
        sprPartnersDetails.Width = grbPartnerDetails.Width - 50
    End Sub
    Private Sub LoadPartnersDetails(BussNo As Integer, PartnerDate As String)
        ' Filters on cboCreateTable.Text with single quotes doubled so a quote in the date text
        ' stays inside the SQL literal. Rows come back ordered by SrNo.
        StrSql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussNo.ToString & " AND PartenershipDate = '" & cboCreateTable.Text.Replace("'", "''") & "' order by SrNo"
        Dim dtPartnerDtls As DataTable = GetTable(StrSql)
        ' Setting the row count to 0 and then to 5 wipes the previous partner's cells and leaves
        ' five blank rows as the minimum grid.
        sprPartnersDetails_Sheet1.RowCount = 0
        sprPartnersDetails_Sheet1.RowCount = 5

        ' The index i counts every fetched row, including skipped ones with a blank name, so sheet
        ' row i always matches table row i.
        For i As Integer = 0 To dtPartnerDtls.Rows.Count - 1
            If dtPartnerDtls.Rows(i)("PartnerName").ToString = "" Then
                Continue For
            End If

            ' Adds one sheet row whenever the index passes the current count. For example, seven
            ' partners grow the grid from 5 to 7 rows.
            If i >= sprPartnersDetails_Sheet1.RowCount Then
                sprPartnersDetails_Sheet1.RowCount += 1
            End If

            ' A row is only shown when its SrNo equals its 0-based position in the result. With
            ' SrNo values 0,1,3 the third row (i=2) is left blank.
            If dtPartnerDtls.Rows(i)("SrNo") = i Then
                sprPartnersDetails_Sheet1.Cells(i, 0).Text = dtPartnerDtls.Rows(i)("PartnerName").ToString
                sprPartnersDetails_Sheet1.Cells(i, 0).Tag = dtPartnerDtls.Rows(i)("PartnerID").ToString
                sprPartnersDetails_Sheet1.Cells(i, 1).Text = dtPartnerDtls.Rows(i)("PartnerPAN").ToString
                sprPartnersDetails_Sheet1.Cells(i, 2).Value = dtPartnerDtls.Rows(i)("ProfitRatio").ToString
                sprPartnersDetails_Sheet1.Cells(i, 3).Value = dtPartnerDtls.Rows(i)("ProfitShare").ToString
                sprPartnersDetails_Sheet1.Cells(i, 4).Value = dtPartnerDtls.Rows(i)("SalRatio").ToString
                sprPartnersDetails_Sheet1.Cells(i, 5).Value = dtPartnerDtls.Rows(i)("SalaryPaid").ToString
                sprPartnersDetails_Sheet1.Cells(i, 6).Value = dtPartnerDtls.Rows(i)("PartnerSal").ToString
                sprPartnersDetails_Sheet1.Cells(i, 7).Value = dtPartnerDtls.Rows(i)("PartnerInt").ToString
                sprPartnersDetails_Sheet1.Cells(i, 8).Value = dtPartnerDtls.Rows(i)("CapitalBalance").ToString
                sprPartnersDetails_Sheet1.Cells(i, 9).Text = dtPartnerDtls.Rows(i)("CapitalIntRate").ToString
                sprPartnersDetails_Sheet1.Cells(i, 10).Text = dtPartnerDtls.Rows(i)("PartnerAddress").ToString
                sprPartnersDetails_Sheet1.Cells(i, 11).Text = dtPartnerDtls.Rows(i)("PartnerCity").ToString
                sprPartnersDetails_Sheet1.Cells(i, 12).Text = dtPartnerDtls.Rows(i)("PartnerState").ToString
                sprPartnersDetails_Sheet1.Cells(i, 13).Text = dtPartnerDtls.Rows(i)("PartnerPIN").ToString
                sprPartnersDetails_Sheet1.Cells(i, 14).Text = dtPartnerDtls.Rows(i)("PartnerPANstatus").ToString
                sprPartnersDetails_Sheet1.Cells(i, 15).Text = dtPartnerDtls.Rows(i)("LLPINo").ToString
                sprPartnersDetails_Sheet1.Cells(i, 16).Text = dtPartnerDtls.Rows(i)("Admitted").ToString
                sprPartnersDetails_Sheet1.Cells(i, 17).Text = dtPartnerDtls.Rows(i)("DateofAdmission").ToString
                sprPartnersDetails_Sheet1.Cells(i, 18).Text = dtPartnerDtls.Rows(i)("AadharNo").ToString
                sprPartnersDetails_Sheet1.Cells(i, 19).Text = dtPartnerDtls.Rows(i)("CountryName").ToString
                sprPartnersDetails_Sheet1.Cells(i, 20).Text = dtPartnerDtls.Rows(i)("ZipCode").ToString
                ' Both check boxes are set from each displayed row in turn, so the last displayed
                ' partner decides their final state. CBool throws if AutoCalcFlag text is not a
                ' Boolean.
                If CBool(dtPartnerDtls.Rows(i)("AutoCalcFlag").ToString) = True Then
                    chkAutoCalcPartnerDetail.Checked = True
                Else
                    chkAutoCalcPartnerDetail.Checked = False
                End If
                chkRetiredPartner.Checked = IIf(dtPartnerDtls.Rows(i)("ExcludeRetiredPartner").ToString = "True", True, False)
            End If
        Next

        ' Clears the total boxes before summing, because each addition below builds on the box's
        ' current text.
        txtProfitRatio.Text = ""
        txtProfit.Text = ""
        txtSalaryRatio.Text = ""
        txtSalaryAllowable.Text = ""
        txtInterest.Text = ""
        txtCapitalBalance.Text = ""

        ' Sums the grid columns into the total boxes, with Val treating blank cells as 0. Ratios
        ' are stored as fractions and shown as percentages: ratios 0.25 and 0.75 give a profit
        ' ratio total of 100.
        For j As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
            txtProfitRatio.Text = Val(txtProfitRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 2).Value) * 100)
            txtProfit.Text = Val(txtProfit.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 3).Value))
            txtSalaryRatio.Text = Val(txtSalaryRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 4).Value) * 100)
            txtSalaryAllowable.Text = Val(txtSalaryAllowable.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 6).Value))
            txtInterest.Text = Val(txtInterest.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 7).Value))
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + (Val(sprPartnersDetails_Sheet1.Cells(j, 8).Value))
        Next

        ' When retired partners are excluded, the totals are rebuilt from scratch using only rows
        ' whose status text in column 16 does not start with "Retired". Salary paid is totalled
        ' only on this path.
        If chkRetiredPartner.Checked = True Then
            txtProfitRatio.Text = ""
            txtProfit.Text = ""
            txtSalaryRatio.Text = ""
            txtSalaryAllowable.Text = ""
            txtInterest.Text = ""
            txtCapitalBalance.Text = ""
            txtSalaryPaid.Text = ""

            For k As Integer = 0 To sprPartnersDetails_Sheet1.NonEmptyRowCount - 1
                If sprPartnersDetails_Sheet1.Cells(k, 16).Text.StartsWith("Retired") = False Then
                    txtProfitRatio.Text = Val(txtProfitRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 2).Value) * 100)
                    txtProfit.Text = Val(txtProfit.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 3).Value))
                    txtSalaryRatio.Text = Val(txtSalaryRatio.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 4).Value) * 100)
                    txtSalaryPaid.Text = Val(txtSalaryPaid.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 5).Value))
                    txtSalaryAllowable.Text = Val(txtSalaryAllowable.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 6).Value))
                    txtInterest.Text = Val(txtInterest.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 7).Value))
                    txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + (Val(sprPartnersDetails_Sheet1.Cells(k, 8).Value))
                End If
            Next
        End If

    End Sub

    Private Sub LoadBusinessDetails()
        ' Fetches every business row for the assessee and year, ordered by SrNo, to fill one sheet
        ' row per business.
        StrSql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' order by SrNo"
        Dim DsBusinessDetails As DataTable = GetTable(StrSql)
        If DsBusinessDetails.Rows.Count > 0 Then
            ' blnLoadFromSave stays True while the rows are written and is reset straight after
            ' the loop.
            blnLoadFromSave = True
            For j As Integer = 0 To DsBusinessDetails.Rows.Count - 1
                If j >= sprBusiness_Sheet1.RowCount Then
                    sprBusiness_Sheet1.RowCount += 1
                End If
                ' Business rows are matched on a 1-based SrNo, so the row at index j is only
                ' loaded when its SrNo is j+1.
                If DsBusinessDetails.Rows(j)("SrNo") = j + 1 Then
                    sprBusiness_Sheet1.Cells(j, 0).Text = DsBusinessDetails.Rows(j)("BusinessName").ToString
                    sprBusiness_Sheet1.Cells(j, 1).Text = DsBusinessDetails.Rows(j)("BusOrProfNature").ToString
                    sprBusiness_Sheet1.Cells(j, 1).Tag = DsBusinessDetails.Rows(j)("BussProfeCode").ToString
                    sprBusiness_Sheet1.Cells(j, 2).Text = DsBusinessDetails.Rows(j)("BookOfAccount").ToString
                    ' Audited books get their section list from FillAuditedSecList. Any other
                    ' choice gets a combo list chosen by year.
                    If sprBusiness_Sheet1.Cells(j, 2).Text = "Audited" Then
                        FillAuditedSecList(j)
                    Else
                        Dim AuditCodeType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
                        'AuditSec
                        AuditCodeType.ListWidth = 0
                        ' Years are compared as "YYYY-YY" strings, which sort in year order
                        ' because the width is fixed. For example "2018-19" fails the first test,
                        ' passes the second and gets the three-item list.
                        If strAY >= "2019-20" Then
                            Dim AuditCode() As String = {"44AD", "44ADA", "Business not u/s 44AD", "Profession not u/s 44ADA"}
                            AuditCodeType.Items = AuditCode
                        ElseIf strAY >= "2017-18" Then
                            Dim AuditCode() As String = {"44AD", "44ADA", "NA"}
                            AuditCodeType.Items = AuditCode
                        Else
                            Dim AuditCode() As String = {"44AD", "NA"}
                            AuditCodeType.Items = AuditCode
                        End If
                        sprBusiness_Sheet1.Cells(j, 3).CellType = AuditCodeType
                    End If
                    ' A stored audit section wins. Failing that, the section is taken from the
                    ' start of the Business text, and any text beginning with "44AD" sets "44AD".
                    If DsBusinessDetails.Rows(j)("AuditSection").ToString <> "" Then
                        sprBusiness_Sheet1.Cells(j, 3).Text = DsBusinessDetails.Rows(j)("AuditSection").ToString
                    Else
                        If DsBusinessDetails.Rows(j)("Business").ToString.StartsWith("44AD") Then
                            sprBusiness_Sheet1.Cells(j, 3).Text = "44AD"
                        ElseIf DsBusinessDetails.Rows(j)("Business").ToString.StartsWith("44ADA") Then
                            sprBusiness_Sheet1.Cells(j, 3).Text = "44ADA"
                        End If
                    End If

                    ' Val turns a blank or non-numeric profit into 0 before it is shown.
                    sprBusiness_Sheet1.Cells(j, 4).Text = Val(DsBusinessDetails.Rows(j)("NetProfitLoss").ToString)

                    ' Column 5 becomes a button captioned with the stored Business text, or
                    ' "Details" when that column is null. Clicks on it reach
                    ' sprBusiness_ButtonClicked.
                    Dim BusDetailType As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                    BusDetailType.Text = IIf(IsDBNull(DsBusinessDetails.Rows(j)("Business")) = True, "Details", DsBusinessDetails.Rows(j)("Business").ToString)
                    BusDetailType.ButtonColor = Color.Transparent
                    sprBusiness_Sheet1.Cells(j, 5).CellType = BusDetailType
                    If DsBusinessDetails.Rows(j)("BusinessNature").ToString <> "" Then
                        sprBusiness_Sheet1.Cells(j, 6).Text = DsBusinessDetails.Rows(j)("BusinessNature").ToString
                        sprBusiness_Sheet1.Cells(j, 7).Text = DsBusinessDetails.Rows(j)("BusinessCode").ToString
                        ' Makes column 6 of this row the active cell and sends an Enter keystroke
                        ' to the focused window, so whatever the grid does on Enter runs for that
                        ' cell.
                        sprBusiness_Sheet1.ActiveColumnIndex = 6
                        sprBusiness_Sheet1.ActiveRowIndex = j
                        SendKeys.Send("{Enter}")
                    Else
                        sprBusiness_Sheet1.Cells(j, 6).Text = ""
                        sprBusiness_Sheet1.Cells(j, 7).Text = ""
                    End If
                    sprBusiness_Sheet1.Cells(j, 8).Text = DsBusinessDetails.Rows(j)("BusSubSector").ToString
                    sprBusiness_Sheet1.Cells(j, 9).Text = DsBusinessDetails.Rows(j)("BusSecCode").ToString
                    ' The tax-option boxes are only loaded for companies from 2017-18 onwards. A
                    ' stored "True" is treated as 115BA, alongside the explicit "115BA".
                    If strAY >= "2017-18" And (strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company") Then
                        Dim OptingForTax As String = DsBusinessDetails.Rows(j)("Opting115BA").ToString
                        ' Only the matching box is ticked here and none is cleared, so boxes
                        ' already ticked stay ticked.
                        If OptingForTax = "115BA" Or OptingForTax = "True" Then
                            chk115BA.Checked = True
                        ElseIf OptingForTax = "115BAA" Then
                            chk115BAA.Checked = True
                        ElseIf OptingForTax = "115BAB" Then
                            chk115BAB.Checked = True
                        End If
                        ' IIf returns 1 or 0, which converts to True or False when assigned to
                        ' Checked.
                        chkTotalTurnOver.Checked = IIf(DsBusinessDetails.Rows(j)("TotalTurnOver").ToString = "True", 1, 0)
                        If strAY >= "2024-25" Then
                            chkIsIncludeInPL.Checked = IIf(DsBusinessDetails.Rows(j)("SpeculativeInculdeInPL").ToString = "True", 1, 0)
                        End If
                    End If
                End If
            Next
        End If
        blnLoadFromSave = False
        ' If any business row has data, the first business becomes current (intBussSrNo = 1, sheet
        ' row 0) and its details are loaded.
        If sprBusiness_Sheet1.NonEmptyRowCount <> 0 Then
            sprBusiness_Sheet1.ActiveRowIndex = 0
            intBussSrNo = 1
            LoadBusinessDetailOfSelectedBusiness(0)
        End If
        ' The yes/no answers exist from 2020-21 onwards. Only the first matching row is read, and
        ' the reader is closed on both branches.
        If strAY >= "2020-21" Then
            If blnIsMySql = False Then
                StrSql = "Select * from BussYesNoDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim objreader As SqlDataReader
                objreader = GetReader(StrSql)
                If objreader.HasRows Then
                    objreader.Read()
                    cboDeemedSecApp.Text = objreader("DeemedSecApp").ToString
                    cboExceed1Crore.Text = objreader("Exceed1Crore").ToString
                    cboAgregateReceive.Text = objreader("AgregateReceive").ToString
                    cboAgregateExp.Text = objreader("AgregateExp").ToString
                    cbo115BA.Text = objreader("PreAYYN").ToString
                    cboSection115BAnoAY.Text = objreader("PreAY").ToString
                    txtSection115CurrAYRecNo.Text = objreader("Ackno").ToString
                    mskSection115CurrAYDate.Text = objreader("AckDate").ToString
                End If
                objreader.Close()
            Else
                StrSql = "Select * from BussYesNoDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Dim objreader As MySqlDataReader
                objreader = GetReaderMysql(StrSql)
                If objreader.HasRows Then
                    objreader.Read()
                    cboDeemedSecApp.Text = objreader("DeemedSecApp").ToString
                    cboExceed1Crore.Text = objreader("Exceed1Crore").ToString
                    cboAgregateReceive.Text = objreader("AgregateReceive").ToString
                    cboAgregateExp.Text = objreader("AgregateExp").ToString
                    cbo115BA.Text = objreader("PreAYYN").ToString
                    cboSection115BAnoAY.Text = objreader("PreAY").ToString
                    txtSection115CurrAYRecNo.Text = objreader("Ackno").ToString
                    mskSection115CurrAYDate.Text = objreader("AckDate").ToString
                End If
                objreader.Close()
            End If
        End If

        ' For trust statuses the trust's business income is fetched as one scalar, and Val shows a
        ' missing value as 0.
        If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
            StrSql = "Select TrustBP from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
            txtIncomeTrust.Text = Val(GetSqlvalue(StrSql, Nothing).ToString)
        End If
    End Sub

    ''' <summary>
    ''' Closes frmBussAddLess before handling the clicked cell, then passes the clicked row and
    ''' column to BusinessSpreadChange.
    ''' </summary>
    Private Sub sprBusiness_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusiness.ButtonClicked
        frmBussAddLess.Close()
        BusinessSpreadChange(e.Row, e.Column)

    End Sub
End Class
