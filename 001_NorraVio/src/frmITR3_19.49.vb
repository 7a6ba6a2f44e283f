' Loads a saved income-tax return XML file into the ITR-3 form's sheets, and chooses the SQL or
' MySQL routine when the form's details are saved. The import binds one namespace prefix and
' passes it, with the document, to a fixed sequence of per-schedule importers. Between groups of
' importers, it runs sheet change handlers with a synthetic event so that dependent totals and
' displays are rebuilt from the imported cells.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Import "
    ''' <summary>
    ''' Fills the form from a saved file in one pass. Each importer receives the same document,
    ''' prefix and namespace manager. They run in a fixed order because later groups, such as Part
    ''' B-TI and TTI, come after the schedules whose sheets they follow on the form.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        Dim xmlDoc = New XmlDocument
        ' The file is loaded before any handler is detached, so a file that cannot be read or
        ' parsed stops the import with the form's event wiring unchanged.
        xmlDoc.Load(FileName)

        ' Detached for the whole import so that changes to the return-type combo made while values
        ' are set do not run its handler midway. It is reattached at the end.
        RemoveHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged

        ' Prefix prepended by the importers to element names. It must match the prefix registered
        ' with nsMgr below, or their prefixed queries would not resolve.
        Dim strRoot As String = "ITRForm:"

        Dim nsMgr As XmlNamespaceManager = New XmlNamespaceManager(xmlDoc.NameTable)
        nsMgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")

        'PartA general
        ImportPartA_GEN1(xmlDoc, strRoot, "PartA_GEN1", nsMgr)
        ImportPartA_GEN2(xmlDoc, strRoot, "PartA_GEN2", nsMgr) 'Auditors & Accountant Detail (Name, address Membership Number, & Address of Partern


        'Part A   Information from PART A Schedule BS, PL, OI ,QD
        ImportPARTA_BS(xmlDoc, strRoot, "PARTA_BS", nsMgr)
        ImportPartA_PL(xmlDoc, strRoot, "PARTA_PL", nsMgr)
        ImportPartA_OI(xmlDoc, strRoot, "PARTA_OI", nsMgr)
        ImportPARTA_QD(xmlDoc, strRoot, "PARTA_QD", nsMgr)

        'Part A   Information from Verification and Schedule-TRP
        ImportVerification_TRP_SchS(xmlDoc, strRoot, nsMgr)

        'Import Schedule HP
        ImportScheduleHP(xmlDoc, strRoot, "ScheduleHP", nsMgr)

        'ImportScheduleBP
        ImportITR3ScheduleBP(xmlDoc, strRoot, "ITR3ScheduleBP", nsMgr)

        'Import Schedule DPM
        ImportScheduleDPM(xmlDoc, strRoot, "ScheduleDPM", nsMgr)

        'Import Schedule Part-A-DOA
        ImportScheduleDOA(xmlDoc, strRoot, "ScheduleDOA", nsMgr)

        'Import Schedule Part-A-DEP and DCG
        ImportScheduleDEP_DCG(xmlDoc, strRoot, nsMgr)

        'Import ScheduleESR and OS
        ImportScheduleESR_OS(xmlDoc, strRoot, nsMgr)

        'Schedule-CG
        ImportScheduleCGFor23(xmlDoc, strRoot, "ScheduleCGFor23", nsMgr)
        ' Capital-gain totals are computed directly after Schedule CG is filled, ahead of the loss
        ' set-off schedules (CYLA, BFLA, CFL) imported next.
        CalculateTotalCG()

        'Import ScheduleCYLA
        ImportScheduleCYLA(xmlDoc, strRoot, "ScheduleCYLA", nsMgr)

        'Import ScheduleBFLA
        ImportScheduleBFLA(xmlDoc, strRoot, "ScheduleBFLA", nsMgr)


        'Schedule CFL
        ImportScheduleCFL(xmlDoc, strRoot, "ScheduleCFL", nsMgr)

        'Schedule UD
        ImportITR3ScheduleUD(xmlDoc, strRoot, nsMgr)

        'Schedule 10AA
        ImportSchedule10AA(xmlDoc, strRoot, "Schedule10AA", nsMgr)

        'Schedule 80G
        ImportSchedule80G(xmlDoc, strRoot, "Schedule80G", nsMgr)

        'ImportSchedule80-IA
        ImportSchedule80_IA(xmlDoc, strRoot, "Schedule80_IA", nsMgr)
        'ImportSchedule80-IB
        ImportSchedule80_IB(xmlDoc, strRoot, "Schedule80_IB", nsMgr)
        'ImportSchedule80-IC
        ImportSchedule80_IC(xmlDoc, strRoot, "Schedule80_IC", nsMgr)

        'Schedule-VI-A
        ImportScheduleVIA(xmlDoc, strRoot, "ScheduleVIA", nsMgr)


        'Schedule-AMT
        ImportITRScheduleAMT(xmlDoc, strRoot, "ScheduleAMT", nsMgr)
        'Schedule-AMTC
        ImportScheduleAMTC16(xmlDoc, strRoot, "ScheduleAMTC", nsMgr)


        'Import Schedule SPI-SI-IF-EI-IT-TDS1-TDS2-TDS3-TCS
        ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(xmlDoc, strRoot, nsMgr)
        'Load TDS and TCS sheets
        sprTDS26QB_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        ' Each change handler is called directly with a ChangeEventArgs for row 0, column 0 of its
        ' sheet, as if a cell had been edited, so the handler's recalculation runs on the imported
        ' data.
        sprTDS16_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))

        'Schedule-FSI
        ImportScheduleFSI(xmlDoc, strRoot, "ScheduleFSI", nsMgr)


        'Import Schedule TR1
        ImportScheduleTR1(xmlDoc, strRoot, "ScheduleTR1", nsMgr)

        'Schedule-FA-Foreign Asset
        ImportScheduleFA(xmlDoc, strRoot, "ScheduleFA", nsMgr)

        'Schedule 5A
        ImportSchedule5A2014(xmlDoc, strRoot, "Schedule5A2014", nsMgr)

        'Schedule-AL
        ImportScheduleAL(xmlDoc, strRoot, "ScheduleAL", nsMgr)


        'Part-B-TI
        ImportPartB_TI(xmlDoc, strRoot, "PartB-TI", nsMgr)

        'Part-B-TTI
        ImportPartB_TTI(xmlDoc, strRoot, "PartB_TTI", nsMgr)

        'Import Schedule 112A-115AD
        ImportSchedule112A_115AD(xmlDoc, strRoot, "Schedule112A", nsMgr)


        'display data in sheet from spread
        sprIncChargebleIT3_Change(New Object(), New ChangeEventArgs(New SpreadView(sprIncChargebleIT3), 0, 0))
        ' A second refresh pass after every schedule is loaded, so sheets that draw on later
        ' schedules and on Part B are recalculated from the complete data.
        sprSch10AA_Change(New Object(), New ChangeEventArgs(New SpreadView(sprSch10AA), 0, 0))
        sprSchIFPartenerDetail_Change(New Object(), New ChangeEventArgs(New SpreadView(sprSchIFPartenerDetail), 0, 0))
        sprAdvanceTax_Change(New Object(), New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16), 0, 0))
        sprTCS_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        sprTDS16A_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprITR2SchdTR_Change(New Object(), New ChangeEventArgs(New SpreadView(sprITR2SchdTR), 0, 0))
        ' Restores the return-type combo handler removed at the start, so user changes after
        ' import are handled again.
        AddHandler cboReturnType.SelectedIndexChanged, AddressOf cboReturnType_SelectedIndexChanged
    End Sub

#End Region

#Region "Save ITR Details"

    Private Sub SaveITRDetails(ByVal strSave As String)
        ' blnIsMySql alone selects the storage routine; the string argument plays no part in the
        ' choice.
        If Not blnIsMySql Then
            SaveITRDetailsSQL()
        Else
            SaveITRDetailsMYSQL()
        End If
    End Sub

#End Region

End Class
