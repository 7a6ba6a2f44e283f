' Fills the ITR4 return form from the XML return file the user picks, and copies spreadsheet cells
' into one page of the report preview. The click handler clears the form and then calls
' ImportFromXML. ImportFromXML loads the document, registers the ITRForm namespace prefix, and
' hands the document, prefix and manager to one import routine per section in a fixed order.
' Between and after those imports it calls CalculateTotalCG and the Change handlers of many grids.
' PreviewPage21 copies Schedule 5A and Schedule AL cells into named text objects of
' ReportToPreview.
Imports System.Xml

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage21()
        ' Any failing statement is skipped and the next one runs. A report field or cell that
        ' cannot be set does not stop the rest of the page.
        On Error Resume Next
        ' The spouse section is copied only when the combo's text is exactly "Yes".
        If cboYesNo.Text = "Yes" Then
            SetCrText(ReportToPreview, "txtSch5ANameOfSpouse", sprITR2Sch5A_Sheet1.Cells(0, 2).Text)
            SetCrText(ReportToPreview, "txtsch5APANofSpouse", sprITR2Sch5A_Sheet1.Cells(1, 2).Text)
            ' The data grid starts at row 3 and column 2, and the field name is built from
            ' offsets. Row 3, column 2 gives "txt5a11", and row 4, column 3 gives "txt5a22". If
            ' the sheet has fewer than four non-empty rows, the loop does not run. Val turns blank
            ' or non-numeric text into 0.
            For intRow = 3 To sprITR2Sch5A_Sheet1.NonEmptyRowCount - 1
                For intCol = 2 To sprITR2Sch5A_Sheet1.NonEmptyColumnCount - 1
                    SetCrText(ReportToPreview, "txt5a" & (intRow - 2).ToString & (intCol - 1).ToString, Val(sprITR2Sch5A_Sheet1.Cells(intRow, intCol).Value))
                Next
            Next
        End If
        ' Column 5 of Schedule AL goes to Text3810 through Text3821. Row 2 goes to Text3811 and
        ' row 3 to Text3810. Rows 4 and 5 are not copied, and rows 6 to 15 map in order to
        ' Text3812 to Text3821.
        SetCrText(ReportToPreview, "Text3811", sprSchAL_Sheet1.Cells(2, 5).Text)
        SetCrText(ReportToPreview, "Text3810", sprSchAL_Sheet1.Cells(3, 5).Text)
        SetCrText(ReportToPreview, "Text3812", sprSchAL_Sheet1.Cells(6, 5).Text)
        SetCrText(ReportToPreview, "Text3813", sprSchAL_Sheet1.Cells(7, 5).Text)
        SetCrText(ReportToPreview, "Text3814", sprSchAL_Sheet1.Cells(8, 5).Text)
        SetCrText(ReportToPreview, "Text3815", sprSchAL_Sheet1.Cells(9, 5).Text)
        SetCrText(ReportToPreview, "Text3816", sprSchAL_Sheet1.Cells(10, 5).Text)
        SetCrText(ReportToPreview, "Text3817", sprSchAL_Sheet1.Cells(11, 5).Text)
        SetCrText(ReportToPreview, "Text3818", sprSchAL_Sheet1.Cells(12, 5).Text)
        SetCrText(ReportToPreview, "Text3819", sprSchAL_Sheet1.Cells(13, 5).Text)
        SetCrText(ReportToPreview, "Text3820", sprSchAL_Sheet1.Cells(14, 5).Text)
        SetCrText(ReportToPreview, "Text3821", sprSchAL_Sheet1.Cells(15, 5).Text)
    End Sub

    Private Sub PicImportXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        ' The cancel branch resets the cursor itself because it leaves the method before the final
        ' reset.
        Me.Cursor = Cursors.WaitCursor
        Dim fdlg As New OpenFileDialog
        fdlg.DefaultExt = ".xml"
        fdlg.Filter = "XML File (*.xml)|*.xml"
        If fdlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' The form is cleared first so that values from a previous return do not remain
            ' alongside the imported ones.
            ClearForm()
            ImportFromXML(fdlg.FileName)
            ' The label tells the user that the current data came from an XML import.
            lblFillFrom.Text = "From Import XML"
            lblFillFrom.ForeColor = Color.Blue
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ImportFromXML(ByVal FileName As String)
        Dim xmlDoc_Master As New XmlDocument
        ' The whole file is parsed here, and a malformed file raises an exception at this call.
        xmlDoc_Master.Load(FileName)
        ' This prefix, colon included, is passed to every importer. It must match the prefix
        ' registered on the namespace manager below.
        Dim strSchemaName As String = "ITRForm:"

        'Namespace Manager
        Dim nsmgr As New XmlNamespaceManager(xmlDoc_Master.NameTable)
        ' The prefix is registered so that prefixed queries can resolve against this namespace
        ' URI. Elements in any other namespace would not match those queries.
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")

        '**************** IMPORT MASTER ITR4 *******************
        ImportPartA_GEN1(xmlDoc_Master, strSchemaName, "PartA_GEN1", nsmgr)
        ' Most importers also receive the element name of their section. The four calls that
        ' receive no name handle several sections together.
        ImportPartA_GEN2(xmlDoc_Master, strSchemaName, "PartA_GEN2", nsmgr)
        ImportPARTA_BS(xmlDoc_Master, strSchemaName, "PARTA_BS", nsmgr)
        ImportPartA_PL(xmlDoc_Master, strSchemaName, "PARTA_PL", nsmgr)
        ImportPartA_OI(xmlDoc_Master, strSchemaName, "PARTA_OI", nsmgr)
        ImportPARTA_QD(xmlDoc_Master, strSchemaName, "PARTA_QD", nsmgr)
        ImportVerification_TRP_SchS(xmlDoc_Master, strSchemaName, nsmgr)
        ImportScheduleHP(xmlDoc_Master, strSchemaName, "ScheduleHP", nsmgr)
        ImportITR4ScheduleBP(xmlDoc_Master, strSchemaName, "ITR4ScheduleBP", nsmgr)
        ImportScheduleDPM(xmlDoc_Master, strSchemaName, "ScheduleDPM", nsmgr)
        ImportScheduleDOA(xmlDoc_Master, strSchemaName, "ScheduleDOA", nsmgr)
        ImportScheduleDEP_DCG(xmlDoc_Master, strSchemaName, nsmgr)
        ImportScheduleESR_OS(xmlDoc_Master, strSchemaName, nsmgr)
        ImportScheduleCGFor23(xmlDoc_Master, strSchemaName, "ScheduleCGFor23", nsmgr)
        ' CalculateTotalCG runs right after the capital gains schedule is imported and before the
        ' loss set-off schedules are read.
        CalculateTotalCG()
        ImportScheduleCYLA(xmlDoc_Master, strSchemaName, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(xmlDoc_Master, strSchemaName, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(xmlDoc_Master, strSchemaName, "ScheduleCFL", nsmgr)
        ImportITR4ScheduleUD(xmlDoc_Master, strSchemaName, "ITR4ScheduleUD", nsmgr)
        ImportSchedule10A(xmlDoc_Master, strSchemaName, "Schedule10A", nsmgr)
        ImportSchedule10AA(xmlDoc_Master, strSchemaName, "Schedule10AA", nsmgr)
        ImportSchedule80G(xmlDoc_Master, strSchemaName, "Schedule80G", nsmgr)
        ImportSchedule80_IA(xmlDoc_Master, strSchemaName, "Schedule80_IA", nsmgr)
        ImportSchedule80_IB(xmlDoc_Master, strSchemaName, "Schedule80_IB", nsmgr)
        ImportSchedule80_IC(xmlDoc_Master, strSchemaName, "Schedule80_IC", nsmgr)
        ImportScheduleVIA(xmlDoc_Master, strSchemaName, "ScheduleVIA", nsmgr)
        ImportITRScheduleAMT(xmlDoc_Master, strSchemaName, "ITRScheduleAMT", nsmgr)
        ImportITRScheduleAMTC(xmlDoc_Master, strSchemaName, "ITRScheduleAMTC", nsmgr)
        ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(xmlDoc_Master, strSchemaName, nsmgr)
        ' Each Change handler is called directly with a new sender and a change at cell 0,0. This
        ' makes each handler run over the imported grid as if the user had edited it.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))

        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ImportItrScheduleFsiAy2014(xmlDoc_Master, strSchemaName, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleTR1(xmlDoc_Master, strSchemaName, "ScheduleTR1", nsmgr)
        ImportScheduleFA(xmlDoc_Master, strSchemaName, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(xmlDoc_Master, strSchemaName, "Schedule5A2014", nsmgr)
        ImportScheduleAL(xmlDoc_Master, strSchemaName, "ScheduleAL", nsmgr)
        ' The element name is passed with a hyphen, unlike the other section names.
        ImportPartB_TI(xmlDoc_Master, strSchemaName, "PartB-TI", nsmgr)
        ImportPartB_TTI(xmlDoc_Master, strSchemaName, "PartB_TTI", nsmgr)
        ' These handlers run after the Part B imports, so they see every section imported so far.
        sprCGDeduct_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCGDeduct), 0, 0))
        spr80GA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), 0, 0))
        spr80GB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), 0, 0))
        spr80GC_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), 0, 0))
        spr80GD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), 0, 0))
        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        sprSch10A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10A), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
        sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        ' The sprTDS16, sprTCS and sprTDS16A handlers run a second time here, after the later
        ' schedules have been imported.
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub
End Class
