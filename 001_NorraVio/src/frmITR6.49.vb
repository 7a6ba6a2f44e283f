' Loads a taxpayer's depreciation and section 35 deduction figures from the database into three
' grids on this form, then triggers the change handlers of the two depreciation grids.
' FillDepreciation reads the form-level assessee number and year strings, sorts each depreciation
' row into a grid column, and adds its amounts into fixed grid rows. Plant & Machinery rows go to
' sprDPM and all other blocks go to sprDOA. Deduction rows are grouped per section and go to
' sprDeduction35.
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level counter. FillDepreciation's own loop declares a local i that hides it.
    ''' </summary>
    Dim i As Integer
#Region "FillForm"
    ''' <summary>
    ''' The queries use the shared strsql field, filtered by intAssesseeNo with strFY for
    ''' depreciation and strAY for deductions. All grid writes finish before the two change handlers
    ''' at the end are called.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim BlockType As Integer
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        Dim dtDepr As DataTable = Connect.GetTable(strsql)
        ' The select filter runs in memory on the fetched table, so the database is queried only
        ' once for both asset groups.
        Dim drDepr() As DataRow = dtDepr.Select("BlockOfAsset='Plant & Machinery'", "")
        ' When the query returns no rows, neither depreciation grid is reset, and each keeps the
        ' values it already held.
        If dtDepr.Rows.Count > 0 Then
            ' Columns from 1 onward are zeroed and column 0 is left unchanged. Every row is
            ' cleared, including rows the loop below never writes, so those rows stay 0.
            For r As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For c As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(r, c).Value = 0
                Next
            Next
            For Each drDeprItem As DataRow In drDepr
                ' The string is compared numerically to the integer, so "15" or "15.00" both
                ' match. Rate 15 goes to column 1, 30 to column 2 and 40 to column 3. Any other
                ' rate, such as 20, gives -1 and the row is skipped entirely.
                If drDeprItem("DepRate").ToString = 15 Then 'Plant & Machinery files- (10,50,60,80,90)%      'see in Database
                    BlockType = 1
                ElseIf drDeprItem("DepRate").ToString = 30 Then 'Plant & Machinery files- (31,33,35,36,37,38)%
                    BlockType = 2
                ElseIf drDeprItem("DepRate").ToString = 40 Then 'Plant & Machinery files- other then above %
                    BlockType = 3
                Else
                    BlockType = -1
                End If
                If BlockType <> -1 Then
                    ' The more-than-50 split applies only to column 3. A rate-40 row marked "Yes"
                    ' with OpeningBal 1000 adds 1000 to row 1, column 3. A rate-15 row marked
                    ' "Yes" still adds to row 0.
                    If drDeprItem("MoreThan50").ToString = "Yes" And BlockType = 3 Then
                        sprDPM_Sheet1.Cells(1, BlockType).Value = Val(sprDPM_Sheet1.Cells(1, BlockType).Value) + Val(drDeprItem("OpeningBal").ToString) 'more than 50%
                    Else
                        sprDPM_Sheet1.Cells(0, BlockType).Value = Val(sprDPM_Sheet1.Cells(0, BlockType).Value) + Val(drDeprItem("OpeningBal").ToString) 'less than 50% Or equal to 50%
                    End If
                    ' Each amount is added to the cell, not assigned, so several rows with the
                    ' same rate are summed. Val returns 0 for an empty string, so blank or null
                    ' columns add nothing.
                    sprDPM_Sheet1.Cells(2, BlockType).Value = Val(sprDPM_Sheet1.Cells(2, BlockType).Value) + Val(drDeprItem("AddBef30Sep").ToString) 'add before 30 Sep
                    sprDPM_Sheet1.Cells(3, BlockType).Value = Val(sprDPM_Sheet1.Cells(3, BlockType).Value) + Val(drDeprItem("SaleBef30Sep").ToString) 'sales before 30 Sep
                    sprDPM_Sheet1.Cells(5, BlockType).Value = Val(sprDPM_Sheet1.Cells(5, BlockType).Value) + Val(drDeprItem("AddAft30Sep").ToString) 'add after 30 Sep
                    sprDPM_Sheet1.Cells(6, BlockType).Value = Val(sprDPM_Sheet1.Cells(6, BlockType).Value) + Val(drDeprItem("SaleAft30Sep").ToString) 'sales after 30 Sep
                    sprDPM_Sheet1.Cells(8, BlockType).Value = Val(sprDPM_Sheet1.Cells(8, BlockType).Value) + Val(drDeprItem("DeprOn30Sep").ToString) 'Dep on 30 Sep
                    sprDPM_Sheet1.Cells(9, BlockType).Value = Val(sprDPM_Sheet1.Cells(9, BlockType).Value) + Val(drDeprItem("DeprOn31Mar").ToString) 'Dep on 31 March
                    sprDPM_Sheet1.Cells(10, BlockType).Value = Val(sprDPM_Sheet1.Cells(10, BlockType).Value) + Val(drDeprItem("DeprOnBefore30Sep").ToString) 'Dep. on additions before 30 Sep

                    sprDPM_Sheet1.Cells(11, BlockType).Value = Val(sprDPM_Sheet1.Cells(11, BlockType).Value) + Val(drDeprItem("DeprOnAfter30Sep").ToString) 'Dep. on additions after 30 Sep
                    sprDPM_Sheet1.Cells(12, BlockType).Value = Val(sprDPM_Sheet1.Cells(12, BlockType).Value) + Val(drDeprItem("AdditionalDep180Days").ToString) 'Additional depreciation



                    sprDPM_Sheet1.Cells(14, BlockType).Value = Val(sprDPM_Sheet1.Cells(14, BlockType).Value) + Val(drDeprItem("DepDisallow").ToString) 'Disallow due to non-deduction of TDS
                    sprDPM_Sheet1.Cells(17, BlockType).Value = Val(sprDPM_Sheet1.Cells(17, BlockType).Value) + Val(drDeprItem("Expenditure").ToString) 'Expenditure
                    sprDPM_Sheet1.Cells(18, BlockType).Value = Val(sprDPM_Sheet1.Cells(18, BlockType).Value) + Val(drDeprItem("CapitalGainOrLoss").ToString) 'CapitalGainOrLoss
                End If
            Next
        End If
        ' This picks every block except Plant & Machinery, from the same fetched table.
        Dim drDeprOther() As DataRow = dtDepr.Select("BlockOfAsset NOT IN('Plant & Machinery')", "")
        ' This tests the whole table, so sprDOA is zeroed whenever any depreciation row exists,
        ' even if all rows are Plant & Machinery.
        If dtDepr.Rows.Count > 0 Then
            For r As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For c As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(r, c).Value = 0
                Next
            Next
            For Each drDeprItem As DataRow In drDeprOther
                ' Both the rate and the block name must match. For example, Building at 10 goes to
                ' column 3 while Furniture & Fittings at 10 goes to column 5. A Building row at 20
                ' matches nothing and is skipped.
                If drDeprItem("DepRate").ToString = 0 And drDeprItem("BlockOfAsset").ToString = "Land" Then
                    BlockType = 1
                ElseIf drDeprItem("DepRate").ToString = 5 And drDeprItem("BlockOfAsset").ToString = "Building" Then
                    BlockType = 2
                ElseIf drDeprItem("DepRate").ToString = 10 And drDeprItem("BlockOfAsset").ToString = "Building" Then
                    BlockType = 3
                ElseIf drDeprItem("DepRate").ToString = 40 And drDeprItem("BlockOfAsset").ToString = "Building" Then
                    BlockType = 4
                ElseIf drDeprItem("DepRate").ToString = 10 And drDeprItem("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    BlockType = 5
                ElseIf drDeprItem("DepRate").ToString = 25 And drDeprItem("BlockOfAsset").ToString = "Intangible Assets" Then
                    BlockType = 6
                ElseIf drDeprItem("DepRate").ToString = 20 And drDeprItem("BlockOfAsset").ToString = "Ships" Then
                    BlockType = 7
                Else
                    BlockType = -1
                End If
                ' Land only carries an opening balance, which is added both to row 0 and to row
                ' 15. Its other amounts are ignored.
                If BlockType = 1 Then
                    sprDOA_Sheet1.Cells(0, BlockType).Value = Val(sprDOA_Sheet1.Cells(0, BlockType).Value) + Val(drDeprItem("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(15, BlockType).Value = Val(sprDOA_Sheet1.Cells(15, BlockType).Value) + Val(drDeprItem("OpeningBal").ToString)
                ElseIf BlockType <> -1 Then
                    ' The row layout differs from sprDPM: it has no more-than-50 split and no rows
                    ' for depreciation on additions or additional depreciation.
                    sprDOA_Sheet1.Cells(0, BlockType).Value = Val(sprDOA_Sheet1.Cells(0, BlockType).Value) + Val(drDeprItem("OpeningBal").ToString) 'Opening balance
                    sprDOA_Sheet1.Cells(1, BlockType).Value = Val(sprDOA_Sheet1.Cells(1, BlockType).Value) + Val(drDeprItem("AddBef30Sep").ToString) 'add before 30 Sep
                    sprDOA_Sheet1.Cells(2, BlockType).Value = Val(sprDOA_Sheet1.Cells(2, BlockType).Value) + Val(drDeprItem("SaleBef30Sep").ToString) 'sales before 30 Sep
                    sprDOA_Sheet1.Cells(4, BlockType).Value = Val(sprDOA_Sheet1.Cells(4, BlockType).Value) + Val(drDeprItem("AddAft30Sep").ToString) 'add after 30 Sep
                    sprDOA_Sheet1.Cells(5, BlockType).Value = Val(sprDOA_Sheet1.Cells(5, BlockType).Value) + Val(drDeprItem("SaleAft30Sep").ToString) 'sales after 30 Sep
                    sprDOA_Sheet1.Cells(7, BlockType).Value = Val(sprDOA_Sheet1.Cells(7, BlockType).Value) + Val(drDeprItem("DeprOn30Sep").ToString) 'Dep on 30 Sep
                    sprDOA_Sheet1.Cells(8, BlockType).Value = Val(sprDOA_Sheet1.Cells(8, BlockType).Value) + Val(drDeprItem("DeprOn31Mar").ToString) 'Dep on 31 March
                    sprDOA_Sheet1.Cells(10, BlockType).Value = Val(sprDOA_Sheet1.Cells(10, BlockType).Value) + Val(drDeprItem("DepDisallow").ToString) 'Disallow due to non-deduction of TDS
                    sprDOA_Sheet1.Cells(13, BlockType).Value = Val(sprDOA_Sheet1.Cells(13, BlockType).Value) + Val(drDeprItem("Expenditure").ToString) 'Expenditure
                    sprDOA_Sheet1.Cells(14, BlockType).Value = Val(sprDOA_Sheet1.Cells(14, BlockType).Value) + Val(drDeprItem("CapitalGainOrLoss").ToString) 'CapitalGainOrLoss
                End If
            Next
        End If
        Dim sectioncode As String = ""
        ' Grouping by SectionName gives one row per section, with both amounts summed. That is why
        ' the cells below are assigned rather than added to.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' group by SectionName "
        dtDepr = New DataTable
        dtDepr.Clear()
        dtDepr = Connect.GetTable(strsql)
        For i As Short = 0 To dtDepr.Rows.Count - 1
            If dtDepr.Rows(i).Item("SectionName").ToString <> "" Then
                ' Only the text before the first hyphen is kept. A name such as "35(1)(ii) - text"
                ' yields "35(1)(ii) " with its trailing space, which is the form the Case labels
                ' expect.
                sectioncode = dtDepr.Rows(i).Item("SectionName").ToString.Split("-"c)(0)
            End If
            ' Column 1 receives the amount debited and column 2 the amount allowable, one grid row
            ' per listed section. A section code not listed here leaves the grid unchanged.
            Select Case sectioncode
                Case "35(1)(i) "
                    sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(1)(ii) "
                    sprDeduction35_Sheet1.Cells(1, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(1, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(1)(iia) "
                    sprDeduction35_Sheet1.Cells(2, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(2, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(1)(iii) "
                    sprDeduction35_Sheet1.Cells(3, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(3, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(1)(iv) "
                    sprDeduction35_Sheet1.Cells(4, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(4, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(2AA) "
                    sprDeduction35_Sheet1.Cells(5, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(5, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35(2AB) "
                    sprDeduction35_Sheet1.Cells(6, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(6, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35CCC "
                    sprDeduction35_Sheet1.Cells(7, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(7, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
                Case "35CCD "
                    sprDeduction35_Sheet1.Cells(8, 1).Value = Val(dtDepr.Rows(i).Item("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(8, 2).Value = Val(dtDepr.Rows(i).Item("AmtAllowable").ToString)
            End Select
        Next
        dtDepr.Dispose()
        ' Both handlers are called directly with Nothing for sender and event arguments, so they
        ' must not depend on either. They run last, once both depreciation grids and the deduction
        ' grid hold the new figures.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub
#End Region
End Class
