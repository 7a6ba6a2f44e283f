' Fills the ITR2 preview report. Each Preview routine queries BfLossesSetOff, SalArrears,
' SalCompensation or BussPartner for the shared intAssesseeNo and strAY through Connect.GetTable,
' then shows or suppresses the matching report section depending on whether any rows came back.
' AddRow appends one line to the shared dtReport table, stamped with the shared Sec, assessee
' number and assessment year. All of these routines read shared state, so the caller must set the
' assessee, year and Sec before calling them. Each query overwrites the shared StrSql.
Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Partial Public Class clsSTIncome
#Region "ITR2 Preview Report"
    ''' <summary>
    ''' The subreport is bound even when the table is empty; only the section's suppression flag
    ''' depends on the row count.
    ''' </summary>
    Private Shared Sub PreviewBFLADetails(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM BfLossesSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        Dim dtBFLA As DataTable
        dtBFLA = Connect.GetTable(StrSql)
        If dtBFLA.Rows.Count > 0 Then
            Report.OpenSubreport("BFLADetails").SetDataSource(dtBFLA)
            Report.ReportDefinition.Sections("BFLADetails").SectionFormat.EnableSuppress = False
        Else
            Report.OpenSubreport("BFLADetails").SetDataSource(dtBFLA)
            Report.ReportDefinition.Sections("BFLADetails").SectionFormat.EnableSuppress = True
        End If
        dtBFLA.Dispose()
    End Sub
    Private Shared Sub PreviewArrearsDetails(ByRef Report As ReportClass)
        ' Rows are ordered by PreviousYear so arrears appear year by year. The section toggled is
        ' SalaryArrears, while the data goes to the ArrearsDetails subreport, which is bound
        ' whatever the row count.
        StrSql = "SELECT * FROM SalArrears WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "' order by PreviousYear"
        Dim dtArrears As DataTable
        dtArrears = Connect.GetTable(StrSql)
        If dtArrears.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("SalaryArrears").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("SalaryArrears").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("ArrearsDetails").SetDataSource(dtArrears)
        dtArrears.Dispose()
    End Sub

    Private Shared Sub PreviewCompensationDetails(ByRef Report As ReportClass)
        ' Only compensation rows that have a TaxableAY are read, so entries without one never
        ' reach the report.
        StrSql = "SELECT * FROM SalCompensation WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "' AND TaxableAY IS Not Null"
        Dim dtCompensation As DataTable
        dtCompensation = Connect.GetTable(StrSql)
        If dtCompensation.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("SalaryCompensation").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("SalaryCompensation").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("CompensationDetails").SetDataSource(dtCompensation)
        dtCompensation.Dispose()
    End Sub

    Private Shared Sub PreviewPartnerDetails(ByRef Report As ReportClass)
        ' DISTINCT drops partner rows that repeat on every selected column.
        StrSql = "SELECT distinct PartnerName,ProfitRatio,SalaryPaid,ProfitShare,SalRatio,PartnerSal,PartnerInt,CapitalBalance,PartnerPAN FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        Dim dtPartners As DataTable
        dtPartners = Connect.GetTable(StrSql)
        If dtPartners.Rows.Count > 0 Then
            For Each RWPartner As DataRow In dtPartners.Rows
                ' Ratios are scaled by 100 for display, so 0.25 becomes 25; Val gives 0 for text
                ' that does not begin with a number.
                RWPartner!ProfitRatio = Val(RWPartner!ProfitRatio.ToString) * 100
                RWPartner!SalRatio = Val(RWPartner!SalRatio.ToString) * 100
            Next
            Report.ReportDefinition.Sections("FirmPartnerDetails").SectionFormat.EnableSuppress = False
            Report.OpenSubreport("FirmPartnerDetails").SetDataSource(dtPartners)
            dtPartners.Dispose()
        Else
            ' Unlike the other Preview routines, the subreport is left unbound when there are no
            ' partners and the section is only hidden.
            Report.ReportDefinition.Sections("FirmPartnerDetails").SectionFormat.EnableSuppress = True
        End If
    End Sub


#End Region
    ''' <summary>
    ''' Blank optional arguments leave their column unassigned in the new row rather than writing an
    ''' empty string. The test uses each value's ToString text, so a zero is still written.
    ''' </summary>
    Public Shared Sub AddRow(ByVal Description As String, Optional ByVal Col1 As Object = "", Optional ByVal Col2 As Object = "", Optional ByVal Col3 As Object = "", Optional ByVal Und1 As Object = "", Optional ByVal Und2 As Object = "", Optional ByVal Und3 As Object = "", Optional ByVal strEnclosure As Object = "")
        Dim RWReport As DataRow
        RWReport = dtReport.NewRow()
        RWReport.Item("Sec") = Sec
        RWReport.Item("AssesseeNo") = intAssesseeNo
        RWReport.Item("AY") = strAY
        RWReport.Item("Description") = Description
        If Col1.ToString <> "" Then RWReport.Item("Col1") = Col1
        If Col2.ToString <> "" Then RWReport.Item("Col2") = Col2
        If Col3.ToString <> "" Then RWReport.Item("Col3") = Col3
        If Und1.ToString <> "" Then RWReport.Item("Und1") = Und1
        If Und2.ToString <> "" Then RWReport.Item("Und2") = Und2
        If Und3.ToString <> "" Then RWReport.Item("Und3") = Und3
        If strEnclosure <> "" Then RWReport.Item("Encloser") = strEnclosure
        dtReport.Rows.Add(RWReport)
    End Sub
End Class
