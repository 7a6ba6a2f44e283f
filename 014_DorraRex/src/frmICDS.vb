''' <summary>
''' Edits the eight tax-disclosure texts stored in the FinICDSMaster table, with one text box for
''' each Particulars code. On load, the form reads every row and puts each Disclosure into the box
''' whose code matches. If the table has no rows, it fills the boxes with built-in wording instead.
''' On save, it deletes all rows and writes back one row for each non-empty box. Both handlers share
''' the StrSql variable, and each sets it before use.
''' </summary>
Public Class frmICDS
    Private Sub frmICDS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Financial Desktop - ICDS Master order by SrNo"
        StrSql = "Select * From FinICDSMaster"
        Dim dt As DataTable = GetTable(StrSql)
        ' Defaults are used only when the table is completely empty. If some codes are stored and
        ' others are missing, the boxes for the missing codes keep their designer text rather than
        ' the defaults.
        If dt.Rows.Count > 0 Then
            For I As Int16 = 0 To dt.Rows.Count - 1
                ' Only the eight listed code strings are matched. Rows with any other code, such
                ' as one for VI or VIII, are read but left unshown.
                Select Case dt.Rows(I)("Particulars").ToString
                    Case "ICDSI" : txtICDSI.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSII" : txtICDSII.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSIII" : txtICDSIII.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSIV" : txtICDSIV.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSV" : txtICDSV.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSVII" : txtICDSVII.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSIX" : txtICDSIX.Text = dt.Rows(I)("Disclosure").ToString
                    Case "ICDSX" : txtICDSX.Text = dt.Rows(I)("Disclosure").ToString
                End Select
            Next
        Else
            ' This default wording appears when the form opens on an empty table. It is not
            ' written to the database until Save is pressed.
            txtICDSI.Text = "These financial statements of the Company for the year ended March 31, 2020 along with comparative financial information for the year March 31, 2019  have been prepared in accordance with the Indian Accounting Standards (hereinafter referred to as the Ind AS) as notified by Ministry of Corporate Affairs pursuant to Section 133 of the Companies Act, 2013 (Act) read with Rule 3 of the Companies (Indian Accounting Standards) Rules,2015 as amended and other relevant provisions of the Act. Refer Notes 2 of the financial statement."
            txtICDSII.Text = "Cost or NRV, whichever is lower."
            txtICDSIII.Text = "Contract revenue and contract cost associated with the construction of road are recognized as revenue and expenses respectively by reference to the stage of completion of the projects at the balance sheet date. When there is uncertainty as to the measurement or ultimate collectability, revenue recognition is postponed until such uncertainty is resolved."
            txtICDSIV.Text = "Revenue from toll collection is recognized on actual collections of toll and in case of contractual terms with certain customers. the same is recognized on an accrual basis."
            txtICDSV.Text = "Schedule Attached With Tax Audit Report"
            txtICDSVII.Text = "Not  Applicable"
            txtICDSIX.Text = "Borrowing costs attributable to the acquisition, construction or production of qualifying assets, are added to the cost of those assets which till date are not ready for their intended use. All other borrowing costs are recognized in the Statement of Profit and Loss in the period in which they are incurred."
            txtICDSX.Text = "No such provisions and contingent assets which requires disclosures. Contingent Liabilities have been disclosed in Balance Sheet Note No 32."
        End If
        dt.Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' All existing rows are removed before rewriting, so a code whose box is now blank loses
        ' its old row instead of keeping stale text.
        StrSql = "Delete From FinICDSMaster"
        RunSql(StrSql)
        Dim dr As DataRow
        StrSql = "Select * From FinICDSMaster"
        ' Selecting again right after the delete returns an empty table that still has the column
        ' schema, so NewRow produces rows with the right columns.
        Dim dt As DataTable = GetTable(StrSql)
        ' A blank box adds no row. If all eight boxes are blank, nothing is stored, and the next
        ' load falls back to the default wording.
        If txtICDSI.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 1
            dr("Particulars") = "ICDSI"
            dr("Disclosure") = txtICDSI.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSII.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 2
            dr("Particulars") = "ICDSII"
            dr("Disclosure") = txtICDSII.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSIII.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 3
            dr("Particulars") = "ICDSIII"
            dr("Disclosure") = txtICDSIII.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSIV.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 4
            dr("Particulars") = "ICDSIV"
            dr("Disclosure") = txtICDSIV.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSV.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 5
            dr("Particulars") = "ICDSV"
            dr("Disclosure") = txtICDSV.Text
            dt.Rows.Add(dr)
        End If
        ' SrNo is a running position, not the numeral in the code. ICDSVII gets 6, ICDSIX gets 7
        ' and ICDSX gets 8, because there are no boxes for VI or VIII.
        If txtICDSVII.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 6
            dr("Particulars") = "ICDSVII"
            dr("Disclosure") = txtICDSVII.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSIX.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 7
            dr("Particulars") = "ICDSIX"
            dr("Disclosure") = txtICDSIX.Text
            dt.Rows.Add(dr)
        End If
        If txtICDSX.Text <> "" Then
            dr = dt.NewRow
            dr("SrNo") = 8
            dr("Particulars") = "ICDSX"
            dr("Disclosure") = txtICDSX.Text
            dt.Rows.Add(dr)
        End If
        ' The added rows are passed along with the same select query the table came from, so they
        ' can be written back to FinICDSMaster.
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully..")
    End Sub
End Class
