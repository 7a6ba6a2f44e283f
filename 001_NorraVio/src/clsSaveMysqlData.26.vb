' Rebuilds the stored advance-tax and self-assessment-tax payment records for one assessee and the
' current strAY from the tax-payment grid of a return form. Each method first deletes the existing
' rows in AdvTaxDetails and TaxPaidbeforeSelfAssessment, then loads both tables with the same
' filter. It then walks the grid chosen by ITRName and sorts each dated row into one table or the
' other by the result of InstallmentNo. Both tables go back to UpdateDataSet with the select text
' that filled them. The methods share the strAY and strsql values and rely on the form grids
' already holding the entries.
Imports NorraVio.TPITRMod1
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Syncfusion.DocIO.DLS
Imports NorraVio.frmITR2_19
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Partial Public Class clsSaveMysqlData

#Region "Insert Advance Tax Details in Database...27/02/2020"

    ''' <summary>
    ''' Writes the payments for ITRName "1", "4", "2" or "3". Any other value matches no Case, so
    ''' both tables stay empty and the call only clears the assessee's existing rows for strAY.
    ''' Cases "1" and "4" read the frmITR1_20 and frmITR4_20 grids. Cases "2" and "3" read
    ''' frmITR2_19 and frmITR3_19, the same grids the 2019 method reads.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails2020(ByVal ITRName As String, lnAssNo As Long)
        ' Deletion runs before anything is loaded, so the save replaces rather than merges. Every
        ' earlier row for this assessee and strAY is removed even when the grid has no usable
        ' rows. AssesseeNo is quoted in this filter but compared unquoted in the
        ' TaxPaidbeforeSelfAssessment statements.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)

        ' The select repeats the delete's filter, so it is expected to return no rows; the
        ' DataTable mainly supplies the column layout that NewRow uses below. The text is kept in
        ' a variable because UpdateDataSet receives it again at the end.
        Dim strAdvTaxSql As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & _
             " and AY='" & strAY & "'"
        Dim dtAdvanceTaxDetails As DataTable = GetTable(strAdvTaxSql)

        ' Same pattern for the self-assessment table, with its own filter string kept for the
        ' matching UpdateDataSet call.
        Dim strSelfTaxSql As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtSelfAssessmentTax As DataTable = GetTable(strSelfTaxSql)


        Select Case ITRName
            Case "1"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                ' The loop visits rows 0 through NonEmptyRowCount - 1; on an empty grid the count
                ' is 0 and the body never runs. Column 1 feeds BSRCode, column 2 the date, column
                ' 3 the challan number and column 4 the amount; column 0 is not read.
                For I As Short = 0 To frmITR1_20.sprTxPayment_Sheet1.NonEmptyRowCount - 1
                    ' A row whose column 2 text is not a date, such as a blank or a label, is
                    ' skipped and lands in neither table.
                    If IsDate(frmITR1_20.sprTxPayment_Sheet1.Cells(I, 2).Text) = True Then
                        ' InstallmentNo decides the target table. A result above zero, say 2,
                        ' makes the row an AdvTaxDetails record with InstallmentNo 2. A result of
                        ' 0 or below sends it to TaxPaidbeforeSelfAssessment. CDate converts the
                        ' text using the current culture's date format.
                        If InstallmentNo(CDate(frmITR1_20.sprTxPayment_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            ' InstallmentNo is evaluated a second time on the same date, so the
                            ' stored number is the value just tested.
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR1_20.sprTxPayment_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 1).Text
                            ' The date is stored as the cell's raw text rather than the CDate
                            ' result, so the stored form follows how the grid shows it.
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 3).Text
                            ' Val reads only the leading numeric part of the text: "12500" gives
                            ' 12500, "12,500" gives 12, and an empty or non-numeric cell gives 0.
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR1_20.sprTxPayment_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            ' Self-assessment rows name the same grid cells differently:
                            ' DateOfPayment, ChallanSrNo and Amount instead of ChallanDate,
                            ' ChallanNo and ChallanAmount. They carry no InstallmentNo.
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR1_20.sprTxPayment_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR1_20.sprTxPayment_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next
            ' Form 4 keeps its payments in sprTaxPayment rather than sprTxPayment, but the column
            ' layout and the routing match case "1".
            Case "4"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                For I As Short = 0 To frmITR4_20.sprTaxPayment_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR4_20.sprTaxPayment_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next


            ' Case "2" reads the sprAdvanceTax grid of frmITR2_19 with the same column positions
            ' and routing as the cases above.
            Case "2"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                For I As Short = 0 To frmITR2_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next

            ' Case "3" reads the sprAdvanceTax grid of frmITR3_19 with the same handling.
            Case "3"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                For I As Short = 0 To frmITR3_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next
        End Select
        ' Both tables are passed back only after the whole grid has been read, each with the
        ' select text that produced it. If the first call throws, the second table is not written,
        ' although both deletes have already run.
        UpdateDataSet(strAdvTaxSql, dtAdvanceTaxDetails)
        UpdateDataSet(strSelfTaxSql, dtSelfAssessmentTax)
    End Sub

#End Region

#Region "Insert Advance Tax Details in Database...16/02/2019"

    ''' <summary>
    ''' Follows the same flow as SaveAdv_SATaxDetails2020, but cases "1" and "4" read frmITR1_19 and
    ''' frmITR4_19. Cases "2" and "3" read the same frmITR2_19 and frmITR3_19 grids as the 2020
    ''' method. The deletes again run first, so the call clears the assessee's rows for strAY even
    ''' when ITRName matches no case.
    ''' </summary>
    Private Sub SaveAdv_SATaxDetails2019(ByVal ITRName As String, lnAssNo As Long)
        ' The shared strsql variable is overwritten by each delete in turn, and its earlier
        ' content is lost.
        strsql = "Delete From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "'"
        RunSql(strsql)
        strsql = "Delete FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)

        ' Loaded after the deletes with the same filter, so the table is expected to be empty and
        ' serves as the template for the rows added below.
        Dim strAdvTaxSql As String = "Select * From AdvTaxDetails where AssesseeNo='" & lnAssNo.ToString & "' " & _
             " and AY='" & strAY & "'"
        Dim dtAdvanceTaxDetails As DataTable = GetTable(strAdvTaxSql)

        Dim strSelfTaxSql As String = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtSelfAssessmentTax As DataTable = GetTable(strSelfTaxSql)


        ' Only "1", "2", "3" and "4" are handled; other values leave both tables without new rows.
        Select Case ITRName
            Case "1"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                ' Each grid row with a date in column 2 becomes one record. For example, three
                ' dated rows for which InstallmentNo gives 1, 3 and 0 produce two AdvTaxDetails
                ' rows and one TaxPaidbeforeSelfAssessment row.
                For I As Short = 0 To frmITR1_19.sprTxPayment_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR1_19.sprTxPayment_Sheet1.Cells(I, 2).Text) = True Then
                        ' As in the 2020 method, only a positive InstallmentNo routes the row to
                        ' AdvTaxDetails.
                        If InstallmentNo(CDate(frmITR1_19.sprTxPayment_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR1_19.sprTxPayment_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR1_19.sprTxPayment_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR1_19.sprTxPayment_Sheet1.Cells(I, 3).Text
                            ' The amount goes through Val here too, so a blank or non-numeric cell
                            ' is stored as 0 rather than rejected.
                            drSelfAssesstax.Item("Amount") = Val(frmITR1_19.sprTxPayment_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next
            Case "4"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                ' The form 4 grid is sprTaxPayment, read with the same column positions as the
                ' other forms.
                For I As Short = 0 To frmITR4_19.sprTaxPayment_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR4_19.sprTaxPayment_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next


            Case "2"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                ' Reads the sprAdvanceTax grid of frmITR2_19 with identical handling.
                For I As Short = 0 To frmITR2_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR2_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next

            Case "3"
                Dim drAdvanceTaxDetails As DataRow
                Dim drSelfAssesstax As DataRow
                ' Reads the sprAdvanceTax grid of frmITR3_19 with identical handling.
                For I As Short = 0 To frmITR3_19.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                    If IsDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text) = True Then
                        If InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text)) > 0 Then
                            drAdvanceTaxDetails = dtAdvanceTaxDetails.NewRow
                            drAdvanceTaxDetails.Item("AY") = strAY
                            drAdvanceTaxDetails.Item("AssesseeNo") = lnAssNo
                            drAdvanceTaxDetails.Item("InstallmentNo") = InstallmentNo(CDate(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text))
                            drAdvanceTaxDetails.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drAdvanceTaxDetails.Item("ChallanDate") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drAdvanceTaxDetails.Item("ChallanNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drAdvanceTaxDetails.Item("ChallanAmount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtAdvanceTaxDetails.Rows.Add(drAdvanceTaxDetails)
                        Else
                            drSelfAssesstax = dtSelfAssessmentTax.NewRow
                            drSelfAssesstax.Item("AY") = strAY
                            drSelfAssesstax.Item("AssesseeNo") = lnAssNo
                            drSelfAssesstax.Item("BSRCode") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 1).Text
                            drSelfAssesstax.Item("DateOfPayment") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 2).Text
                            drSelfAssesstax.Item("ChallanSrNo") = frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 3).Text
                            drSelfAssesstax.Item("Amount") = Val(frmITR3_19.sprAdvanceTax_Sheet1.Cells(I, 4).Text)
                            dtSelfAssessmentTax.Rows.Add(drSelfAssesstax)
                        End If
                    End If
                Next
        End Select
        ' Written back in the same order as the 2020 method, advance tax first and self-assessment
        ' tax second.
        UpdateDataSet(strAdvTaxSql, dtAdvanceTaxDetails)
        UpdateDataSet(strSelfTaxSql, dtSelfAssessmentTax)
    End Sub

#End Region

End Class
