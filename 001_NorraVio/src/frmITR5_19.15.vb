' Imports an income tax return XML file into this form's spreadsheets and keeps one schedule sheet
' in step with another. ImportFromXML loads the file into XmlDoc, sets the "ITRForm:" prefix in
' strVar and builds nsmgr, then calls a fixed sequence of per-schedule import routines. It then
' calls five sheet change handlers directly, and runs the Part B imports last.
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Report Final new"
    ''' <summary>
    ''' Set by ImportFromXML before any import routine runs; three of those routines receive it as
    ''' an argument.
    ''' </summary>
    Dim nsmgr As XmlNamespaceManager
#End Region

    ''' <summary>
    ''' Copies seven column 4 values from the OI sheet into column 5 of the BP sheet; for example,
    ''' OI row 37 goes to BP row 49. Val turns text into a number, so "12abc" becomes 12 and
    ''' non-numeric text becomes 0.
    ''' </summary>
    Private Sub sprOI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOI.Change
        sprSchBP_Sheet1.Cells(49, 5).Value = Val(sprOI_Sheet1.Cells(37, 4).Value)
        sprSchBP_Sheet1.Cells(50, 5).Value = Val(sprOI_Sheet1.Cells(52, 4).Value)
        sprSchBP_Sheet1.Cells(51, 5).Value = Val(sprOI_Sheet1.Cells(63, 4).Value)
        sprSchBP_Sheet1.Cells(52, 5).Value = Val(sprOI_Sheet1.Cells(71, 4).Value)
        sprSchBP_Sheet1.Cells(53, 5).Value = Val(sprOI_Sheet1.Cells(89, 4).Value)
        sprSchBP_Sheet1.Cells(82, 5).Value = Val(sprOI_Sheet1.Cells(64, 4).Value)
        sprSchBP_Sheet1.Cells(83, 5).Value = Val(sprOI_Sheet1.Cells(80, 4).Value)
    End Sub

    Private Sub ImportFromXML(ByVal FileName As String)
        ' Any failing step is skipped, so later imports still run even if loading or an earlier
        ' schedule fails.
        On Error Resume Next
        XmlDoc.Load(FileName)
        'highest/Root node
        strVar = "ITRForm:"
        'namespace
        nsmgr = New XmlNamespaceManager(XmlDoc.NameTable)
        ' This prefix must match strVar, which is passed together with nsmgr to the routines that
        ' take them.
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")
        ImportPartA_GEN1()
        ImportPartA_GEN2()
        ImportPARTA_BS()
        ImportPartA_PL()
        ImportPartA_OI()
        ImportPARTA_QD()
        ImportVerification_HP()
        ImportITR5ScheduleBP()
        ImportScheduleDPM()
        ImportScheduleDOA()

        ImportScheduleDEP_DCG(XmlDoc, strVar, nsmgr)
        ImportScheduleESR_OS()
        ImportScheduleCGFor23(XmlDoc, strVar, "ScheduleCG", nsmgr)
        ImportScheduleCYLA()
        ImportScheduleBFLA()
        ImportScheduleCFL()
        ImportITR4ScheduleUD_10A_10AA()
        ImportSchedule80G()
        ImportSchedule80IA_80IB_80IC_80P()
        ImportScheduleVIA()
        ImportITRScheduleAMT_AMTC()
        ImportScheduleSI_EI_IT_TDS2_TDS3_TCS()

        ImportScheduleFSI()
        ImportScheduleTR1()
        ImportScheduleFA()
        ImportSchedule112A_115AD(XmlDoc, strVar, "Schedule112A", nsmgr)

        ' Calls these handlers directly with a new sender and a change at row 0, column 0, so they
        ' run without any user edit.
        sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprIncChargebleIT3), 0, 0))
        sprAdvanceTax_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprTDS26QB), 0, 0))
        sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(Me.sprTCS), 0, 0))

        ImportPartB_TI()
        ImportPartB_TTI()
    End Sub

End Class
