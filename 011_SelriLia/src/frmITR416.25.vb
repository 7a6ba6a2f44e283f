' This partial form class handles three toolbar actions for the return form: it generates the
' return XML and then runs cross-schedule consistency checks, it prints a preview, and it imports
' a saved return XML back into the grids and text boxes. ImportFromXML loads the file, registers
' the namespace prefix, and calls one importer per schedule in a fixed order. It then calls the
' Change handlers of many FarPoint Spread grids directly so their dependent totals are recomputed
' from the imported cells. The click handlers share form-level state such as strAY, LicenseType,
' intAssesseeNo, blnSaveReturn and strsql, and send errors to ClsError.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a message into column 0 of the validation grid at IntRowNum. Below 50 rows the sheet
    ''' is not grown, so IntRowNum must already lie inside the existing rows. From 50 rows on, each
    ''' call adds one row before writing.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub

    Private Sub PicGenerateXML_Click(sender As System.Object, e As System.EventArgs) Handles PicGenerateXML.Click
        On Error GoTo L1
        ' This is a string comparison of year labels, so the fixed-width leading year decides the
        ' order and any later label stops generation here.
        If strAY >= "2017-18" Then
            MsgBox("Retun form in Old Format of AY 2016-17. New ITR form for AY 2017-18 is not yet Notified from DIT. Once it notified, will be updated in s/w.", vbInformation + vbOKOnly)
            Exit Sub
        End If
        ' Generation continues only for license type "P"; every other value shows the message and
        ' exits.
        If LicenseType <> "P" Then
            MsgBox("Contact Northwind Softworks to subscriber e-Return Support.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The shared save flag is cleared before generation starts.
        blnSaveReturn = False

        ' The checks below run after the XML is generated and validated. They never stop
        ' generation; their findings are gathered in FinalMsg and shown together.
        Call GenerateXML("")
        Call CheckXMLFileForValidation(1)

        Dim FinalMsg As String
        Dim strSoftwareNameSelected As String
        FinalMsg = ""

        ' Val yields 0 for an empty cell. For example, a balance total income of 5,200,000 with
        ' row 14 column 5 of Schedule AL empty adds this warning.
        If Val(sprSchAL_Sheet1.Cells(14, 5).Value) = 0 And (Val((txtBalanceTotalIncome.Text)) > 5000000.0#) Then
            FinalMsg = FinalMsg & "* Total Income is greater than 50 Lakhs,but Schedule AL is not filled." & vbCrLf
        End If

        If Len(txtBankAcNumber.Text) > 5 Then
            ' Finds other assessees whose saved bank rows use the same account number, excluding
            ' the current one. Backslashes are doubled and single quotes doubled before the number
            ' goes into the literal. The lookup runs only when the entered number is longer than 5
            ' characters.
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(txtBankAcNumber.Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            strSoftwareNameSelected = Connect.Getsqlvalue(strsql, Nothing).ToString
            If strSoftwareNameSelected <> "" Then
                FinalMsg = FinalMsg & "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strSoftwareNameSelected.ToString() & "' please check." & vbCrLf
            End If
        End If

        ' The warning is added only when all six balance-sheet cells are zero.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(81, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(86, 6).Value) = 0 Then
            FinalMsg = FinalMsg & "* Please ensure that the relevant fields of Profit & Loss and Balance Sheet (if account not maintained then point no.6) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
        End If

        ' A balance-sheet total of zero together with a positive P&L figure in row 31 means only
        ' the P&L was filled.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(31, 6).Value) > 0 Then
            FinalMsg = FinalMsg & "* You have filled Profit & Loss a/c but Balance Sheet is not filled." & vbCrLf
        End If

        ' Gross profit in row 136 with no gross receipts in row 133 triggers the warning.
        If Val(sprPLAccount_Sheet1.Cells(136, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(133, 6).Value) = 0 Then
            FinalMsg = FinalMsg & "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered." & vbCrLf
        End If

        ' The five Schedule BP amounts in rows 4, 5, 6, 7 and 13 are summed. The warning appears
        ' only when that sum is positive and the P&L credit in row 25 is smaller. For example, a
        ' P&L credit of 80,000 against BP amounts of 50,000 and 40,000 gives a sum of 90,000, so
        ' it is reported.
        If Val(sprPLAccount_Sheet1.Cells(25, 6).Value) < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value) And Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value) > 0 Then
            FinalMsg = FinalMsg & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(25, 6).Value).ToString() & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(13, 5).Value)).ToString() & vbCrLf
        End If

        ' This check and the three after it compare one Schedule BP reduction with the total of
        ' the schedule where that income must be offered. Each reports only when the BP amount is
        ' larger.
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val((txtTotalAnnualLetableValue.Text)) Then
            FinalMsg = FinalMsg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString() & "  should be fully offered in Schedule HP Rs. " & Val((txtTotalAnnualLetableValue.Text)).ToString() & vbCrLf
        End If

        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtSalaryIncome.Text) Then
            FinalMsg = FinalMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString() & "  should be fully offered in Schedule Salary Rs. " & Val(txtSalaryIncome.Text).ToString() & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
            FinalMsg = FinalMsg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString() & "  should be fully offered in Schedule Other Sources Rs. " & Val(txtTotalOtherSourcesIncome.Text).ToString() & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(13, 5).Value) > Val(txtISchEITotal.Text) Then
            FinalMsg = FinalMsg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(13, 5).Value).ToString() & "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString() & vbCrLf
        End If
        ' One message box shows every collected warning, and only when at least one was found.
        If FinalMsg <> "" Then
            MsgBox(FinalMsg, MsgBoxStyle.Information)
        End If

