' Loads a saved return from an XML file and fills the form's sections from it. ImportFromXML
' parses the file and registers the "ITRForm" namespace alias. It then calls one import routine
' per section in a fixed order, passing each the document, the prefix string and the namespace
' manager, plus, for most, the section's element name. Between and after these imports it calls
' several spreadsheet Change handlers directly, so values that depend on the freshly loaded cells
' are worked out again.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FileName must name a readable, well-formed XML file. Load runs before any section is
    ''' touched, so a bad file throws here with the form unchanged. An exception in a later import
    ''' leaves the earlier sections already filled.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load(FileName)
        ' The trailing colon matches the alias registered below. That lets the string be joined
        ' straight onto an element name to form a qualified name such as ITRForm:ScheduleHP.
        Dim PrefixString As String = "ITRForm:"

        ' The manager is built on the document's own NameTable, so the names it holds are shared
        ' with the loaded document.
        Dim nsmgr As New XmlNamespaceManager(xmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/master")

        ' Each literal must match the element name in the file exactly, including "PartB-TI" with
        ' its hyphen. Calls with no name argument handle several sections at once.
        ImportPartA_GEN1(xmlDoc, PrefixString, "PartA_GEN1", nsmgr)
        ImportPartA_GEN2(xmlDoc, PrefixString, "PartA_GEN2", nsmgr)
        ImportPARTA_BS(xmlDoc, PrefixString, "PARTA_BS", nsmgr)
        ImportPartA_PL(xmlDoc, PrefixString, "PARTA_PL", nsmgr)
        ImportPartA_OI(xmlDoc, PrefixString, "PARTA_OI", nsmgr)
        ImportPARTA_QD(xmlDoc, PrefixString, "PARTA_QD", nsmgr)
        ImportVerification_TRP_SchS(xmlDoc, PrefixString, nsmgr)
        ImportScheduleHP(xmlDoc, PrefixString, "ScheduleHP", nsmgr)
        ImportITR3ScheduleBP(xmlDoc, PrefixString, "ITR3ScheduleBP", nsmgr)
        ImportScheduleDPM(xmlDoc, PrefixString, "ScheduleDPM", nsmgr)
        ImportScheduleDOA(xmlDoc, PrefixString, "ScheduleDOA", nsmgr)
        ImportScheduleDEP_DCG(xmlDoc, PrefixString, nsmgr)
        ImportScheduleESR_OS(xmlDoc, PrefixString, nsmgr)
        ImportScheduleCGFor23(xmlDoc, PrefixString, "ScheduleCGFor23", nsmgr)
        ' CalculateTotalCG runs right after the capital gains schedule is imported and before the
        ' loss set-off schedules.
        CalculateTotalCG()
        ImportScheduleCYLA(xmlDoc, PrefixString, "ScheduleCYLA", nsmgr)
        ImportScheduleBFLA(xmlDoc, PrefixString, "ScheduleBFLA", nsmgr)
        ImportScheduleCFL(xmlDoc, PrefixString, "ScheduleCFL", nsmgr)
        ImportITR3ScheduleUD(xmlDoc, PrefixString, nsmgr)
        ImportSchedule10AA(xmlDoc, PrefixString, "Schedule10AA", nsmgr)
        ImportSchedule80G(xmlDoc, PrefixString, "Schedule80G", nsmgr)
        ImportSchedule80_IA(xmlDoc, PrefixString, "Schedule80_IA", nsmgr)
        ImportSchedule80_IB(xmlDoc, PrefixString, "Schedule80_IB", nsmgr)
        ImportSchedule80_IC(xmlDoc, PrefixString, "Schedule80_IC", nsmgr)
        ImportScheduleVIA(xmlDoc, PrefixString, "ScheduleVIA", nsmgr)
        ImportITRScheduleAMT(xmlDoc, PrefixString, "ITRScheduleAMT", nsmgr)
        ImportScheduleAMTC16(xmlDoc, PrefixString, "ITRScheduleAMTC", nsmgr)

        ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(xmlDoc, PrefixString, nsmgr)
        ' No cell is edited here. Each handler gets a dummy sender and a ChangeEventArgs for row
        ' 0, column 0 on a view wrapping its sheet, which simply reruns its logic over the
        ' imported rows.
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ImportItrScheduleFsiAy2014(xmlDoc, PrefixString, "ItrScheduleFsiAy2014", nsmgr)
        ImportScheduleTR1(xmlDoc, PrefixString, "ScheduleTR1", nsmgr)
        ImportScheduleFA(xmlDoc, PrefixString, "ScheduleFA", nsmgr)
        ImportSchedule5A2014(xmlDoc, PrefixString, "Schedule5A2014", nsmgr)
        ImportScheduleAL(xmlDoc, PrefixString, "ScheduleAL", nsmgr)
        ImportPartB_TI(xmlDoc, PrefixString, "PartB-TI", nsmgr)
        ImportPartB_TTI(xmlDoc, PrefixString, "PartB_TTI", nsmgr)
        ' The 80G handlers run only after the Part B imports have finished.
        spr80GA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), 0, 0))
        spr80GB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), 0, 0))
        spr80GC_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), 0, 0))
        spr80GD_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), 0, 0))

        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        sprSch10AA_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0))
        sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        ' sprTDS16, sprTCS and sprTDS16A are handled a second time here. This rerun reflects the
        ' state after every section has been imported.
        sprTDS16_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))

        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
    End Sub

End Class
