' Loads a client's saved audit, accounting and quantity details for the current assessment year
' into the form's combo boxes, text boxes and FarPoint sheets. One routine runs a fixed sequence
' of queries, each filtered by intAssesseeNo and strAY and run through GetTable, and copies the
' returned columns into controls. The shared strsql field holds each query in turn. A DataTable
' variable is reused across several sections. Any runtime error sends control to a single handler
' that logs and reports it and then leaves, so every section after the failing one is skipped.
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills controls in this order: the auditor list, the liability flags and audit fields, the
    ''' other-audit grid, the other-information sheet, the 43B Allowable rows, and then the
    ''' goods-traded, raw-material and finished-product sheets. intAssesseeNo and strAY must be set
    ''' before the call.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        ' A failed query, a missing column or a bad index jumps to Err_Handler. Controls already
        ' filled keep their new values, and the remaining sections do not run.
        On Error GoTo Err_Handler
        Dim Rowcnt As Integer
        ' dtAuditorDetails is reused for the audit, goods, raw-material and finished-product
        ' queries, and each query replaces the previous table.
        Dim dtAuditorDetails, dtMasters As New DataTable
        ' The list is cleared first so that a repeated call does not add the master names a second
        ' time.
        txtAuditorName.Items.Clear()
        ''Auditor Name
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        ' Each master row whose Description is Auditor adds its col17 text as one choice in the
        ' auditor-name list.
        dtMasters = GetTable(strsql)
        For Rowcnt = 0 To dtMasters.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dtMasters.Rows(Rowcnt).Item(0).ToString))
        Next


        ' Single quotes in strAY are doubled so the year can sit inside the SQL string literal.
        ' The assessee number is numeric and is concatenated directly.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dtAuditorDetails = GetTable(strsql)
        If dtAuditorDetails.Rows.Count > 0 Then
            'col59 Liable44AA
            'col60 Lible44AB
            If dtAuditorDetails.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                ' The flag is compared through its string form, so only a value that prints as
                ' True gives Yes. False, DBNull and any other text give No.
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If
            If dtAuditorDetails.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If
            ''col57
            If dtAuditorDetails.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                ' This branch has no Else, so when the flag is not True the combo keeps whatever
                ' text it already had.
                Me.cboAccountant.Text = "Yes"
            End If
            'col58
            Me.mskFurnishingDate.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditFurnishDate")), "", dtAuditorDetails.Rows(0).Item("AuditFurnishDate"))
            'col22
            If Not IsDBNull(dtAuditorDetails.Rows(0).Item("AuditorName")) Then
                ' The saved auditor name is added to the list even when the master list already
                ' holds it, so the name can appear twice. It is then shown as the selected text.
                Trim(txtAuditorName.Items.Add(dtAuditorDetails.Rows(0).Item("AuditorName")))
                txtAuditorName.Text = dtAuditorDetails.Rows(0).Item("AuditorName").ToString
            End If
            'col23
            txtAuditorMembershipNo.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditorMemNo")), "", dtAuditorDetails.Rows(0).Item("AuditorMemNo"))
            'col24
            mskDateofAuditReport1.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditDate")), "", dtAuditorDetails.Rows(0).Item("AuditDate"))
            'col52
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditorFirmName")), "", dtAuditorDetails.Rows(0).Item("AuditorFirmName"))
            'col53
            mskAuditorPAN.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditorPAN")), "", dtAuditorDetails.Rows(0).Item("AuditorPAN"))
            'col54
            mskFurnishingDate.Text = IIf(IsDBNull(dtAuditorDetails.Rows(0).Item("AuditFurnishDate")), "", dtAuditorDetails.Rows(0).Item("AuditFurnishDate"))
        Else
            ' With no saved row, only the two liability combos are reset. The other auditor fields
            ' keep their earlier contents.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"

        dtAuditorDetails = New DataTable
        ' Every OtherAuditDetail record becomes one grid row, with the audit section in column 0
        ' and the date in column 1.
        dtAuditorDetails = GetTable(strsql)
        If dtAuditorDetails.Rows.Count > 0 Then
            'col56
            For Rowcnt = 0 To dtAuditorDetails.Rows.Count - 1
                ' The sheet grows by one row as soon as the index reaches its last row, so one
                ' blank row always trails the data. For example, with RowCount 3, record 2 makes
                ' RowCount 4, and row 3 stays empty.
                If Rowcnt >= sprAuditSec_Sheet1.RowCount - 1 Then
                    sprAuditSec_Sheet1.RowCount += 1
                End If
                ' The Yes is set on each pass, but one record is enough to mark it. An empty
                ' result sets No below.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(Rowcnt, 0).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("AuditSection")), "", dtAuditorDetails.Rows(Rowcnt).Item("AuditSection"))
                sprAuditSec_Sheet1.Cells(Rowcnt, 1).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("AuditDate")), "", dtAuditorDetails.Rows(Rowcnt).Item("AuditDate"))
            Next
        Else
            ' No is written only when the query returns no rows. The grid itself is not cleared
            ' here.
            cbo92E.Text = "No"
        End If

        ' strUOM is shared by the three stock loops and is assigned only when a unit is present.
        Dim dtBusinessOtherInfoDetails As New DataTable
        Dim strUOM As String
        ' The BussOtherInfo query runs again here, this time to fill the other-information sheet.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dtBusinessOtherInfoDetails = GetTable(strsql)
        ' This sheet uses fixed row positions in column 4. Rows 0 to 13 hold the
        ' accounting-method, stock-valuation and receipt items, with rows 3 and 8 left untouched.
        ' Rows 85 to 88 hold the tax amounts, and row 92 holds prior-period income.
        If dtBusinessOtherInfoDetails.Rows.Count > 0 Then
            'col42
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("MethodOfAccounting")), "", dtBusinessOtherInfoDetails.Rows(0).Item("MethodOfAccounting"))
            'col43
            If dtBusinessOtherInfoDetails.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "True" Then
                ' The Yes/No rule for this cell is the same as for the liability combos: only a
                ' value that prints as True gives Yes.
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            'col44
            sprOI_Sheet1.Cells(2, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("EffectOnPLFromAccountingStandard")), "", dtBusinessOtherInfoDetails.Rows(0).Item("EffectOnPLFromAccountingStandard"))

            'col48
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("RawMaterial")), "", dtBusinessOtherInfoDetails.Rows(0).Item("RawMaterial"))
            'col47
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("FinishedGoods")), "", dtBusinessOtherInfoDetails.Rows(0).Item("FinishedGoods"))
            'col49
            If dtBusinessOtherInfoDetails.Rows(0).Item("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(6, 4).Text = "No"
            End If
            'col50
            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("EffectOnPLFromValuation")), "", dtBusinessOtherInfoDetails.Rows(0).Item("EffectOnPLFromValuation"))

            'col18
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("AmtSec28")), "", dtBusinessOtherInfoDetails.Rows(0).Item("AmtSec28"))

            ' Rows 10 to 13 take the credit, escalation, other-item and capital-receipt amounts in
            ' that order. A DBNull value becomes an empty cell.
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("Credits")), "", dtBusinessOtherInfoDetails.Rows(0).Item("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("EscalationClaims")), "", dtBusinessOtherInfoDetails.Rows(0).Item("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("OtherItem")), "", dtBusinessOtherInfoDetails.Rows(0).Item("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("CapitalReceipt")), "", dtBusinessOtherInfoDetails.Rows(0).Item("CapitalReceipt"))


            ' The four tax amounts go to consecutive rows 85 to 88.
            sprOI_Sheet1.Cells(85, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("ExciseDuty")), "", dtBusinessOtherInfoDetails.Rows(0).Item("ExciseDuty"))
            sprOI_Sheet1.Cells(86, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("ServiceTax")), "", dtBusinessOtherInfoDetails.Rows(0).Item("ServiceTax"))
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("VAT")), "", dtBusinessOtherInfoDetails.Rows(0).Item("VAT"))
            sprOI_Sheet1.Cells(88, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("OtherTax")), "", dtBusinessOtherInfoDetails.Rows(0).Item("OtherTax"))

            sprOI_Sheet1.Cells(92, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(0).Item("IncomePriorPeriod")), "", dtBusinessOtherInfoDetails.Rows(0).Item("IncomePriorPeriod"))
        End If

        ' Only adjustments whose SectionName is exactly 43B Allowable are loaded here.
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' And SectionName= '43B Allowable'"
        dtBusinessOtherInfoDetails = GetTable(strsql)
        If dtBusinessOtherInfoDetails.Rows.Count > 0 Then
            For Rowcnt = 0 To dtBusinessOtherInfoDetails.Rows.Count - 1
                ' Each record is written at row 69 plus its index, so three records fill rows 69,
                ' 70 and 71. These rows are not grown, so they must already exist on the sheet.
                sprOI_Sheet1.Cells(Rowcnt + 69, 4).Text = IIf(IsDBNull(dtBusinessOtherInfoDetails.Rows(Rowcnt).Item("Amount")), "", dtBusinessOtherInfoDetails.Rows(Rowcnt).Item("Amount"))
            Next

        End If

        dtAuditorDetails = New DataTable
        ' Each goods-traded record becomes one sheet row, using the same grow-by-one rule as the
        ' audit grid.
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        dtAuditorDetails = GetTable(strsql)
        For Rowcnt = 0 To dtAuditorDetails.Rows.Count - 1
            If Rowcnt >= sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If
            'Col 71
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ItemName")), "", dtAuditorDetails.Rows(Rowcnt).Item("ItemName"))
            ''Col 72
            If dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString <> "" Then
                ' Only the text after the first hyphen is kept. For example, A-B shows as B. A
                ' non-empty unit with no hyphen makes index 1 out of range, which jumps to
                ' Err_Handler and skips every later section.
                strUOM = dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString.Split("-")(1)

                ' An empty unit leaves column 1 of that row unchanged.
                sprGoodsTraded_Sheet1.Cells(Rowcnt, 1).Text = strUOM
            End If
            ''Col 73
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 2).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock"))
            ''Col 74
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 3).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr"))
            ''Col 75
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 4).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr"))
            ''Col 76
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 5).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock"))
            ''Col 77
            sprGoodsTraded_Sheet1.Cells(Rowcnt, 6).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess")), "", dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess"))

        Next

        'Raw Material Consumed
        'Col 59
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' The old table's rows are emptied before the variable is pointed at the raw-material
        ' result.
        dtAuditorDetails.Clear()
        dtAuditorDetails = GetTable(strsql)
        For Rowcnt = 0 To dtAuditorDetails.Rows.Count - 1
            ' Raw-material rows follow the same grow-by-one rule and the same unit splitting as
            ' the goods-traded rows.
            If Rowcnt >= sprRawmaterial_Sheet1.RowCount - 1 Then
                sprRawmaterial_Sheet1.RowCount += 1
            End If
            'Col 64
            sprRawmaterial_Sheet1.Cells(Rowcnt, 0).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ItemName")), "", dtAuditorDetails.Rows(Rowcnt).Item("ItemName"))
            ''Col 65
            If dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString <> "" Then
                strUOM = dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString.Split("-")(1)

                sprRawmaterial_Sheet1.Cells(Rowcnt, 1).Text = strUOM
            End If
            ''Col 66
            sprRawmaterial_Sheet1.Cells(Rowcnt, 2).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock"))
            ''Col 67
            sprRawmaterial_Sheet1.Cells(Rowcnt, 3).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr"))
            ''Col 68
            sprRawmaterial_Sheet1.Cells(Rowcnt, 4).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ConsumptionPreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("ConsumptionPreviousYr"))
            ''Col 69
            sprRawmaterial_Sheet1.Cells(Rowcnt, 5).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr"))
            ''Col 70
            sprRawmaterial_Sheet1.Cells(Rowcnt, 6).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock"))
            'col77
            sprRawmaterial_Sheet1.Cells(Rowcnt, 7).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("FinishedProdYield")), "", dtAuditorDetails.Rows(Rowcnt).Item("FinishedProdYield"))
            'Col 78
            sprRawmaterial_Sheet1.Cells(Rowcnt, 8).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("PercentYield")), "", dtAuditorDetails.Rows(Rowcnt).Item("PercentYield").ToString)
            ' A positive stored yield is divided by 100, so a stored 85 is shown as 0.85. Zero,
            ' negative or empty values are left as read.
            If Val(sprRawmaterial_Sheet1.Cells(Rowcnt, 8).Value) > 0.0 Then
                sprRawmaterial_Sheet1.Cells(Rowcnt, 8).Text = Val(sprRawmaterial_Sheet1.Cells(Rowcnt, 8).Value) / 100.0
            End If
            'Col 79
            sprRawmaterial_Sheet1.Cells(Rowcnt, 9).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess")), "", dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess"))
        Next
        ''Finished Product
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' The raw-material rows are cleared before the finished-product query replaces the table.
        dtAuditorDetails.Clear()
        dtAuditorDetails = GetTable(strsql)
        ' Finished products fill eight columns per row, including the quantity manufactured in
        ' column 4. Rows grow by the same rule as the other sheets.
        For Rowcnt = 0 To dtAuditorDetails.Rows.Count - 1
            If Rowcnt >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                sprFinishedProduct_Sheet1.RowCount += 1
            End If
            ''col 80
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 0).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ItemName")), "", dtAuditorDetails.Rows(Rowcnt).Item("ItemName"))
            ''Col 81
            If dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString <> "" Then
                ' A unit with no hyphen fails here in the same way as in the two loops above,
                ' which ends the routine through the error handler.
                strUOM = dtAuditorDetails.Rows(Rowcnt).Item("UnitOfMeasure").ToString.Split("-")(1)
                sprFinishedProduct_Sheet1.Cells(Rowcnt, 1).Text = strUOM
            End If
            ''82
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 2).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("OpeningStock"))
            ''83
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 3).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("PurchasePreviousYr"))
            ''84
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 4).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("QuanMfgPreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("QuanMfgPreviousYr"))
            ''85
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 5).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr")), "", dtAuditorDetails.Rows(Rowcnt).Item("SalesPreviousYr"))
            ''86
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 6).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock")), "", dtAuditorDetails.Rows(Rowcnt).Item("ClosingStock"))
            ''87
            sprFinishedProduct_Sheet1.Cells(Rowcnt, 7).Text = IIf(IsDBNull(dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess")), "", dtAuditorDetails.Rows(Rowcnt).Item("ShortageOrExcess"))
        Next

' Both normal completion and error recovery leave the routine through this label.
Exit_Handler:
        Exit Sub
Err_Handler:
        ' The form and method name are passed so the logged error can be traced to this routine,
        ' and ReportErrors then reports it.
        LogError("frmITR6 - FillAuditorDetails_OI_QD")
        ReportErrors()
        ' Resume clears the pending error and ends the routine. Nothing after the failing
        ' statement is retried.
        Resume Exit_Handler
    End Sub

End Class
