' Resets a tax return entry form to a blank state, fills auditor details from a lookup table, and
' writes the form out to a file in a shared folder. ClearForm empties the grid controls in two
' ways: named grids are cleared directly, and a pass over every tab page clears only the listed
' grids, starting at a per-grid row and column so that label cells and formula cells survive. Save
' first checks the assessment-year text and the shared path, builds the output file name from the
' return type, then hands that path to GenerateXML and, if the flag is set, to the database saver.
' Validation is delegated to CheckXMLFileForValidation.
Imports System.ComponentModel
Imports System.IO
Imports ElvaTec
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Net.Sockets
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each ClearRange call starts at cell (0,0) and spans the sheet's non-empty extent, so cells
    ''' beyond the last used row or column are not touched. The final True argument asks the grid to
    ''' clear data only and keep formatting.
    ''' </summary>
    Private Sub ClearForm()
        sprAuditSec_Sheet1.ClearRange(0, 0, sprAuditSec_Sheet1.NonEmptyRowCount, sprAuditSec_Sheet1.NonEmptyColumnCount, True)
        sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, True)
        sprBusinessActivity_Sheet1.ClearRange(0, 0, sprBusinessActivity_Sheet1.NonEmptyRowCount, sprBusinessActivity_Sheet1.NonEmptyColumnCount, True)
        sprGoodsTraded_Sheet1.ClearRange(0, 0, sprGoodsTraded_Sheet1.NonEmptyRowCount, sprGoodsTraded_Sheet1.NonEmptyColumnCount, True)
        sprRawmaterial_Sheet1.ClearRange(0, 0, sprRawmaterial_Sheet1.NonEmptyRowCount, sprRawmaterial_Sheet1.NonEmptyColumnCount, True)
        sprFinishedProduct_Sheet1.ClearRange(0, 0, sprFinishedProduct_Sheet1.NonEmptyRowCount, sprFinishedProduct_Sheet1.NonEmptyColumnCount, True)
        sprSalary_Sheet1.ClearRange(0, 0, sprSalary_Sheet1.NonEmptyRowCount, sprSalary_Sheet1.NonEmptyColumnCount, True)
        sprITR2CoOwnerProp_Sheet1.ClearRange(0, 0, sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount, sprITR2CoOwnerProp_Sheet1.NonEmptyColumnCount, True)
        sprBP1_Sheet1.ClearRange(0, 0, sprBP1_Sheet1.NonEmptyRowCount, sprBP1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
        sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
        sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
        sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
        sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
        sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
        sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
        sprSchUD_Sheet1.ClearRange(0, 0, sprSchUD_Sheet1.NonEmptyRowCount, sprSchUD_Sheet1.NonEmptyColumnCount, True)
        ' Clearing this sheet also wipes its first cell, so the year value is written back into
        ' cell (0,0) right after the clear.
        sprSchUD_Sheet1.Cells(0, 0).Text = strAY
        sprSch10AA_Sheet1.ClearRange(0, 0, sprSch10AA_Sheet1.NonEmptyRowCount, sprSch10AA_Sheet1.NonEmptyColumnCount, True)
        spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, True)
        spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, True)
        spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, True)
        spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, True)
        sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, True)
        sprMinorIncome_Sheet1.ClearRange(0, 0, sprMinorIncome_Sheet1.NonEmptyRowCount, sprMinorIncome_Sheet1.NonEmptyColumnCount, True)
        sprIncChargebleIT3_Sheet1.ClearRange(0, 0, sprIncChargebleIT3_Sheet1.NonEmptyRowCount, sprIncChargebleIT3_Sheet1.NonEmptyColumnCount, True)
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount, sprSchIFPartenerDetail_Sheet1.NonEmptyColumnCount, True)
        sprAdvanceTax_Sheet1.ClearRange(0, 0, sprAdvanceTax_Sheet1.NonEmptyRowCount, sprAdvanceTax_Sheet1.NonEmptyColumnCount, True)
        sprTDS16_Sheet1.ClearRange(0, 0, sprTDS16_Sheet1.NonEmptyRowCount, sprTDS16_Sheet1.NonEmptyColumnCount, True)
        sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, True)
        sprTDS26QB_Sheet1.ClearRange(0, 0, sprTDS26QB_Sheet1.NonEmptyRowCount, sprTDS26QB_Sheet1.NonEmptyColumnCount, True)
        sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, True)
        ' Only columns 1 to 4 are cleared here. Column 0 keeps its contents, unlike the full-width
        ' clears above.
        sprSetOffCY_Sheet1.ClearRange(0, 1, sprSetOffCY_Sheet1.NonEmptyRowCount, 4, True)
        sprOSOther_Sheet1.ClearRange(0, 0, sprOSOther_Sheet1.NonEmptyRowCount, sprOSOther_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdFSI_Sheet1.ClearRange(0, 0, sprITR2SchdFSI_Sheet1.NonEmptyRowCount, sprITR2SchdFSI_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchdTR_Sheet1.ClearRange(0, 0, sprITR2SchdTR_Sheet1.NonEmptyRowCount, sprITR2SchdTR_Sheet1.NonEmptyColumnCount, True)
        sprSchITR2FAA_Sheet1.ClearRange(0, 0, sprSchITR2FAA_Sheet1.NonEmptyRowCount, sprSchITR2FAA_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAB_Sheet1.ClearRange(0, 0, sprITR2SchFAB_Sheet1.NonEmptyRowCount, sprITR2SchFAB_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAC_Sheet1.ClearRange(0, 0, sprITR2SchFAC_Sheet1.NonEmptyRowCount, sprITR2SchFAC_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAD_Sheet1.ClearRange(0, 0, sprITR2SchFAD_Sheet1.NonEmptyRowCount, sprITR2SchFAD_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAE_Sheet1.ClearRange(0, 0, sprITR2SchFAE_Sheet1.NonEmptyRowCount, sprITR2SchFAE_Sheet1.NonEmptyColumnCount, True)
        sprITR2SchFAF_Sheet1.ClearRange(0, 0, sprITR2SchFAF_Sheet1.NonEmptyRowCount, sprITR2SchFAF_Sheet1.NonEmptyColumnCount, True)
        ' These two sheets use RowCount and ColumnCount rather than the non-empty counts, so the
        ' whole sheet area is cleared. For sprBPSec the clear starts at column 1, leaving column 0
        ' as it is.
        sprPTI_Sheet1.ClearRange(0, 0, sprPTI_Sheet1.RowCount, sprPTI_Sheet1.ColumnCount, True)
        sprBPSec_Sheet1.ClearRange(0, 1, sprBPSec_Sheet1.RowCount, sprBPSec_Sheet1.ColumnCount, True)
        ' Setting RowCount to 0 drops every row, and setting it back recreates that many blank
        ' rows. These detail lists restart with 2 or 1 empty entry rows, whatever they held
        ' before.
        sprOtherExemptDetails_Sheet1.RowCount = 0
        sprOtherExemptDetails_Sheet1.RowCount = 2
        sprSchICDS_Sheet1.RowCount = 0
        sprSchICDS_Sheet1.RowCount = 1
        sprPLDetails1_Sheet1.RowCount = 0
        sprPLDetails1_Sheet1.RowCount = 1
        sprPLDetails2_Sheet1.RowCount = 0
        sprPLDetails2_Sheet1.RowCount = 1
        sprPLDetails3_Sheet1.RowCount = 0
        sprPLDetails3_Sheet1.RowCount = 1
        sprPLDetails4_Sheet1.RowCount = 0
        sprPLDetails4_Sheet1.RowCount = 1
        ' The four amount boxes are reset to 0 rather than to empty text.
        txtBPSalary.Text = 0
        txtBPInterest.Text = 0
        txtBPCommission.Text = 0
        txtBPOther.Text = 0
        sprBankForeign_Sheet1.RowCount = 0
        sprBankForeign_Sheet1.RowCount = 1

        Dim objCtrl As TabPage
        ' For each tab page, every FpSpread directly on the page is checked by name. Grids not
        ' listed in the Select Case are skipped here and rely on the explicit clears above.
        For Each objCtrl In Me.TabControl1.TabPages
            For Each obj In objCtrl.Controls 'Clear Sheet1 
                If TypeOf obj Is FarPoint.Win.Spread.FpSpread Then
                    Dim spr As FarPoint.Win.Spread.FpSpread
                    spr = obj
                    Dim iRow As Integer = 0
                    Dim iCol As Integer
                    ' iRow and iCol give the first row and column to clear, so the leading label
                    ' columns stay intact. For example, sprLTCG keeps columns 0 to 3 and clears
                    ' from column 4 onward.
                    Select Case CType(obj, FarPoint.Win.Spread.FpSpread).Name
                        Case "sprCurrYearSetoff", "sprHouseProperty", "sprSetoffBfLosses", "sprBfCfLosses"
                            iCol = 1
                        Case "sprSch80IA", "sprSch80IB", "sprCGSetOffLOsses"
                            iCol = 2
                        Case "sprSCHAMT", "spr80ICIE"
                            iCol = 3
                        Case "sprLTCG", "sprSTCG", "sprOI"
                            iCol = 4
                        Case "sprSchAL", "sprSchBP"
                            iCol = 5
                        ' In this grid column 2 of rows 0 and 1 is blanked by hand, and the loop
                        ' then starts at row 3. Row 2 is left unchanged.
                        Case "sprITR2Sch5A"
                            spr.ActiveSheet.Cells(0, 2).Text = ""
                            spr.ActiveSheet.Cells(1, 2).Text = ""
                            iRow = 3
                            iCol = 2
                        ' Here column 5 of rows 0 and 1 is blanked, and the loop covers rows 7
                        ' onward from column 1. Rows 2 to 6 keep their contents.
                        Case "sprSchAMTC16"
                            spr.ActiveSheet.Cells(0, 5).Text = ""
                            spr.ActiveSheet.Cells(1, 5).Text = ""
                            iRow = 7
                            iCol = 1
                        Case Else
                            ' Continue For moves on to the next control on the page without
                            ' clearing anything.
                            Continue For
                    End Select
                    ' If NonEmptyRowCount is not greater than iRow, the range is empty and the
                    ' loop body never runs. For example, with iRow = 7 and 5 non-empty rows,
                    ' nothing is cleared.
                    For i As Integer = iRow To spr.ActiveSheet.NonEmptyRowCount - 1
                        For j As Integer = iCol To spr.ActiveSheet.NonEmptyColumnCount - 1
                            ' Check box cells are reset to unchecked through Value, since blanking
                            ' their Text alone would not clear the tick.
                            If TypeOf spr.ActiveSheet.Cells(i, j).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                                spr.ActiveSheet.Cells(i, j).Value = False
                            End If
                            ' Cells that hold a formula keep it, so computed totals recalculate
                            ' from the cleared inputs. Only cells whose Formula is empty get their
                            ' text blanked.
                            If CType(spr.ActiveSheet.Cells(i, j).Formula, String) = "" Then
                                spr.ActiveSheet.Cells(i, j).Text = ""
                            End If
                        Next
                    Next
                End If

            Next

            ' Each tab page is passed in turn to ClearControlText. The grid resets that follow sit
            ' inside the same tab-page loop, so they are repeated once per page, and the state
            ' after the last pass is what remains.
            ClearControlText(objCtrl)
            sprAOPDetails_Sheet1.RowCount = 0
            sprAOPDetails_Sheet1.RowCount = 2
            sprImmovableAsset_Sheet1.RowCount = 0
            sprImmovableAsset_Sheet1.RowCount = 2

            sprSTCG1_Sheet1.ClearRange(0, 0, sprSTCG1_Sheet1.NonEmptyRowCount, sprSTCG1_Sheet1.NonEmptyColumnCount, True)
            sprSTCG2_Sheet1.ClearRange(0, 0, sprSTCG2_Sheet1.NonEmptyRowCount, sprSTCG2_Sheet1.NonEmptyColumnCount, True)
            sprSTCG3_Sheet1.ClearRange(0, 0, sprSTCG3_Sheet1.NonEmptyRowCount, sprSTCG3_Sheet1.NonEmptyColumnCount, True)
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, True)
            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            sprOtherAllowanceDetails_Sheet1.RowCount = 0
            sprOtherAllowanceDetails_Sheet1.RowCount = 2

            ' All nine deduction lists are first emptied and then given a single blank row each.
            sprCGDeduction54_Sheet1.RowCount = 0
            sprCGDeduction54B_Sheet1.RowCount = 0
            sprCGDeduction54D_Sheet1.RowCount = 0
            sprCGDeduction54EC_Sheet1.RowCount = 0
            sprCGDeduction54EE_Sheet1.RowCount = 0
            sprCGDeduction54F_Sheet1.RowCount = 0
            sprCGDeduction54G_Sheet1.RowCount = 0
            sprCGDeduction54GA_Sheet1.RowCount = 0
            sprCGDeduction115F_Sheet1.RowCount = 0

            sprCGDeduction54_Sheet1.RowCount = 1
            sprCGDeduction54B_Sheet1.RowCount = 1
            sprCGDeduction54D_Sheet1.RowCount = 1
            sprCGDeduction54EC_Sheet1.RowCount = 1
            sprCGDeduction54EE_Sheet1.RowCount = 1
            sprCGDeduction54F_Sheet1.RowCount = 1
            sprCGDeduction54G_Sheet1.RowCount = 1
            sprCGDeduction54GA_Sheet1.RowCount = 1
            sprCGDeduction115F_Sheet1.RowCount = 1

            ' One ButtonCellType instance labelled "Details" is shared by every detail cell below.
            ' Reassigning it restores the button even if the cell type was changed while data was
            ' entered.
            Dim objbutton As New ButtonCellType()
            objbutton.Text = "Details"

            ' The detail button cells on the short-term sheet are reset to the string "0".
            sprSTCG_Sheet1.Cells(11, 4).CellType = objbutton
            sprSTCG_Sheet1.Cells(11, 4).Value = "0"
            sprSTCG_Sheet1.Cells(60, 4).CellType = objbutton
            sprSTCG_Sheet1.Cells(60, 4).Value = "0"
            sprSTCG_Sheet1.Cells(63, 4).CellType = objbutton
            sprSTCG_Sheet1.Cells(63, 4).Value = "0"
            sprSTCG_Sheet1.Cells(66, 4).CellType = objbutton
            sprSTCG_Sheet1.Cells(66, 4).Value = "0"
            ' Each detail panel is hidden and its matching deduction sheet is cleared together
            ' with it, so a hidden panel never keeps old rows.
            pnlLTCG1.Visible = False
            sprDeduct1_Sheet1.ClearRange(0, 0, sprDeduct1_Sheet1.NonEmptyRowCount, sprDeduct1_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG2.Visible = False
            sprDeduct2_Sheet1.ClearRange(0, 0, sprDeduct2_Sheet1.NonEmptyRowCount, sprDeduct2_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG31.Visible = False
            sprDeduct31_Sheet1.ClearRange(0, 0, sprDeduct31_Sheet1.NonEmptyRowCount, sprDeduct31_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG4.Visible = False
            sprDeduct4_Sheet1.ClearRange(0, 0, sprDeduct4_Sheet1.NonEmptyRowCount, sprDeduct4_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG51.Visible = False
            sprDeduct51_Sheet1.ClearRange(0, 0, sprDeduct51_Sheet1.NonEmptyRowCount, sprDeduct51_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG6.Visible = False
            sprDeduct6_Sheet1.ClearRange(0, 0, sprDeduct6_Sheet1.NonEmptyRowCount, sprDeduct6_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG7.Visible = False
            sprDeduct7_Sheet1.ClearRange(0, 0, sprDeduct7_Sheet1.NonEmptyRowCount, sprDeduct7_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG8.Visible = False
            sprDeduct8_Sheet1.ClearRange(0, 0, sprDeduct8_Sheet1.NonEmptyRowCount, sprDeduct8_Sheet1.NonEmptyColumnCount, True)
            pnlLTCG9.Visible = False
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, True)

            ' The long-term sheet's button cells are reset to the integer 0, unlike the string "0"
            ' used on the short-term sheet.
            sprLTCG_Sheet1.Cells(11, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(11, 4).Value = 0
            sprLTCG_Sheet1.Cells(17, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(17, 4).Value = 0
            sprLTCG_Sheet1.Cells(27, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(27, 4).Value = 0
            sprLTCG_Sheet1.Cells(37, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(37, 4).Value = 0
            sprLTCG_Sheet1.Cells(42, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(42, 4).Value = 0
            sprLTCG_Sheet1.Cells(57, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(57, 4).Value = 0
            sprLTCG_Sheet1.Cells(80, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(80, 4).Value = 0
            sprLTCG_Sheet1.Cells(83, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(83, 4).Value = 0
            sprLTCG_Sheet1.Cells(86, 4).CellType = objbutton
            sprLTCG_Sheet1.Cells(86, 4).Value = 0

            ' The trimmed year text is shown in txtAY. The civil code box is set to its second
            ' entry, index 1.
            txtAY.Text = strAY.Trim
            cboCivilCode.SelectedIndex = 1
            ' Mid with start 1 and length 4 takes the first four characters. For example,
            ' "2018-19" gives "2018".
            strAssessmentYear = Mid(txtAY.Text, 1, 4)

        Next
    End Sub
    ''' <summary>
    ''' Looks up the selected name in the master table's auditor rows by Col17 and copies membership
    ''' number, PAN and firm name from Col11, Col4 and Col5 of the first match. If no row matches,
    ''' the three fields keep their previous values.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        ' Each single quote in the name is doubled so that it cannot end the SQL string literal
        ' early.
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & txtAuditorName.Text.Replace("'", "''") & "'"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' IIf picks "" for a DBNull column, so a missing value in the table shows as an empty
            ' box.
            txtAuditorMembershipNo.Text = IIf(IsDBNull(dt.Rows(0)("Col11")), "", dt.Rows(0)("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(dt.Rows(0)("Col4")), "", dt.Rows(0)("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(dt.Rows(0)("Col5")), "", dt.Rows(0)("Col5"))
        End If
    End Sub

    Private Sub PicSave_Click(sender As Object, e As EventArgs) Handles PicSave.Click
        Dim strFileName, strFilePath As String
        Dim XMLFile As String
        ' The flag is set to True before any of the checks below, so it stays True even when the
        ' save exits early.
        blnSaveReturn = True
        ' This is a string comparison, which works for these years because they share the fixed
        ' "YYYY-YY" layout. For example, "2018-19" sorts below "2019-20" and goes on to save,
        ' while "2019-20" or "2020-21" shows the message and exits.
        If txtAY.Text >= "2019-20" Then
            MsgBox("Return form For A.Y. 2019-20 is not notified." & vbCrLf & "We are providing the ITR Return Form temporarily for A.Y. 2018-19 in OLD Format. Hence this form will Not be Saved. New Form will be updated ASAP.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' With no shared folder configured there is nowhere to write the file, so the save stops
        ' here.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        If cboReturnType.Text = "Revised" Then
            strFileName = DBPath & "\ITR\ITR-3" & " " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFileName = DBPath & "\ITR\ITR-3" & " " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFileName = DBPath & "\ITR\ITR-3" & " " & intAssesseeNo & " " & strAY & "D"
        Else
            strFileName = DBPath & "\ITR\ITR-3" & " " & intAssesseeNo & " " & strAY
        End If
        strFilePath = DBPath & "\ITR"
        ' The ITR subfolder is created on first use. Any existing file with the same name is
        ' deleted before GenerateXML is given the path.
        If Not FileIO.FileSystem.DirectoryExists(strFilePath) Then FileIO.FileSystem.CreateDirectory(strFilePath)
        If FileIO.FileSystem.FileExists(strFileName) Then FileIO.FileSystem.DeleteFile(strFileName)
        XMLFile = strFileName
        GenerateXML(XMLFile)

        ' When blnSaveinDB is set, the same file path is also handed to clsSaveXMLtoDB under
        ' schema name "ITR3".
        If blnSaveinDB Then
            Dim strschema As String = "ITR3"
            Dim objexcelclass As New clsSaveXMLtoDB
            objexcelclass.savefilestoDB(strschema, XMLFile)
        End If
        ' The label is updated after GenerateXML and the optional database step have both
        ' returned.
        lblFillFrom.Text = "Data Saved"
        lblFillFrom.ForeColor = Color.Red

    End Sub

    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        ' Validation is handed to CheckXMLFileForValidation with argument 0.
        CheckXMLFileForValidation(0)
    End Sub
End Class
