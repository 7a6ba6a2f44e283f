' Loads amount rows from FinAmountDetails for the current assessee, FY and a given header, then
' copies each one into an in-memory DataTable chosen by a tag string. The query has two forms. One
' keeps non-IASPL rows whose business name appears in a caller-named table. The other keeps only
' IASPL rows. The assessee number, FY, AY, the SQL string and every target table come from
' class-level state, so they must be set, and the tables built with the columns written here,
' before the call. Rows are only appended, so repeating a call with the same header and tag adds
' the same rows again.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inside FillBSPLDetails the parameter of the same name hides this field, so that method reads
    ''' only its argument.
    ''' </summary>
    Dim strAccountType As String
    ''' <summary>
    ''' strBSPLDetails is matched against the Header column. strComName is spliced in as a table
    ''' name for the business-name subquery. strTag picks the destination table. The default
    ''' strAccountType of "" selects the business-filtered query.
    ''' </summary>
    Private Sub FillBSPLDetails(ByVal strBSPLDetails As String, ByVal strComName As String, ByVal strTag As String, Optional ByVal strAccountType As String = "")
        If strAccountType = "" Then
            ' The outer filter quotes AssesseeNo as text, but the subquery compares it unquoted.
            ' With intAssesseeNo = 5 the outer test is AssesseeNo='5' and the inner one is
            ' AssesseeNo=5.
            strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "'" & " AND Header='" & strBSPLDetails.ToString & "'" & " and AccountType<>'IASPL'" & " and Businessname in (select BusinessName from " & strComName & " where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "')"
        Else
            ' Any non-empty strAccountType lands here, since its value is never inspected beyond
            ' being non-empty. This form also ignores strComName, so no business-name restriction
            ' applies.
            strsql = "Select * From FinAmountDetails Where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & strFY.ToString & "'" & " AND Header='" & strBSPLDetails.ToString & "'" & " and AccountType='IASPL'"
        End If
        Dim dtBSPLDetails As DataTable
        ' The whole result set is held in memory. When no rows match, every loop below runs zero
        ' times and nothing is added.
        dtBSPLDetails = Connect.GetTable(strsql)

        Dim dr As DataRow
        ' A tag that matches no Case still runs the query but copies nothing. The header filter
        ' and the destination tag are independent, so the caller must pair them.
        Select Case strTag
            Case "BS_OthReserve"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    ' NewRow only builds a detached row with this table's schema. It joins the
                    ' table at Rows.Add.
                    dr = dtBS_OthReserve.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    ' Description stores the tag itself, not text from the source row, so every
                    ' row copied in one call shares it.
                    dr.Item("Description") = strTag
                    ' The source column is read as Discription. A DBNull value becomes an empty
                    ' string through ToString.
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    ' Val reads only the leading numeric part and returns a Double. For example,
                    ' "1234.50" gives 1234.5 and "12abc" gives 12, while "", "abc" or a DBNull
                    ' amount give 0.
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    ' ITRType is fixed to ITR-6 for every row written by this method, whatever the
                    ' query form.
                    dr.Item("ITRType") = "ITR-6"

                    ' Appends without checking for an existing row, so duplicates accumulate
                    ' across repeated calls.
                    dtBS_OthReserve.Rows.Add(dr)
                Next
            Case "PL_TR_OOR"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPL_TR_OOR.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"

                    ' Same copy pattern as above. The only difference between branches is the
                    ' destination table.
                    dtPL_TR_OOR.Rows.Add(dr)

                Next
            Case "PL_TR_ODE"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPL_TR_ODE.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"

                    ' Rows keep the source query's order, since i walks the result from index 0
                    ' upward.
                    dtPL_TR_ODE.Rows.Add(dr)
                Next
            Case "PL_AOI"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPL_AOI.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"

                    ' Each destination table receives only rows whose tag matched this branch.
                    dtPL_AOI.Rows.Add(dr)
                Next
            Case "PL_OthEx"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPL_OthEx.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"

                    ' Col2 holds the numeric amount parsed by Val, so any non-numeric amount has
                    ' already become 0 here.
                    dtPL_OthEx.Rows.Add(dr)
                Next
            Case "PL_BadD"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPL_BadD.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' Added directly after its fields are filled, with no blank line in between as
                    ' in some earlier branches.
                    dtPL_BadD.Rows.Add(dr)

                Next



        'PLIAS



            Case "PLIAS_TR_OOR"
                ' The PLIAS branches copy rows the same way but write to their own tables,
                ' separate from the PL ones above.
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_TR_OOR.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' Nothing ties this branch to the IASPL query form. The tag alone chooses the
                    ' table.
                    dtPLIAS_TR_OOR.Rows.Add(dr)
                Next
            Case "PLIAS_TR_ODE"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_TR_ODE.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    dtPLIAS_TR_ODE.Rows.Add(dr)
                Next
            Case "PLIAS_AOI"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_AOI.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' An empty result leaves this table unchanged rather than clearing it.
                    dtPLIAS_AOI.Rows.Add(dr)
                Next

            Case "PLIAS_OthEx"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_OthEx.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    dtPLIAS_OthEx.Rows.Add(dr)
                Next

            Case "PLIAS_BadD"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_BadD.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' Amount parsing follows the same Val rule, so a blank amount is stored as 0.
                    dtPLIAS_BadD.Rows.Add(dr)
                Next


            Case "PLIAS_ItemsNotRecls"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_ItemsNotRecls.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' Appends to its own table, so rows here never appear in the reclassified
                    ' table below.
                    dtPLIAS_ItemsNotRecls.Rows.Add(dr)
                Next

            Case "PLIAS_ItemsRecls"
                For i As Integer = 0 To dtBSPLDetails.Rows.Count - 1
                    dr = dtPLIAS_ItemsRecls.NewRow
                    dr.Item("AssesseeNo") = intAssesseeNo
                    dr.Item("AY") = strAY
                    dr.Item("Description") = strTag
                    dr.Item("Col1") = dtBSPLDetails.Rows(i).Item("Discription").ToString
                    dr.Item("Col2") = Val(dtBSPLDetails.Rows(i).Item("Amount").ToString)
                    dr.Item("ITRType") = "ITR-6"
                    ' The last branch. Any tag other than those listed above falls through the
                    ' Select Case with no effect.
                    dtPLIAS_ItemsRecls.Rows.Add(dr)
                Next
        End Select
    End Sub
End Class
