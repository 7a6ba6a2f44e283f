' Loads one assessee's saved audit and business-information records for the current assessment
' year and copies them into this form's combos, masked boxes and spreadsheet sheets.
' FillAuditorDetails_OI_QD runs a series of queries through Connect.GetTable, each filtered by the
' form-level intAssesseeNo and strAY, and rebinds one DataTable variable to each result in turn.
' It writes only to controls and saves nothing back. Where a query returns no row, fixed defaults
' such as "No" and "Mercantile" are set, so those choices are filled even when nothing was saved.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.Security.Cryptography

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the auditor fields, the other-information sheet and the three quantity sheets, in that
    ''' order; the later sections reuse the shared strsql field and the same AuditData variable.
    ''' </summary>
    Private Sub FillAuditorDetails_OI_QD()

        Dim I As Integer
        Dim AuditDataPrev As DataTable = New DataTable
        Dim AuditData As DataTable = New DataTable
        ' Holds the unit text taken from each quantity row's UnitOfMeasure value for the matching
        ' sheet cell.
        Dim strUntMsr As String = ""
        ' Clearing first keeps repeated calls from piling up duplicate auditor names in the combo.
        txtAuditorName.Items.Clear()

        '*** Add Auditor Name to Combo ***
        strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'"
        ' Each master row whose Description is 'Auditor' supplies one combo entry from its col17
        ' value.
        AuditData = Connect.GetTable(strsql)

        For I = 0 To AuditData.Rows.Count - 1
            Call Trim(txtAuditorName.Items.Add(AuditData.Rows(I).Item(0).ToString))
        Next

        '*** Other Audit Information ***
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' Only the first returned row is read below. Quotes in the assessment year are doubled
        ' before it is embedded in the SQL, and the assessee number is embedded as it stands.
        AuditData = Connect.GetTable(strsql)

        If AuditData.Rows.Count > 0 Then
            ' Yes/No flags are read through ToString, so a DBNull value gives "" and falls to
            ' "No".
            If AuditData.Rows(0)("LiableSec44AA").ToString = "True" Then
                cboSec44AAYesNo.Text = "Yes"
            Else
                cboSec44AAYesNo.Text = "No"
            End If

            If AuditData.Rows(0)("LiableSec44AB").ToString = "True" Then
                cboSec44ABabYesNo.Text = "Yes"
            Else
                cboSec44ABabYesNo.Text = "No"
            End If

            ' There is no Else here, so a false or null flag leaves cboAccountant showing whatever
            ' it already held.
            If AuditData.Rows(0)("IsAccAuditByAccountant").ToString = "True" Then
                cboAccountant.Text = "Yes"
            End If

            ' IIf turns DBNull into an empty string; any other value is assigned through the Text
            ' property's string conversion.
            mskFurnishingDate.Text = IIf(IsDBNull(AuditData.Rows(0)("AuditFurnishDate")) = True, "", AuditData.Rows(0)("AuditFurnishDate"))

            If Not IsDBNull(AuditData.Rows(0)("AuditorName")) Then
                ' The saved name is added to the list even if master already has it, so Text can
                ' show it; a name present in both appears twice.
                Call Trim(txtAuditorName.Items.Add(AuditData.Rows(0)("AuditorName")))
                txtAuditorName.Text = AuditData.Rows(0)("AuditorName").ToString
            End If

            txtAuditorMembershipNo.Text = IIf(IsDBNull(AuditData.Rows(0)("AuditorMemNo")) = True, "", AuditData.Rows(0)("AuditorMemNo"))
            mskDateofAuditReport1.Text = IIf(IsDBNull(AuditData.Rows(0)("AuditDate")) = True, "", AuditData.Rows(0)("AuditDate"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(AuditData.Rows(0)("AuditorFirmName")) = True, "", AuditData.Rows(0)("AuditorFirmName"))
            mskAuditorPAN.Text = IIf(IsDBNull(AuditData.Rows(0)("AuditorPAN")) = True, "", AuditData.Rows(0)("AuditorPAN"))
        Else
            ' With no BussOtherInfo row, both section flags default to "No" and the auditor fields
            ' keep their earlier contents.
            cboSec44AAYesNo.Text = "No"
            cboSec44ABabYesNo.Text = "No"
        End If

        '*** Other Audit Details ***
        strsql = "Select * From OtherAuditDetail Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        AuditData = New DataTable
        AuditData = Connect.GetTable(strsql)

        If AuditData.Rows.Count > 0 Then
            For I = 0 To AuditData.Rows.Count - 1
                If I >= (sprAuditSec_Sheet1.RowCount - 1) Then sprAuditSec_Sheet1.RowCount += 1
                ' Any saved audit record sets this combo to "Yes"; it becomes "No" only when the
                ' query returns nothing.
                cbo92E.Text = "Yes"
                sprAuditSec_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(AuditData.Rows(I)("AuditSection")) = True, "", AuditData.Rows(I)("AuditSection"))
                sprAuditSec_Sheet1.Cells(I, 1).Text = IIf(IsDBNull(AuditData.Rows(I)("AuditDate")) = True, "", AuditData.Rows(I)("AuditDate"))
            Next I
        Else
            cbo92E.Text = "No"
        End If

        ' Empties the previous result before the variable is rebound to the 43B query.
        AuditData.Clear()
        '*** 43B ***
        strsql = "Select * From BussAdjDetails Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "' And SectionName= '43B Allowable'"
        AuditData = Connect.GetTable(strsql)
        If AuditData.Rows.Count > 0 Then
            For I = 0 To AuditData.Rows.Count - 1
                ' Each 43B Allowable record fills column 4 starting at sheet row 64; for example,
                ' the third record (I = 2) lands in row 66.
                sprOI_Sheet1.Cells(I + 64, 4).Text = IIf(IsDBNull(AuditData.Rows(I)("Amount").ToString) = True, "", AuditData.Rows(I)("Amount").ToString)
            Next I
        End If

        '*** Other Audit Information ***
        AuditData = New DataTable
        ' BussOtherInfo is queried again here, this time to fill column 4 of the other-information
        ' sheet instead of the auditor controls.
        strsql = "Select * From BussOtherInfo Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        AuditData = Connect.GetTable(strsql)

        If AuditData.Rows.Count > 0 Then
            sprOI_Sheet1.Cells(0, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("MethodOfAccounting")) = True, "", AuditData.Rows(0)("MethodOfAccounting"))
            ' An empty or null accounting method falls back to "Mercantile", the same value used
            ' when no row exists.
            If sprOI_Sheet1.Cells(0, 4).Text = "" Then
                sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            End If
            '*** ChangeInAccountingMethod ***
            If AuditData.Rows(0)("ChangeInMethodOfAccounting").ToString = "True" Then
                sprOI_Sheet1.Cells(1, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(1, 4).Text = "No"
            End If
            ' Rows 3 and 8 of the sheet are skipped by this mapping and are not filled from this
            ' table.
            sprOI_Sheet1.Cells(2, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("EffectOnPLFromAccountingStandard")) = True, "", AuditData.Rows(0)("EffectOnPLFromAccountingStandard"))
            sprOI_Sheet1.Cells(4, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("RawMaterial")) = True, "", AuditData.Rows(0)("RawMaterial"))
            sprOI_Sheet1.Cells(5, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("FinishedGoods")) = True, "", AuditData.Rows(0)("FinishedGoods"))

            '*** ChangeInStk ***
            If AuditData.Rows(0)("ChangeInStockValuation").ToString = "True" Then
                sprOI_Sheet1.Cells(6, 4).Text = "Yes"
            Else
                sprOI_Sheet1.Cells(6, 4).Text = "No"
            End If
            sprOI_Sheet1.Cells(7, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("EffectOnPLFromValuation")) = True, "", AuditData.Rows(0)("EffectOnPLFromValuation"))
            sprOI_Sheet1.Cells(9, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("AmtSec28")) = True, "", AuditData.Rows(0)("AmtSec28"))
            sprOI_Sheet1.Cells(10, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("Credits")) = True, "", AuditData.Rows(0)("Credits"))
            sprOI_Sheet1.Cells(11, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("EscalationClaims")) = True, "", AuditData.Rows(0)("EscalationClaims"))
            sprOI_Sheet1.Cells(12, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("OtherItem")) = True, "", AuditData.Rows(0)("OtherItem"))
            sprOI_Sheet1.Cells(13, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("CapitalReceipt")) = True, "", AuditData.Rows(0)("CapitalReceipt"))
            ' The tax amounts go to rows 80 to 83 and prior-period income to row 87, well below
            ' the 43B block that starts at row 64.
            sprOI_Sheet1.Cells(80, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("ExciseDuty")) = True, "", AuditData.Rows(0)("ExciseDuty"))
            sprOI_Sheet1.Cells(81, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("ServiceTax")) = True, "", AuditData.Rows(0)("ServiceTax"))
            sprOI_Sheet1.Cells(82, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("VAT")) = True, "", AuditData.Rows(0)("VAT"))
            sprOI_Sheet1.Cells(83, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("OtherTax")) = True, "", AuditData.Rows(0)("OtherTax"))
            sprOI_Sheet1.Cells(87, 4).Text = IIf(IsDBNull(AuditData.Rows(0)("IncomePriorPeriod")) = True, "", AuditData.Rows(0)("IncomePriorPeriod"))

        Else
            ' Without a saved row, the method and both change flags still get values, while the
            ' amount cells keep what they held.
            sprOI_Sheet1.Cells(0, 4).Text = "Mercantile"
            sprOI_Sheet1.Cells(1, 4).Text = "No"
            sprOI_Sheet1.Cells(6, 4).Text = "No"
        End If

        '*** 3cd Goods Traded Detail Tab ***
        AuditData = New DataTable
        strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        AuditData = Connect.GetTable(strsql)

        For I = 0 To AuditData.Rows.Count - 1
            If I > (sprGoodsTraded_Sheet1.RowCount - 1) Then sprGoodsTraded_Sheet1.RowCount += 1
            If AuditData.Rows(I)("UnitOfMeasure").ToString.Contains("-") Then
                ' Only the text after the first hyphen is kept; for example, "12-KGS" yields
                ' "KGS". With a second hyphen, the part between the two hyphens is taken.
                strUntMsr = AuditData.Rows(I)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprGoodsTraded_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(AuditData.Rows(I)("ItemName")) = True, "", AuditData.Rows(I)("ItemName"))
            sprGoodsTraded_Sheet1.Cells(I, 1).Text = strUntMsr
            sprGoodsTraded_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(AuditData.Rows(I)("OpeningStock")) = True, "", AuditData.Rows(I)("OpeningStock"))
            sprGoodsTraded_Sheet1.Cells(I, 3).Text = IIf(IsDBNull(AuditData.Rows(I)("PurchasePreviousYr")) = True, "", AuditData.Rows(I)("PurchasePreviousYr"))
            sprGoodsTraded_Sheet1.Cells(I, 4).Text = IIf(IsDBNull(AuditData.Rows(I)("SalesPreviousYr")) = True, "", AuditData.Rows(I)("SalesPreviousYr"))
            sprGoodsTraded_Sheet1.Cells(I, 5).Text = IIf(IsDBNull(AuditData.Rows(I)("ClosingStock")) = True, "", AuditData.Rows(I)("ClosingStock"))
            sprGoodsTraded_Sheet1.Cells(I, 6).Text = IIf(IsDBNull(AuditData.Rows(I)("ShortageOrExcess")) = True, "", AuditData.Rows(I)("ShortageOrExcess"))
        Next I

        '*** 3CD Rawmaterial Tab ***
        strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        ' Clearing the goods table empties it before the variable is rebound to the raw-material
        ' result.
        AuditData.Clear()
        AuditData = Connect.GetTable(strsql)

        For I = 0 To AuditData.Rows.Count - 1
            ' Grows this sheet one row at a time, in the same way as the goods sheet.
            If I > (sprRawmaterial_Sheet1.RowCount - 1) Then sprRawmaterial_Sheet1.RowCount += 1
            If AuditData.Rows(I)("UnitOfMeasure").ToString.Contains("-") Then
                strUntMsr = AuditData.Rows(I)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprRawmaterial_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(AuditData.Rows(I)("ItemName")) = True, "", AuditData.Rows(I)("ItemName"))
            sprRawmaterial_Sheet1.Cells(I, 1).Text = strUntMsr
            sprRawmaterial_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(AuditData.Rows(I)("OpeningStock")) = True, "", AuditData.Rows(I)("OpeningStock"))
            sprRawmaterial_Sheet1.Cells(I, 3).Text = IIf(IsDBNull(AuditData.Rows(I)("PurchasePreviousYr")) = True, "", AuditData.Rows(I)("PurchasePreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 4).Text = IIf(IsDBNull(AuditData.Rows(I)("ConsumptionPreviousYr")) = True, "", AuditData.Rows(I)("ConsumptionPreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 5).Text = IIf(IsDBNull(AuditData.Rows(I)("SalesPreviousYr")) = True, "", AuditData.Rows(I)("SalesPreviousYr"))
            sprRawmaterial_Sheet1.Cells(I, 6).Text = IIf(IsDBNull(AuditData.Rows(I)("ClosingStock")) = True, "", AuditData.Rows(I)("ClosingStock"))
            sprRawmaterial_Sheet1.Cells(I, 7).Text = IIf(IsDBNull(AuditData.Rows(I)("FinishedProdYield")) = True, "", AuditData.Rows(I)("FinishedProdYield"))
            sprRawmaterial_Sheet1.Cells(I, 8).Text = IIf(IsDBNull(AuditData.Rows(I)("PercentYield")) = True, "", AuditData.Rows(I)("PercentYield"))
            ' Val returns 0 for blank or non-numeric text, so only a positive yield is rescaled.
            If Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) > 0 Then
                ' A stored yield of 85 becomes 0.85 here; zero, negative or blank values stay as
                ' loaded.
                sprRawmaterial_Sheet1.Cells(I, 8).Text = Val(sprRawmaterial_Sheet1.Cells(I, 8).Value) / 100
            End If
            ' Column 9 carries the shortage or excess figure after the yield columns 7 and 8.
            sprRawmaterial_Sheet1.Cells(I, 9).Text = IIf(IsDBNull(AuditData.Rows(I)("ShortageOrExcess")) = True, "", AuditData.Rows(I)("ShortageOrExcess"))
        Next I

        '*** 3CD Finish Product Tab ***
        strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" & intAssesseeNo & " And AY='" & Replace(strAY, "'", "''") & "'"
        AuditData.Clear()
        AuditData = Connect.GetTable(strsql)

        For I = 0 To AuditData.Rows.Count - 1
            ' This sheet grows like the other quantity sheets. Its columns differ by holding
            ' quantity manufactured in column 4 instead of consumption.
            If I > (sprFinishedProduct_Sheet1.RowCount - 1) Then sprFinishedProduct_Sheet1.RowCount += 1
            If AuditData.Rows(I)("UnitOfMeasure").ToString.Contains("-") Then
                strUntMsr = AuditData.Rows(I)("UnitOfMeasure").ToString.Split("-"c)(1)
            End If
            sprFinishedProduct_Sheet1.Cells(I, 0).Text = IIf(IsDBNull(AuditData.Rows(I)("ItemName")) = True, "", AuditData.Rows(I)("ItemName"))
            sprFinishedProduct_Sheet1.Cells(I, 1).Text = strUntMsr
            sprFinishedProduct_Sheet1.Cells(I, 2).Text = IIf(IsDBNull(AuditData.Rows(I)("OpeningStock")) = True, "", AuditData.Rows(I)("OpeningStock"))
            sprFinishedProduct_Sheet1.Cells(I, 3).Text = IIf(IsDBNull(AuditData.Rows(I)("PurchasePreviousYr")) = True, "", AuditData.Rows(I)("PurchasePreviousYr"))
            sprFinishedProduct_Sheet1.Cells(I, 4).Text = IIf(IsDBNull(AuditData.Rows(I)("QuanMfgPreviousYr")) = True, "", AuditData.Rows(I)("QuanMfgPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(I, 5).Text = IIf(IsDBNull(AuditData.Rows(I)("SalesPreviousYr")) = True, "", AuditData.Rows(I)("SalesPreviousYr"))
            sprFinishedProduct_Sheet1.Cells(I, 6).Text = IIf(IsDBNull(AuditData.Rows(I)("ClosingStock")) = True, "", AuditData.Rows(I)("ClosingStock"))
            ' Finished products have no yield columns, so shortage or excess sits in column 7
            ' rather than 9.
            sprFinishedProduct_Sheet1.Cells(I, 7).Text = IIf(IsDBNull(AuditData.Rows(I)("ShortageOrExcess")) = True, "", AuditData.Rows(I)("ShortageOrExcess"))
        Next I

    End Sub


End Class
