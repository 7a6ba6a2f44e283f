' Fills a Crystal Reports advance-tax computation from the form's current state: income and tax
' figures come from text boxes, capital-gain and per-rate tax rows come from two spreadsheet
' grids, and the assessee's identity comes from the assessee and option DataTables. Every value is
' written by name through SetCrText, so the report must contain text objects with those names.
' Most amounts print "Nil" instead of zero. The form's totals and grids must already be calculated
' before this runs, because nothing is recomputed here except the net salary.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Bitmap
Imports System.Net.Mail
Imports CrystalDecisions.Windows.Forms
Imports Newtonsoft.Json
Imports BriteRex.API21

Partial Public Class frmAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each figure into the report passed in. dtAssessee must hold at least one row, since
    ''' Rows(0) is read directly. The order matters for txtAssessee: it is set first from the
    ''' AssesseeName column and may be overwritten later by the name-prefix option.
    ''' </summary>
    Private Sub PopulateDataFromAY2025(ByRef ReportToPreview As ReportClass)
        Dim TotalSalary As Double
        SetCrText(ReportToPreview, "txtAssessee", dtAssessee.Rows(0).Item("AssesseeName").ToString())
        ' Val turns blank or non-numeric text into 0, so "" and "abc" both print "Nil", while
        ' "500000" prints 500000. IIf evaluates both branches before choosing one. Negative values
        ' are not treated as zero and print as they are.
        SetCrText(ReportToPreview, "txtSalIncome", IIf(Val(txtSalIncome.Text) = 0, "Nil", Val(txtSalIncome.Text)))
        SetCrText(ReportToPreview, "txtStandardDeduction", IIf(Val(txtStdDed.Text) = 0, "Nil", Val(txtStdDed.Text)))
        ' Net salary is the only value derived in this method. For example, 500000 - 75000 =
        ' 425000. It is not clamped, so a deduction larger than the salary prints a negative
        ' total.
        TotalSalary = Val(txtSalIncome.Text) - Val(txtStdDed.Text)
        SetCrText(ReportToPreview, "txtTotalSalary", IIf(TotalSalary = 0, "Nil", TotalSalary))
        SetCrText(ReportToPreview, "txtHPIncome", IIf(Val(txtHPIncome.Text) = 0, "Nil", Val(txtHPIncome.Text)))
        SetCrText(ReportToPreview, "txtBusiness", IIf(Val(txtBusinessIncome.Text) = 0, "Nil", Val(txtBusinessIncome.Text)))

        SetCrText(ReportToPreview, "txtSpeculation", IIf(Val(txtSpeculationBusiness.Text) = 0, "Nil", Val(txtSpeculationBusiness.Text)))
        SetCrText(ReportToPreview, "txtBusinessIncome", IIf(Val(txtBussIncome.Text) = 0, "Nil", Val(txtBussIncome.Text)))

        ' Each capital-gain field prefers column 9 of its grid row when that value is positive and
        ' otherwise falls back to a cell in row 9. For example, Cells(6, 9) = 0 falls back to
        ' Cells(9, 7). These fields skip the "Nil" substitution, so an empty fallback prints 0.
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value) > 0 Then
            SetCrText(ReportToPreview, "txtSTCG111A20", Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 9).Value))
        Else
            SetCrText(ReportToPreview, "txtSTCG111A20", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 7).Value))
        End If
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value) > 0 Then
            SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(1, 9).Value))

        Else
            SetCrText(ReportToPreview, "txtSTCG111A", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 2).Value))
        End If
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value) > 0 Then
            SetCrText(ReportToPreview, "txtSTCGOther", Val(sprCapitalGainBreakUp_Sheet1.Cells(3, 9).Value))

        Else
            SetCrText(ReportToPreview, "txtSTCGOther", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 4).Value))
        End If
        If Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value) > 0 Then
            SetCrText(ReportToPreview, "txtLTCG125Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(7, 9).Value))
        Else
            SetCrText(ReportToPreview, "txtLTCG125Perct", Val(sprCapitalGainBreakUp_Sheet1.Cells(9, 8).Value))
        End If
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
        ' From here, zero values are again replaced by "Nil".
        SetCrText(ReportToPreview, "txtCGIncome", IIf(Val(txtCGIncome.Text) = 0, "Nil", Val(txtCGIncome.Text)))
        SetCrText(ReportToPreview, "txtOtherSource", IIf(Val(txtOthIncome.Text) = 0, "Nil", Val(txtOthIncome.Text)))
        SetCrText(ReportToPreview, "txtCasualIncome", IIf(Val(txtCasualIncome.Text) = 0, "Nil", Val(txtCasualIncome.Text)))
        SetCrText(ReportToPreview, "txtRaceHorce", IIf(Val(txtRaceHorse.Text) = 0, "Nil", Val(txtRaceHorse.Text)))
        SetCrText(ReportToPreview, "txtClubbing", IIf(Val(txtClubingIncome.Text) = 0, "Nil", Val(txtClubingIncome.Text)))
        SetCrText(ReportToPreview, "txtTotalOtherIncome", IIf(Val(txtOthIncome.Text) = 0, "Nil", Val(txtOthIncome.Text)))
        SetCrText(ReportToPreview, "txtGrossTotalIncome", IIf(Val(txtGrossTotalIncome.Text) = 0, "Nil", Val(txtGrossTotalIncome.Text)))

        SetCrText(ReportToPreview, "txtDeduction", IIf(Val(txtDedcution.Text) = 0, "Nil", Val(txtDedcution.Text)))
        SetCrText(ReportToPreview, "txtAgriIncome", IIf(Val(txtAgri.Text) = 0, "Nil", Val(txtAgri.Text)))
        ' In sprTaxDetails, column 1 of a row holds the income and column 2 holds the tax on it.
        ' Each income/tax pair of report fields reads the same row, and rows 1, 2, 3, 4, 6, 7, 9
        ' and 10 are used.
        SetCrText(ReportToPreview, "txtRegularIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(3, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 1).Value)))
        SetCrText(ReportToPreview, "txtRegularTax", IIf(Val(sprTaxDetails_Sheet1.Cells(3, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(3, 2).Value)))
        SetCrText(ReportToPreview, "txtSTCGOnSecurities20", IIf(Val(sprTaxDetails_Sheet1.Cells(10, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 1).Value)))
        SetCrText(ReportToPreview, "txtSTCGTax20", IIf(Val(sprTaxDetails_Sheet1.Cells(10, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(10, 2).Value)))

        SetCrText(ReportToPreview, "txtSTCGOnSecurities", IIf(Val(sprTaxDetails_Sheet1.Cells(2, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 1).Value)))
        SetCrText(ReportToPreview, "txtSTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(2, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(2, 2).Value)))

        SetCrText(ReportToPreview, "txtWinningReceipts", IIf(Val(sprTaxDetails_Sheet1.Cells(1, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 1).Value)))
        SetCrText(ReportToPreview, "txtWinningReceiptsTax", IIf(Val(sprTaxDetails_Sheet1.Cells(1, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(1, 2).Value)))
        SetCrText(ReportToPreview, "txtNRIIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(4, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 1).Value)))
        SetCrText(ReportToPreview, "txtNRITax", IIf(Val(sprTaxDetails_Sheet1.Cells(4, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(4, 2).Value)))

        SetCrText(ReportToPreview, "txtLTCGIncome125", IIf(Val(sprTaxDetails_Sheet1.Cells(9, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 1).Value)))
        SetCrText(ReportToPreview, "txtLTCGTax125", IIf(Val(sprTaxDetails_Sheet1.Cells(9, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(9, 2).Value)))
        SetCrText(ReportToPreview, "txtLTCGIncome", IIf(Val(sprTaxDetails_Sheet1.Cells(6, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 1).Value)))
        SetCrText(ReportToPreview, "txtLTCGTax", IIf(Val(sprTaxDetails_Sheet1.Cells(6, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(6, 2).Value)))

        SetCrText(ReportToPreview, "txtOtherAssets", IIf(Val(sprTaxDetails_Sheet1.Cells(7, 1).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 1).Value)))
        SetCrText(ReportToPreview, "txtOtherAssetsTax", IIf(Val(sprTaxDetails_Sheet1.Cells(7, 2).Value) = 0, "Nil", Val(sprTaxDetails_Sheet1.Cells(7, 2).Value)))

        ' The tax chain (tax, rebate, surcharge, cess, TDS and the four instalments) is printed as
        ' already shown on the form. No consistency between these figures is checked here.
        SetCrText(ReportToPreview, "txtNetTax", IIf(Val(txtTax.Text) = 0, "Nil", Val(txtTax.Text)))
        SetCrText(ReportToPreview, "txtRebate", IIf(Val(txtRebate.Text) = 0, "Nil", Val(txtRebate.Text)))
        SetCrText(ReportToPreview, "txtTaxAfterRebate", IIf(Val(txtTaxAfterRebate.Text) = 0, "Nil", Val(txtTaxAfterRebate.Text)))
        SetCrText(ReportToPreview, "txtSurcharge", IIf(Val(txtSC.Text) = 0, "Nil", Val(txtSC.Text)))
        SetCrText(ReportToPreview, "txtCess", IIf(Val(txtCess.Text) = 0, "Nil", Val(txtCess.Text)))
        SetCrText(ReportToPreview, "txtTotalTax", IIf(Val(txtTaxSC.Text) = 0, "Nil", Val(txtTaxSC.Text)))

        SetCrText(ReportToPreview, "txtTDS", IIf(Val(txtTDS.Text) = 0, "Nil", Val(txtTDS.Text)))
        SetCrText(ReportToPreview, "txtTaxAfterTDS", IIf(Val(txtTaxAfterTDS.Text) = 0, "Nil", Val(txtTaxAfterTDS.Text)))
        SetCrText(ReportToPreview, "txt15Jun", IIf(Val(txtAdvTax15Jun.Text) = 0, "Nil", Val(txtAdvTax15Jun.Text)))
        SetCrText(ReportToPreview, "txt15Sep", IIf(Val(txtAdvTax15Sep.Text) = 0, "Nil", Val(txtAdvTax15Sep.Text)))
        SetCrText(ReportToPreview, "txt15Dec", IIf(Val(txtAdvTax15Dec.Text) = 0, "Nil", Val(txtAdvTax15Dec.Text)))
        SetCrText(ReportToPreview, "txt15Mar", IIf(Val(txtAdvTax15Mar.Text) = 0, "Nil", Val(txtAdvTax15Mar.Text)))

        ' This step overwrites the name set at the start of the method. If the option exists and
        ' equals "True", the report shows the prefix, a space and strAssesseeName. If it exists
        ' with any other value, the AssesseeName column value stays. If the option is missing,
        ' strAssesseeName is used without a prefix.
        If dtOption.Select("KeyName = 'PrintNamePrefix'").Length > 0 Then
            If dtOption.Select("KeyName = 'PrintNamePrefix'")(0).Item("KeyValue") = "True" Then
                SetCrText(ReportToPreview, "txtAssessee", dtAssessee.Rows(0).Item("Name_Prefix").ToString() & " " & strAssesseeName)
            End If
        Else
            SetCrText(ReportToPreview, "txtAssessee", strAssesseeName)
        End If
        SetCrText(ReportToPreview, "txtStatus", strAssesseeStatus)
        SetCrText(ReportToPreview, "txtPAN", dtAssessee.Rows(0).Item("PAN").ToString())
        ' The match is exact and case-sensitive. For any other status, both the DOB value and its
        ' label are suppressed, so no empty date line appears.
        If strAssesseeStatus = "Individual" Then
            SetCrText(ReportToPreview, "txtDOB", dtAssessee.Rows(0).Item("DOB").ToString())
        Else
            ReportToPreview.ReportDefinition.ReportObjects.Item("txtDOB").ObjectFormat.EnableSuppress = True
            ReportToPreview.ReportDefinition.ReportObjects.Item("labDOB").ObjectFormat.EnableSuppress = True
        End If

        SetCrText(ReportToPreview, "txtAY", "A.Y. " & strAdvAY)
        ' Left takes the first four characters of strAdvAY. For example, "2025-26" gives "Year
        ' Ended 31/03/2025". A shorter string is used whole.
        SetCrText(ReportToPreview, "txtYE", "Year Ended 31/03/" & Strings.Left(strAdvAY, 4))
        ' The header text is replaced only when the option row exists and is non-empty. Otherwise
        ' the report's own header text stays.
        If dtOption.Select("KeyName = 'STHeader'").Length > 0 Then
            If dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue") <> "" Then
                SetCrText(ReportToPreview, "txtHeader", dtOption.Select("KeyName = 'STHeader'")(0).Item("KeyValue"))
            End If
        End If

        If dtOption.Select("KeyName = 'SignatureofCounsel'").Length > 0 Then
            ' The stored value is compared as a Boolean, and a value that converts to True hides
            ' the counsel signature. If the option is absent or False, the signature object stays
            ' visible.
            If dtOption.Select("KeyName = 'SignatureofCounsel'")(0).Item("KeyValue") = True Then
                ReportToPreview.ReportDefinition.ReportObjects.Item("txtCounselSign").ObjectFormat.EnableSuppress = True
            End If
        End If
    End Sub
End Class