L0:
        Exit Sub
' Any runtime error in the handler jumps here. It is logged and reported, and Resume L0 leaves the
' sub, so any checks not yet run are skipped.
L1:
        Call ClsError.LogError("frmITR416 - PicGenerateXML_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicPreview_Click(sender As System.Object, e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo L1

        Call WordPrint()
        ' The cursor is reset after WordPrint returns.
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR416 - PicPreview_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicImportXML_Click(sender As System.Object, e As System.EventArgs) Handles PicImportXML.Click

        Me.Cursor = Cursors.WaitCursor
        Dim iRes As Integer, sFilePath As String, xObjDoc As OpenFileDialog

        xObjDoc = New OpenFileDialog
        xObjDoc.DefaultExt = ".xml"
        xObjDoc.Filter = "XML File (*.xml)|*.xml"
        ' ShowDialog's result is compared with DialogResult.Cancel to detect cancellation.
        iRes = xObjDoc.ShowDialog

        ' Cancelling restores the cursor and exits before ClearForm, so the entries already on the
        ' form stay intact.
        If iRes = DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ClearForm()

        sFilePath = xObjDoc.FileName

        Call ImportFromXML(sFilePath)
        ' The label marks the form's current data as having come from an XML import.
        lblFillFrom.Text = "From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ImportFromXML(ByVal FileName As String)
        Dim XMLDoc As XmlDocument
        XMLDoc = New XmlDocument
        ' With no resolver, loading does not fetch external DTDs or entities referenced by the
        ' file.
        XMLDoc.XmlResolver = Nothing
        Call XMLDoc.Load(FileName)

        Dim ParentNodeName As String

        ' This prefix, with its trailing colon, is passed with each section name to the importers.
        ' It matches the prefix registered on xmlNS below.
        ParentNodeName = "ITRForm:"

        Dim xmlNS As XmlNamespaceManager
        xmlNS = New XmlNamespaceManager(XMLDoc.NameTable)
        ' Queries that use the "ITRForm:" prefix resolve through this manager, so the prefix name
        ' must match ParentNodeName.
        xmlNS.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")

        Call ImportPartA_GEN1(XMLDoc, ParentNodeName, "PartA_GEN1", xmlNS)
        Call ImportPartA_GEN2(XMLDoc, ParentNodeName, "PartA_GEN2", xmlNS)
        Call ImportPARTA_BS(XMLDoc, ParentNodeName, "PARTA_BS", xmlNS)
        Call ImportPartA_PL(XMLDoc, ParentNodeName, "PARTA_PL", xmlNS)

        Call ImportPartA_OI(XMLDoc, ParentNodeName, "PARTA_OI", xmlNS)
        Call ImportPARTA_QD(XMLDoc, ParentNodeName, "PARTA_QD", xmlNS)
        Call ImportVerification_TRP_SchS(XMLDoc, ParentNodeName, xmlNS)
        Call ImportScheduleHP(XMLDoc, ParentNodeName, "ScheduleHP", xmlNS)
        Call ImportITR4ScheduleBP(XMLDoc, ParentNodeName, "ITR4ScheduleBP", xmlNS)
        Call ImportScheduleDPM(XMLDoc, ParentNodeName, "ScheduleDPM", xmlNS)
        Call ImportScheduleDOA(XMLDoc, ParentNodeName, "ScheduleDOA", xmlNS)

        Call ImportScheduleDEP_DCG(XMLDoc, ParentNodeName, xmlNS)
        Call ImportScheduleESR_OS(XMLDoc, ParentNodeName, xmlNS)

        Call ImportScheduleCGFor23(XMLDoc, ParentNodeName, "ScheduleCGFor23", xmlNS)
        ' Capital-gain totals are calculated right after the capital gains schedule is imported
        ' and before the loss set-off and carry-forward schedules are imported.
        Call CalculateTotalCG()
        Call ImportScheduleCYLA(XMLDoc, ParentNodeName, "ScheduleCYLA", xmlNS)
        Call ImportScheduleBFLA(XMLDoc, ParentNodeName, "ScheduleBFLA", xmlNS)
        Call ImportScheduleCFL(XMLDoc, ParentNodeName, "ScheduleCFL", xmlNS)
        Call ImportITR4ScheduleUD(XMLDoc, ParentNodeName, xmlNS)
        Call ImportSchedule10A(XMLDoc, ParentNodeName, "Schedule10A", xmlNS)
        Call ImportSchedule10AA(XMLDoc, ParentNodeName, "Schedule10AA", xmlNS)

        Call ImportSchedule80G(XMLDoc, ParentNodeName, "Schedule80G", xmlNS)
        Call ImportSchedule80_IA(XMLDoc, ParentNodeName, "Schedule80_IA", xmlNS)
        Call ImportSchedule80_IB(XMLDoc, ParentNodeName, "Schedule80_IB", xmlNS)
        Call ImportSchedule80_IC(XMLDoc, ParentNodeName, "Schedule80_IC", xmlNS)
        Call ImportScheduleVIA(XMLDoc, ParentNodeName, "ScheduleVIA", xmlNS)

        Call ImportITRScheduleAMT(XMLDoc, ParentNodeName, "ITRScheduleAMT", xmlNS)
        Call ImportScheduleAMTC16(XMLDoc, ParentNodeName, "ITRScheduleAMTC", xmlNS)

        Call ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(XMLDoc, ParentNodeName, xmlNS)
        ' These Change handlers are called directly with a synthetic event for cell 0,0 of each
        ' grid, so each grid's totals are recalculated from the newly imported TDS and TCS rows.
        Call sprTDS26QB_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        Call sprTDS16_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        Call sprTDS16A_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        Call sprTCS_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

        Call ImportItrScheduleFsiAy2014(XMLDoc, ParentNodeName, "ItrScheduleFsiAy2014", xmlNS)
        Call ImportScheduleTR1(XMLDoc, ParentNodeName, "ScheduleTR1", xmlNS)
        Call ImportScheduleFA(XMLDoc, ParentNodeName, "ScheduleFA", xmlNS)
        Call ImportSchedule5A2014(XMLDoc, ParentNodeName, "Schedule5A2014", xmlNS)
        Call ImportScheduleAL(XMLDoc, ParentNodeName, "ScheduleAL", xmlNS)
        ' The total-income and tax-computation parts are imported after all the schedules they
        ' summarise.
        Call ImportPartB_TI(XMLDoc, ParentNodeName, "PartB-TI", xmlNS)
        Call ImportPartB_TTI(XMLDoc, ParentNodeName, "PartB_TTI", xmlNS)

        ' After every section is imported, the capital-gain deduction and 80G grids recompute
        ' their totals through their Change handlers.
        Call sprCGDeduct_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCGDeduct), 0, 0))
        Call spr80GA_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), 0, 0))
        Call spr80GB_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), 0, 0))
        Call spr80GC_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), 0, 0))
        Call spr80GD_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), 0, 0))

        ' Grids for income chargeable at special rates and the Schedule 10A and 10AA deductions
        ' are recalculated the same way.
        Call sprIncChargebleIT3_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        Call sprSch10A_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        Call sprSch10AA_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))

        Call sprSchIFPartenerDetail_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        Call sprAdvanceTax_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        ' The TDS and TCS handlers run a second time here, after the Part B imports and the other
        ' recalculations, so their totals reflect the final state of the form.
        Call sprTDS16_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        Call sprTCS_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        Call sprTDS16A_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        Call sprITR2SchdTR_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub

End Class
