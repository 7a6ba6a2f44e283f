' Loads one assessee's saved audit and Form 3CD data for the current assessment year into this
' form, filling the combo boxes, masked boxes and the FarPoint sheets for audit sections, audit
' reports, other info and the three quantitative-detail grids. Every query filters on the shared
' intAssesseeNo and strAY values, builds its text in the shared strsql, and runs through
' Connect.GetTable. The sections run top to bottom in one method, and later ones reuse the same
' DataTable variables. Any runtime error jumps to one handler that logs it and leaves the method,
' so the sections that ran before the error keep their values.
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills controls only and writes nothing back, so it can be called again, but it does not
    ''' reset controls that a section leaves untouched.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()
        ' From here on, a failure in any query or cell assignment skips every remaining section.
        On Error GoTo L1

        Dim i As Integer

        Dim dt, dt1 As New DataTable

        Dim dt3 As DataTable

        ' The auditor drop-down is rebuilt from the master list each time, so repeated calls do
        ' not pile up entries from that list.
        txtAuditorName.Items.Clear()
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        dt1 = Connect.GetTable(strsql)
        For i = 0 To dt1.Rows.Count - 1
            Trim(txtAuditorName.Items.Add(dt1.Rows(i).Item(0).ToString))
        Next i

        ' Only the first row returned is read, even if the assessee has several rows for the year.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)

        If dt.Rows.Count > 0 Then
            ' The flag is compared through its string form, so a null or False value gives "No".
            If dt.Rows(0).Item("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If

            If dt.Rows(0).Item("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If

            ' Only the Yes case is handled, so when the flag is not True this combo keeps whatever
            ' text it had before.
            If dt.Rows(0).Item("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If

            mskFurnishingDate.Text = dt.Rows(0).Item("AuditFurnishDate").ToString

            ' The saved auditor name is added to the list even when the master list already holds
            ' it, then selected, so a name outside the master list can still be shown.
            If Not IsDBNull(dt.Rows(0).Item("AuditorName")) Then
                Trim(txtAuditorName.Items.Add(dt.Rows(0).Item("AuditorName")))
                txtAuditorName.Text = dt.Rows(0).Item("AuditorName").ToString
            End If

            txtAuditorMembershipNo.Text = IIf(IsDBNull(dt.Rows(0).Item("AuditorMemNo")), "", dt.Rows(0).Item("AuditorMemNo"))
            mskDateofAuditReport1.Text = IIf(IsDBNull(dt.Rows(0).Item("AuditDate")), "", dt.Rows(0).Item("AuditDate"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dt.Rows(0).Item("AuditorFirmName")), "", dt.Rows(0).Item("AuditorFirmName"))
            mskAuditorPAN.Text = IIf(IsDBNull(dt.Rows(0).Item("AuditorPAN")), "", dt.Rows(0).Item("AuditorPAN"))
            mskFurnishingDate.Text = IIf(IsDBNull(dt.Rows(0).Item("AuditFurnishDate")), "", dt.Rows(0).Item("AuditFurnishDate"))
            txtAuditFirmRegNo.Text = dt.Rows(0).Item("FirmRegNo").ToString
        Else
            ' With no saved record, only the two liability combos get a default, and the other
            ' auditor fields keep their current contents.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        strsql = "Select AuditSection,AuditDate From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)

        ' Starts at "No" and becomes "Yes" as soon as any audit row is placed in the grid rather
        ' than in the 92E fields.
        cbo92E.Text = "No"
        For i = 0 To dt.Rows.Count - 1
            ' Adds a row once the index reaches the last row, which keeps one blank row after the
            ' data. For example, with 3 rows and i = 2 the sheet grows to 4.
            If i >= sprAuditSec_Sheet1.RowCount - 1 Then
                sprAuditSec_Sheet1.RowCount += 1
            End If

            ' The year test compares strings, so "2018-19" >= "2017-18" holds. A 92E row fills the
            ' dedicated date and checkbox and leaves grid row i untouched.
            If dt.Rows(i).Item("AuditSection").ToString = "92E" And strAY >= "2017-18" Then
                msk92E.Text = dt.Rows(i).Item("AuditDate").ToString
                chk92E.Checked = True
            Else
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("AuditSection").ToString
                sprAuditSec_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("AuditDate").ToString
            End If
        Next i


        ' Audit reports go to their own sheet in retrieval order as act, section and date, using
        ' the same grow-by-one rule.
        strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprAuditReport_Sheet1.RowCount - 1 Then
                sprAuditReport_Sheet1.RowCount += 1
            End If

            sprAuditReport_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("AuditAct").ToString
            sprAuditReport_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("AuditSection").ToString
            sprAuditReport_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("AuditDate").ToString
        Next

        '*****************************************FORM 3CD - OTHER INFO ******************************
        dt3 = New DataTable
        ' Reads the same BussOtherInfo row again, this time for the other-info sheet, where column
        ' 4 holds the value and each field has a fixed row index.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        dt3 = Connect.GetTable(strsql)

        If dt3.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("MethodOfAccounting")), "", dt3.Rows(0).Item("MethodOfAccounting"))
            ' Yes/No flags are derived the same way as above: anything but "True", including null,
            ' shows "No".
            If dt3.Rows(0).Item("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If

            sprOI_Sheet1.Cells(2, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("EffectOnPLFromAccountingStandard")), "", dt3.Rows(0).Item("EffectOnPLFromAccountingStandard"))
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("RawMaterial")), "", dt3.Rows(0).Item("RawMaterial"))
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("FinishedGoods")), "", dt3.Rows(0).Item("FinishedGoods"))
            If dt3.Rows(0).Item("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(6, 4).Text = "No"
            End If

            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("EffectOnPLFromValuation")), "", dt3.Rows(0).Item("EffectOnPLFromValuation"))
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("AmtSec28")), "", dt3.Rows(0).Item("AmtSec28"))
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("Credits")), "", dt3.Rows(0).Item("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("EscalationClaims")), "", dt3.Rows(0).Item("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("OtherItem")), "", dt3.Rows(0).Item("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("CapitalReceipt")), "", dt3.Rows(0).Item("CapitalReceipt"))

            ''Other Info 
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("ExciseDuty")), "", dt3.Rows(0).Item("ExciseDuty"))
            ' Rows 87 to 90 hold the tax amounts and row 97 the prior-period income. Moving any of
            ' these rows in the sheet layout means changing the indexes here.
            sprOI_Sheet1.Cells(88, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("ServiceTax")), "", dt3.Rows(0).Item("ServiceTax"))
            sprOI_Sheet1.Cells(89, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("VAT")), "", dt3.Rows(0).Item("VAT"))
            sprOI_Sheet1.Cells(90, 4).Text = IIf(IsDBNull(dt3.Rows(0).Item("OtherTax")), "", dt3.Rows(0).Item("OtherTax"))
            sprOI_Sheet1.Cells(97, 4).Text = dt3.Rows(0).Item("IncomePriorPeriod").ToString
        End If

        ''43B Allowable

        strsql = "Select Amount From BussAdjDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "' And SectionName= '43B Allowable' order by ID"
        ' 43B Allowable amounts are ordered by ID and written from row 70 down. For example, the
        ' third amount goes to row 72. No upper limit is checked against the rows that follow.
        dt3 = Connect.GetTable(strsql)

        If dt3.Rows.Count > 0 Then
            For i = 0 To dt3.Rows.Count - 1
                sprOI_Sheet1.Cells(i + 70, 4).Text = IIf(IsDBNull(dt3.Rows(i).Item("Amount")), "", dt3.Rows(i).Item("Amount"))

            Next i
        End If

        '*********************************** FORM 3CD - OTHER INFO ************************************

        '*********************************** FORM 3CD - QUANTITATIVE DETAILS ************************************
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' Each item gets one goods-traded row, grown with the same keep-one-blank-row rule as the
        ' audit grids.
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprGoodsTraded_Sheet1.RowCount - 1 Then
                sprGoodsTraded_Sheet1.RowCount += 1
            End If

            sprGoodsTraded_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("ItemName")), "", dt.Rows(i).Item("ItemName"))

            Dim strUoM As String = ""
            ' Only the text after the first hyphen is shown. For example, "A-B" shows "B" and
            ' "A-B-C" also shows "B". With no hyphen, the unit cell is left as it was.
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                strUoM = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-")(1)
                sprGoodsTraded_Sheet1.Cells(i, 1).Text = strUoM
            End If
            sprGoodsTraded_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("OpeningStock")), "", dt.Rows(i).Item("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("PurchasePreviousYr")), "", dt.Rows(i).Item("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("SalesPreviousYr")), "", dt.Rows(i).Item("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("ClosingStock")), "", dt.Rows(i).Item("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("ShortageOrExcess")), "", dt.Rows(i).Item("ShortageOrExcess"))

        Next i

        'Raw Material
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' Clear empties the previous result before dt is pointed at the new raw-material table.
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprRawmaterial_Sheet1.RowCount - 1 Then
                sprRawmaterial_Sheet1.RowCount += 1
            End If

            sprRawmaterial_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("ItemName")), "", dt.Rows(i).Item("ItemName"))

            Dim strUoM As String = ""
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                strUoM = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-")(1)
                sprRawmaterial_Sheet1.Cells(i, 1).Text = strUoM
            End If
            sprRawmaterial_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("OpeningStock")), "", dt.Rows(i).Item("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("PurchasePreviousYr")), "", dt.Rows(i).Item("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("ConsumptionPreviousYr")), "", dt.Rows(i).Item("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("SalesPreviousYr")), "", dt.Rows(i).Item("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("ClosingStock")), "", dt.Rows(i).Item("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dt.Rows(i).Item("FinishedProdYield")), "", dt.Rows(i).Item("FinishedProdYield"))
            ' PercentYield is stored as a whole percentage and is divided by 100 here when
            ' positive. For example, 85 is written back as 0.85. Zero, negative and blank values
            ' stay as they are.
            sprRawmaterial_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dt.Rows(i).Item("PercentYield")), "", dt.Rows(i).Item("PercentYield").ToString)
            If Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) > 0 Then
                sprRawmaterial_Sheet1.Cells(i, 8).Text = Val(sprRawmaterial_Sheet1.Cells(i, 8).Value) / 100
            End If
            sprRawmaterial_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dt.Rows(i).Item("ShortageOrExcess")), "", dt.Rows(i).Item("ShortageOrExcess"))
        Next

        'Finished Product
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'"
        ' Finished products reuse the same pattern, with manufactured quantity in column 4 in
        ' place of purchases or consumption.
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For i = 0 To dt.Rows.Count - 1
            If i >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                sprFinishedProduct_Sheet1.RowCount += 1
            End If

            sprFinishedProduct_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dt.Rows(i).Item("ItemName")), "", dt.Rows(i).Item("ItemName"))

            Dim strUoM As String = ""
            If dt.Rows(i).Item("UnitOfMeasure").ToString.Contains("-") Then
                strUoM = dt.Rows(i).Item("UnitOfMeasure").ToString.Split("-")(1)
                sprFinishedProduct_Sheet1.Cells(i, 1).Text = strUoM
            End If
            sprFinishedProduct_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dt.Rows(i).Item("OpeningStock")), "", dt.Rows(i).Item("OpeningStock"))
            sprFinishedProduct_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dt.Rows(i).Item("PurchasePreviousYr")), "", dt.Rows(i).Item("PurchasePreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dt.Rows(i).Item("QuanMfgPreviousYr")), "", dt.Rows(i).Item("QuanMfgPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dt.Rows(i).Item("SalesPreviousYr")), "", dt.Rows(i).Item("SalesPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dt.Rows(i).Item("ClosingStock")), "", dt.Rows(i).Item("ClosingStock"))
            sprFinishedProduct_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dt.Rows(i).Item("ShortageOrExcess")), "", dt.Rows(i).Item("ShortageOrExcess"))
        Next
        '*********************************** FORM 3CD - QUANTITATIVE DETAILs ************************************

L0:
        ' Normal exit point, and also where the error handler resumes.
        Exit Sub
L1:
        ' The form and method name are logged so the failing section can be traced.
        ClsError.LogError("frmITR616 - FillAuditorDetails_OI_QD")
        ClsError.ReportErrors()
        ' Resume clears the error state and leaves through L0, so the caller never sees an
        ' exception.
        Resume L0
    End Sub

End Class
