' Fills an advance-tax Crystal Reports report from figures already on the form, so nothing is
' recalculated except net salary. It reads text boxes, two spreadsheet sheets (capital-gain
' breakup and tax details), row 0 of dtAssessee and key/value rows in dtOption. The assessment
' year in strAY picks which sheet cells are read and which report fields are relabelled or
' blanked. Options are applied last, so they can overwrite the assessee name set at the start and
' hide report objects. dtAssessee must hold at least one row, because row 0 is read with no check.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form
#Region "Preview Report"
    ''' <summary>
    ''' Pushes each value into a named report object through SetCrText; the report is changed in
    ''' place and never reassigned, so ByRef has no effect on the caller's reference.
    ''' </summary>
    Private Sub PopulateData(ByRef ReportToPreview As CrystalDecisions.CrystalReports.Engine.ReportClass)
        ' Used only for the net salary line, the one figure worked out here rather than copied
        ' from a control.
        Dim Net_Income As Double
        'Assessee Name
        SetCrText(ReportToPreview, "txtAssessee", dtAssessee.Rows(0)("AssesseeName").ToString)

        ' strAY is compared as a string, so "2024-25" sorts below "2025-26" and takes the Else
        ' branch, while "2025-26" and later take this one.
        If strAY >= "2025-26" Then
            'STCG---------------------------------
            SetCrText(ReportToPreview, "txtSTCG", 20)
            SetCrText(ReportToPreview, "Text1", "On sale of Listed Securities/Other assets")
            SetCrText(ReportToPreview, "Text52", 12.5)
            SetCrText(ReportToPreview, "Text2", "LTCG @ 12.5%")
            SetCrText(ReportToPreview, "Text4", "")
            SetCrText(ReportToPreview, "Text34", "")
            SetCrText(ReportToPreview, "Text54", "")
        Else
            ' Older years keep the report's own labels and only change the STCG rate.
            SetCrText(ReportToPreview, "txtSTCG", 15)
        End If
        'Salary Inc-------------------------
        SetCrText(ReportToPreview, "txtSalIncome", IIf(Val(txtSalIncome.Text) = 0, "Nil", Val(txtSalIncome.Text)))

        'Std Ded
        SetCrText(ReportToPreview, "txtStandardDeduction", IIf(Val(txtStdDed.Text) = 0, "Nil", Val(txtStdDed.Text)))

        'Net Salary
        Net_Income = Val(txtSalIncome.Text) - Val(txtStdDed.Text)
        ' Val gives 0 for empty or non-numeric text, so salary 500000 less deduction 50000 shows
        ' 450000, while two empty boxes show "Nil".
        SetCrText(ReportToPreview, "txtTotalSalary", IIf(Net_Income = 0, "Nil", Net_Income))

        'HP Income
        SetCrText(ReportToPreview, "txtHPIncome", IIf(Val(txtHPIncome.Text) = 0, "Nil", Val(txtHPIncome.Text)))

        'Business Income/Prof
        SetCrText(ReportToPreview, "txtBusiness", IIf(Val(txtBusinessIncome.Text) = 0, "Nil", Val(txtBusinessIncome.Text)))

        '-----------------Speculations Incomes------------------------
        SetCrText(ReportToPreview, "txtSpeculation", IIf(Val(txtSpeculationBusiness.Text) = 0, "Nil", Val(txtSpeculationBusiness.Text)))
        ' Reads txtBussIncome, a different control from the txtBusinessIncome used for the
        ' txtBusiness field above.
        SetCrText(ReportToPreview, "txtBusinessIncome", IIf(Val(txtBussIncome.Text) = 0, "Nil", Val(txtBussIncome.Text)))
        '-----------------------------------------------------------------

        'STCG----1111A--------------
        If strAY >= "2025-26" Then
            ' Uses a column-9 cell when it is above zero and otherwise falls back to a row-9 cell.
            ' Unlike the text-box fields, no "Nil" is substituted here, so a zero fallback prints
            ' as 0.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value) > 0 Then
                SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value))
            Else
                ' For newer years the fallback is row 9, column 7; for older years it is row 9,
                ' column 2.
                SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 7).Value))
            End If
        Else
            ' Older years read row 1 of column 9 instead of row 6.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value) > 0 Then
                SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value))
            Else
                SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 2).Value))
            End If
        End If


        'STCG----OTHER than 111A------------
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value) > 0 Then
            ' The same cells are read for every year, so this block has no year check.
            SetCrText(ReportToPreview, "txtSTCGOther", Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value))
        Else
            ' Column 4 of row 9 is the fallback whenever row 3, column 9 is zero, negative or
            ' blank.
            SetCrText(ReportToPreview, "txtSTCGOther", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 4).Value))
        End If

        'LTCG------------------
        If strAY >= "2025-26" Then
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value) > 0 Then
                ' Newer years fill only the first LTCG field, from row 7 or row 9 column 8.
                SetCrText(ReportToPreview, "txtLTCG10Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value))
            Else
                SetCrText(ReportToPreview, "txtLTCG10Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 8).Value))
            End If
            ' Blanked for newer years so the second LTCG field prints nothing.
            SetCrText(ReportToPreview, "txtLTCG20Perct", "")
        Else
            ' Older years fill both LTCG fields: rows 4 and 5 of column 9, falling back to row 9
            ' columns 5 and 6.
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value) > 0 Then
                SetCrText(ReportToPreview, "txtLTCG10Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(4, 9).Value))
            Else
                SetCrText(ReportToPreview, "txtLTCG10Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 5).Value))
            End If
            If Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value) > 0 Then
                SetCrText(ReportToPreview, "txtLTCG20Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(5, 9).Value))
            Else
                SetCrText(ReportToPreview, "txtLTCG20Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 6).Value))
            End If
        End If

        'Capital Gain
        SetCrText(ReportToPreview, "txtCGIncome", IIf(Val(txtCGIncome.Text) = 0, "Nil", Val(txtCGIncome.Text)))

        'Other Inc
        SetCrText(ReportToPreview, "txtOtherSource", IIf(Val(txtOthIncome.Text) = 0, "Nil", Val(txtOthIncome.Text)))

        'Casual Income
        SetCrText(ReportToPreview, "txtCasualIncome", IIf(Val(txtCasualIncome.Text) = 0, "Nil", Val(txtCasualIncome.Text)))

        'Race Horse
        SetCrText(ReportToPreview, "txtRaceHorce", IIf(Val(txtRaceHorse.Text) = 0, "Nil", Val(txtRaceHorse.Text)))

        'Clubbing
        SetCrText(ReportToPreview, "txtClubbing", IIf(Val(txtClubingIncome.Text) = 0, "Nil", Val(txtClubingIncome.Text)))

        'Total other Income
        SetCrText(ReportToPreview, "txtTotalOtherIncome", IIf(Val(txtOthIncome.Text) = 0, "Nil", Val(txtOthIncome.Text)))

        'GTI
        SetCrText(ReportToPreview, "txtGrossTotalIncome", IIf(Val(txtGrossTotalIncome.Text) = 0, "Nil", Val(txtGrossTotalIncome.Text)))

        'Less Deduction
        SetCrText(ReportToPreview, "txtDeduction", IIf(Val(txtDedcution.Text) = 0, "Nil", Val(txtDedcution.Text)))

        'Agriculture Income
        SetCrText(ReportToPreview, "txtAgriIncome", IIf(Val(txtAgri.Text) = 0, "Nil", Val(txtAgri.Text)))

        'Regular IncomeCell
        SetCrText(ReportToPreview, "txtRegularIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(3, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 1).Value)))
        ' In the tax details sheet each row pairs an income in column 1 with its tax in column 2;
        ' row 3 feeds the regular income and tax fields.
        SetCrText(ReportToPreview, "txtRegularTax", IIf(Val(sprTaxDetails_Sheet1.Cells(3, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 2).Value)))

        'STCG on Securities
        If strAY >= "2025-26" Then
            ' Newer years read the securities STCG pair from row 10; older years read it from row
            ' 2.
            SetCrText(ReportToPreview, "txtSTCGOnSecurities", IIf(Val(sprTaxDetails_Sheet1.Cells(10, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 1).Value)))
            SetCrText(ReportToPreview, "txtSTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(10, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 2).Value)))
        Else
            SetCrText(ReportToPreview, "txtSTCGOnSecurities", IIf(Val(sprTaxDetails_Sheet1.Cells(2, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 1).Value)))
            SetCrText(ReportToPreview, "txtSTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(2, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 2).Value)))
        End If


        'Winning Receipt
        SetCrText(ReportToPreview, "txtWinningReceipts", IIf(Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)))
        ' Row 1 is read for winnings in every year.
        SetCrText(ReportToPreview, "txtWinningReceiptsTax", IIf(Val(sprTaxDetails_Sheet1.Cells(1, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)))

        'NRI
        SetCrText(ReportToPreview, "txtNRIIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(4, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)))
        ' Row 4 is read for NRI income in every year.
        SetCrText(ReportToPreview, "txtNRITax", IIf(Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)))


        'LTCG
        If strAY >= "2025-26" Then
            ' Newer years take LTCG from row 9 and blank the other-assets pair; older years take
            ' LTCG from row 6 and other assets from row 7.
            SetCrText(ReportToPreview, "txtLTCGIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(9, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 1).Value)))
            SetCrText(ReportToPreview, "txtLTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(9, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 2).Value)))

            ' Set to empty text, not "Nil", so these fields print nothing.
            SetCrText(ReportToPreview, "txtOtherAssets", "")
            SetCrText(ReportToPreview, "txtOtherAssetsTax", "")
        Else
            SetCrText(ReportToPreview, "txtLTCGIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(6, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 1).Value)))
            SetCrText(ReportToPreview, "txtLTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(6, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 2).Value)))

            ' Only older years fill the other-assets pair.
            SetCrText(ReportToPreview, "txtOtherAssets", IIf(Val(sprTaxDetails_Sheet1.Cells(7, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 1).Value)))
            SetCrText(ReportToPreview, "txtOtherAssetsTax", IIf(Val(sprTaxDetails_Sheet1.Cells(7, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 2).Value)))
        End If

        'Net Tax
        SetCrText(ReportToPreview, "txtNetTax", IIf(Val(txtTax.Text) = 0, "Nil", Val(txtTax.Text)))

        'Rebate 87A
        SetCrText(ReportToPreview, "txtRebate", IIf(Val(txtRebate.Text) = 0, "Nil", Val(txtRebate.Text)))

        'Tax After Rebate
        SetCrText(ReportToPreview, "txtTaxAfterRebate", IIf(Val(txtTaxAfterRebate.Text) = 0, "Nil", Val(txtTaxAfterRebate.Text)))

        'Surcharge
        SetCrText(ReportToPreview, "txtSurcharge", IIf(Val(txtSC.Text) = 0, "Nil", Val(txtSC.Text)))

        'Education Cess
        SetCrText(ReportToPreview, "txtCess", IIf(Val(txtCess.Text) = 0, "Nil", Val(txtCess.Text)))

        'Total Tax
        SetCrText(ReportToPreview, "txtTotalTax", IIf(Val(txtTaxSC.Text) = 0, "Nil", Val(txtTaxSC.Text)))

        'TDS/TCS
        SetCrText(ReportToPreview, "txtTDS", IIf(Val(txtTDS.Text) = 0, "Nil", Val(txtTDS.Text)))

        'Tax After TDS
        SetCrText(ReportToPreview, "txtTaxAfterTDS", IIf(Val(txtTaxAfterTDS.Text) = 0, "Nil", Val(txtTaxAfterTDS.Text)))
        'Advance Tax 15th Jun
        SetCrText(ReportToPreview, "txt15Jun", IIf(Val(txtAdvTax15Jun.Text) = 0, "Nil", Val(txtAdvTax15Jun.Text)))
        'Advance Tax 15th Sep
        SetCrText(ReportToPreview, "txt15Sep", IIf(Val(txtAdvTax15Sep.Text) = 0, "Nil", Val(txtAdvTax15Sep.Text)))
        'Advance Tax 15th Dec
        SetCrText(ReportToPreview, "txt15Dec", IIf(Val(txtAdvTax15Dec.Text) = 0, "Nil", Val(txtAdvTax15Dec.Text)))
        'Advance Tax 15th Mar
        SetCrText(ReportToPreview, "txt15Mar", IIf(Val(txtAdvTax15Mar.Text) = 0, "Nil", Val(txtAdvTax15Mar.Text)))


        '======================================== Option ==================================================
        'Name Prefix
        If dtOption.Select("KeyName = 'PrintNamePrefix'").Length > 0 Then
            ' When the option row exists and is "True", the name prefix from dtAssessee is put
            ' before strAssesseeName. If the row exists with any other value, nothing is written
            ' here, and the AssesseeName set at the top stays.
            If dtOption.Select("KeyName = 'PrintNamePrefix'")(0)("KeyValue") = "True" Then
                SetCrText(ReportToPreview, "txtAssessee", dtAssessee.Rows(0)("Name_Prefix").ToString & " " & strAssesseeName)
            End If
        Else
            ' Without a PrintNamePrefix row, the name becomes strAssesseeName, replacing the
            ' AssesseeName column value written first.
            SetCrText(ReportToPreview, "txtAssessee", strAssesseeName)
        End If
        'Status
        SetCrText(ReportToPreview, "txtStatus", strAssesseeStatus)

        'PAN
        SetCrText(ReportToPreview, "txtPAN", dtAssessee.Rows(0)("PAN").ToString)

        'DOB
        If strAssesseeStatus = "Individual" Then
            ' DOB is printed only for the "Individual" status, using the column's default string
            ' form.
            SetCrText(ReportToPreview, "txtDOB", dtAssessee.Rows(0)("DOB").ToString)
        Else
            ' For other statuses, both the DOB value and its label are hidden through the report
            ' definition. ReportClass is cast to ReportDocument to reach ReportDefinition.
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.ReportObjects.Item("txtDOB").ObjectFormat.EnableSuppress = True
            CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.ReportObjects.Item("labDOB").ObjectFormat.EnableSuppress = True
        End If

        'A.Y.
        SetCrText(ReportToPreview, "txtAY", "A.Y. " & strAdvAY)
        'Y.E.
        SetCrText(ReportToPreview, "txtYE", "Year Ended 31/03/" & Strings.Left(strAdvAY, 4))

        ' The custom header is written only when its option row exists and is not empty; otherwise
        ' the report's own header text stays.
        If dtOption.Select("KeyName = 'STHeader'").Length > 0 Then
            If dtOption.Select("KeyName = 'STHeader'")(0)("KeyValue") <> "" Then
                SetCrText(ReportToPreview, "txtHeader", dtOption.Select("KeyName = 'STHeader'")(0)("KeyValue"))
            End If
        End If

        If dtOption.Select("KeyName = 'SignatureofCounsel'").Length > 0 Then
            ' The KeyValue is compared with the Boolean True, so the counsel signature object is
            ' hidden only when the stored value converts to True.
            If dtOption.Select("KeyName = 'SignatureofCounsel'")(0)("KeyValue") = True Then
                ' This is the last step, so suppressing the signature does not affect any field
                ' filled above.
                CType(ReportToPreview, CrystalDecisions.CrystalReports.Engine.ReportDocument).ReportDefinition.ReportObjects.Item("txtCounselSign").ObjectFormat.EnableSuppress = True
            End If
        End If

    End Sub
#End Region


End Class
