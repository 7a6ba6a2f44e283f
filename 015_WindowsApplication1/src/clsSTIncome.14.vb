' Loads the current assessee's records for the assessment year held in intAssesseeNo and strAY
' into sub-reports of a Crystal Reports report, and appends formatted lines to the dtReport table.
' Each preview method rebuilds the StrSql query, fetches a table with GetTable and binds it to a
' named sub-report. It hides the related section when no rows come back and shows it otherwise.
' intAssesseeNo and strAY must be set before any of these methods run.
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Data
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BriteRex.clstaxY_E
Partial Public Class clsSTIncome
    ''' <summary>
    ''' Binds the table to "BFLADetails" in both branches, so the sub-report gets a data source even
    ''' when it is empty. Only the section's visibility depends on the row count.
    ''' </summary>
    Private Shared Sub PreviewBFLADetails(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM BfLossesSetOff WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim dtBS As DataTable = GetTable(StrSql)
        If dtBS.Rows.Count > 0 Then
            Report.OpenSubreport("BFLADetails").SetDataSource(dtBS)
            Report.ReportDefinition.Sections("BFLADetails").SectionFormat.EnableSuppress = False
        Else
            Report.OpenSubreport("BFLADetails").SetDataSource(dtBS)
            Report.ReportDefinition.Sections("BFLADetails").SectionFormat.EnableSuppress = True
        End If
        dtBS.Dispose()
    End Sub
    ''' <summary>
    ''' The rows are ordered by PreviousYear. The section toggled is named "SalaryArrears", while
    ''' the sub-report fed is "ArrearsDetails", so the two names must match the report separately.
    ''' </summary>
    Private Shared Sub PreviewArrearsDetails(ByRef Report As ReportClass)
        StrSql = "SELECT * FROM SalArrears WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' order by PreviousYear"
        Dim dtBS As DataTable = GetTable(StrSql)
        If dtBS.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("SalaryArrears").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("SalaryArrears").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("ArrearsDetails").SetDataSource(dtBS)
        dtBS.Dispose()
    End Sub
    Private Shared Sub PreviewCompensationDetails(ByRef Report As ReportClass)
        ' Only rows with a TaxableAY value count, so compensation rows without one do not unhide
        ' the section.
        StrSql = "SELECT * FROM SalCompensation WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND TaxableAY IS Not Null"
        Dim dtBS As DataTable = GetTable(StrSql)
        If dtBS.Rows.Count > 0 Then
            Report.ReportDefinition.Sections("SalaryCompensation").SectionFormat.EnableSuppress = False
        Else
            Report.ReportDefinition.Sections("SalaryCompensation").SectionFormat.EnableSuppress = True
        End If
        Report.OpenSubreport("CompensationDetails").SetDataSource(dtBS)
        dtBS.Dispose()
    End Sub
    Private Shared Sub PreviewPartnerDetails(ByRef Report As ReportClass)
        Dim dtBS As DataTable
        ' When the retired-partner box on frmBusiness is checked, partners whose Admitted value is
        ' 'Retired' are left out. DISTINCT drops rows that repeat across every selected column.
        If frmBusiness.chkRetiredPartner.Checked = True Then
            StrSql = "SELECT distinct PartnerName,ProfitRatio,SalaryPaid,ProfitShare,SalRatio,PartnerSal,PartnerInt,CapitalBalance,PartnerPAN FROM BussPartner WHERE Admitted<>'Retired' AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtBS = GetTable(StrSql)
        Else
            StrSql = "SELECT distinct PartnerName,ProfitRatio,SalaryPaid,ProfitShare,SalRatio,PartnerSal,PartnerInt,CapitalBalance,PartnerPAN FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            dtBS = GetTable(StrSql)
        End If
        If dtBS.Rows.Count > 0 Then
            For Each dr As DataRow In dtBS.Rows
                ' Turns stored fractions into percentages for display, for example 0.25 becomes
                ' 25. Val gives 0 for non-numeric text. Only the in-memory table changes.
                dr("ProfitRatio") = Val(dr("ProfitRatio").ToString) * 100
                dr("SalRatio") = Val(dr("SalRatio").ToString) * 100
            Next
            Report.ReportDefinition.Sections("FirmPartnerDetails").SectionFormat.EnableSuppress = False
            Report.OpenSubreport("FirmPartnerDetails").SetDataSource(dtBS)
            dtBS.Dispose()
        Else
            Report.ReportDefinition.Sections("FirmPartnerDetails").SectionFormat.EnableSuppress = True
        End If
    End Sub
    ''' <summary>
    ''' Every row is stamped with Sec, intAssesseeNo and strAY. An argument left as an empty string
    ''' leaves its column unset.
    ''' </summary>
    Public Shared Sub AddRow(Optional ByVal Description As String = "", Optional ByVal Col1 As Object = "", Optional ByVal Col2 As Object = "", Optional ByVal Col3 As Object = "", Optional ByVal Und1 As Object = "", Optional ByVal Und2 As Object = "", Optional ByVal Und3 As Object = "", Optional ByVal strEnclosure As Object = "")
        Dim newRow As DataRow
        newRow = dtReport.NewRow
        newRow.Item("Sec") = Sec
        newRow.Item("AssesseeNo") = intAssesseeNo
        newRow.Item("AY") = strAY
        newRow.Item("Description") = Description
        If Col1.ToString <> "" Then
            Dim t0 As Double
            t0 = Convert.ToDouble(Col1.ToString.Replace(",", ""))
            t0 = Math.Ceiling(t0)
            newRow.Item("Col1") = t0
        End If
        If Col2.ToString <> "" Then
            Dim t1 As Double
            t1 = Convert.ToDouble(Col2.ToString.Replace(",", ""))
            t1 = Math.Ceiling(t1)
            newRow.Item("Col2") = t1
        End If
        If Col3.ToString <> "" Then
            Dim t2 As Double
            t2 = Convert.ToDouble(Col3.ToString.Replace(",", ""))
            t2 = Math.Ceiling(t2)
            newRow.Item("Col3") = t2
        End If

        ' The Und values are stored exactly as passed, with no numeric conversion or rounding.
        If Und1.ToString <> "" Then newRow.Item("Und1") = Und1
        If Und2.ToString <> "" Then newRow.Item("Und2") = Und2
        If Und3.ToString <> "" Then newRow.Item("Und3") = Und3
        ' The enclosure text goes into the column spelled "Encloser".
        If strEnclosure <> "" Then newRow.Item("Encloser") = strEnclosure
        dtReport.Rows.Add(newRow)
    End Sub
End Class
