' Builds and routes the tax-detail form's reports: the agricultural-income working, Form 16 and
' Form 10E hand-offs, and a set of print, export and context-menu handlers. STAgricultureIncome
' clears and rebuilds the section 11 rows for the current assessee and assessment year, using
' module-level state such as dblIncome, dblAgri, strAY, strAssesseeStatus and the tax-slab table.
' It leaves its results in dblRerularTax and dblAgriTax for other code to read. Print and export
' handlers first run the matching view handler, which fills frmReportPreview, and then act on that
' viewer, so the view handler must run first.
Option Strict Off
Option Explicit On
Imports WindowsApplication1.clsSTIncome
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.clsClientAccount
Imports WindowsApplication1.Connect
Imports FarPoint.Win.Spread
Imports System.Math
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ConsoleApplication1.clsOutLook
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes tax with and without agricultural income for the exemption-limit method. It stores
    ''' the two results in shared fields and, unless an option turns it off, writes the working rows
    ''' to the report table under section 11. Nothing is computed or written unless dblAgri exceeds
    ''' 5000 and the assessee is an Individual, HUF or Artificial Juridical Person.
    ''' </summary>
    Private Sub STAgricultureIncome()
        Dim dblTaxForAgriInc As Double
        Dim dblTaxExcludingAgriInc As Double
        Dim strLbl227 As String = ""
        Dim dblTempAgriTax As Double = 0
        Dim strSQLReport As String
        Dim dblExemptLimit As Double = 0
        Dim strCat As String = ""

        ' Regular income leaves out casual income and the value in spreadsheet cell (1,1), and is
        ' rounded to the nearest 10 before any slab is applied.
        dblTaxExcludingAgriInc = BriteRexMain.RoundNumberToNearest10(dblIncome - Val(txtCasualIncome.Text) - Val(sprTaxDetails_Sheet1.Cells(1, 1).Value))

        sec = 11

        ' Old section 11 rows for this assessee and year are deleted first, so a rerun or an
        ' ineligible case never leaves stale working lines.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 11 " & _
            "AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)

        ' Assumes a slab row exists for strAY; if the filter returns no rows, index 0 throws. The
        ' first slab income serves as the default exemption limit.
        Dim drTaxSlabAndRate() As DataRow = dtTaxSlabAndRate.Select("AY='" & strAY & "'")

        dblExemptLimit = drTaxSlabAndRate(0).Item("Slab1Income").ToString
        strSQLReport = "SELECT * FROM " & strReportTable & " WHERE Sec = 11 " & _
            "AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"

        ' Because of the delete above, the reloaded table holds no section 11 rows. It is reloaded
        ' with the same query that UpdateDataSet later uses to save.
        dtReport.Clear()
        dtReport = GetTable(strSQLReport)

        Dim lngBasicExemptLimit As Long

        If dblAgri > 5000 Then
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" _
                Or strAssesseeStatus = "Artificial Juridical Person" Then
                If strAssesseeStatus = "Individual" Then
                    strCat = CategoryCode()
                    If strGender = "Female" Then
                        ' Assessment years are compared as strings, which works because they share
                        ' the fixed "yyyy-yy" form. For example, "2014-15" fails ">= 2015-16" but
                        ' passes ">= 2013-14", so a female assessee gets 200000. Years before
                        ' "2006-07" keep the slab value.
                        If strAY >= "2015-16" Then
                            dblExemptLimit = 250000
                        ElseIf strAY >= "2013-14" Then
                            dblExemptLimit = 200000
                        ElseIf strAY >= "2010-11" Then
                            dblExemptLimit = 190000
                        ElseIf strAY >= "2009-10" Then
                            dblExemptLimit = 180000
                        ElseIf strAY >= "2008-09" Then
                            dblExemptLimit = 145000
                        ElseIf strAY >= "2006-07" Then
                            dblExemptLimit = 135000
                        End If
                    End If

                    ' Captures the limit before any senior category override. The non-resident
                    ' branch below uses this value, so category-based limits never apply to
                    ' non-residents. It is set only inside the Individual branch and stays 0 for
                    ' HUF and AJP.
                    lngBasicExemptLimit = CLng(dblExemptLimit)

                    ' A category code of "V" gives 500000 for any year. "S" steps by year, for
                    ' example "2014-15" gives 250000 and "2009-10" gives 225000. Any other code
                    ' keeps the gender or slab limit.
                    If strCat = "V" Then
                        dblExemptLimit = 500000
                    ElseIf strCat = "S" Then
                        If strAY >= "2015-16" Then
                            dblExemptLimit = 300000
                        ElseIf strAY = "2014-15" Then
                            dblExemptLimit = 250000
                        ElseIf strAY >= "2012-13" Then
                            dblExemptLimit = 250000
                        ElseIf strAY >= "2011-12" Then
                            dblExemptLimit = 240000
                        ElseIf strAY >= "2010-11" Then
                            dblExemptLimit = 240000
                        ElseIf strAY >= "2009-10" Then
                            dblExemptLimit = 225000
                        ElseIf strAY >= "2008-09" Then
                            dblExemptLimit = 195000
                        ElseIf strAY >= "2006-07" Then
                            dblExemptLimit = 185000
                        End If
                    End If

                End If

                ' Under the new regime the limit becomes 250000 whatever the status, gender or
                ' category, overriding every branch above.
                If blnNewTaxRegime Then
                    dblExemptLimit = 250000
                End If

                ' Step a: tax on regular income, less 115BBDA income, plus agricultural income.
                dblRerularTax = CalcIndividualTax(strAY, strResStatus, dblTaxExcludingAgriInc - dbl115BBDAIncome _
                    + CDbl(IIf(dblAgri > 5000, dblAgri, 0)), drTaxSlabAndRate(0), strCat, strGender)

                ' Step b: tax on the exemption limit plus agricultural income. The branches below
                ' recompute this for the report, so non-residents end up with the basic limit
                ' instead.
                dblAgriTax = CalcIndividualTax(strAY, strResStatus, dblExemptLimit + CDbl(IIf(dblAgri > 5000, dblAgri, 0)), _
                        drTaxSlabAndRate(0), strCat, strGender)

                ' The tax fields are already set at this point. Only the report rows depend on
                ' this option: when the key is present and not "True", the working is removed and
                ' nothing is written. When the key is absent, the working is still written.
                If dtOption.Select("KeyName = 'ShowInterestAgriWorking'").Length > 0 Then
                    If dtOption.Select("KeyName = 'ShowInterestAgriWorking'")(0).Item("KeyValue") = "True" Then

                    Else
                        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 11 " & _
                            "AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
                        RunSql(StrSql)
                        Exit Sub
                    End If
                End If
                clsSTIncome.AddRow("Regular Income:  ", dblTaxExcludingAgriInc - dbl115BBDAIncome, "", "", "", "", "", "")
                clsSTIncome.AddRow("Agriculture Income:   ", dblAgri, "", "", "", "", "", "")

                ' Label example: regular 400000 and agricultural 100000 give "a. Tax on (400000 +
                ' 100000)".
                strLbl227 = "a. Tax on (" & CStr(dblTaxExcludingAgriInc - dbl115BBDAIncome) & " + " & CStr(dblAgri) & ")"
                ' Same inputs as dblRerularTax above, recomputed so the figure shown on the report
                ' row matches step a.
                dblTempAgriTax = CalcIndividualTax(strAY, strResStatus, dblTaxExcludingAgriInc - dbl115BBDAIncome _
                    + CDbl(IIf(dblAgri > 5000, dblAgri, 0)), drTaxSlabAndRate(0), strCat, strGender)

                dblTaxForAgriInc = dblTempAgriTax
                clsSTIncome.AddRow(strLbl227, dblTempAgriTax, "", "", "", "", "", "")

                strLbl227 = ""
                ' Non-residents are shown and taxed on the basic limit captured before the
                ' category override. Residents use the final dblExemptLimit, including any
                ' new-regime override.
                If strResStatus = "Non-Resident" Then
                    clsSTIncome.AddRow("Exemption Limit:   ", lngBasicExemptLimit, "", "", "", "", "", "")
                    strLbl227 = "b. Tax on (" & CStr(lngBasicExemptLimit) & " + " & CStr(dblAgri) & ")"
                    dblTempAgriTax = CalcIndividualTax(strAY, strResStatus, lngBasicExemptLimit + CDbl(IIf(dblAgri > 5000, dblAgri, 0)), _
                                                          drTaxSlabAndRate(0), strCat, strGender)
                    dblAgriTax = dblTempAgriTax
                Else
                    clsSTIncome.AddRow("Exemption Limit:   ", dblExemptLimit, "", "", "", "", "", "")
                    strLbl227 = "b. Tax on (" & CStr(dblExemptLimit) & " + " & CStr(dblAgri) & ")"
                    dblTempAgriTax = CalcIndividualTax(strAY, strResStatus, dblExemptLimit + CDbl(IIf(dblAgri > 5000, dblAgri, 0)), _
                                                           drTaxSlabAndRate(0), strCat, strGender)
                    dblAgriTax = dblTempAgriTax
                End If

                clsSTIncome.AddRow(strLbl227, dblTempAgriTax, "", "", "", "", "", "")
                clsSTIncome.AddRow("c. Tax Payable (a - b):", dblRegularTax, "", "", "", "", "", "")
            End If

            ' Saves the section 11 table through the select query used to load it, so the rows
            ' written above reach strReportTable.
            Call UpdateDataSet(strSQLReport, dtReport)
        End If

    End Sub

    Private Sub btnForm16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForm16.Click
        ' Saves the form's data before Form 16 opens, so Form 16 reads current figures.
        SaveData()
        frmForm16.Show()
        frmForm16.BringToFront()
    End Sub

    Private Sub btnForm10E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForm10E.Click
        Me.Cursor = Cursors.WaitCursor

        frmForm10E.Show()
        frmForm10E.BringToFront()
        frmForm10E.txtSalArrears.Text = dblArrears.ToString
        ' Gratuity, termination and pension are always entered as 0. Only salary arrears are
        ' carried over.
        frmForm10E.txtSalGratuity.Text = 0
        frmForm10E.txtSalTermination.Text = 0
        frmForm10E.txtSalPension.Text = 0

        frmForm10E.Text = "Form 10E - " & strAssesseeName & " A.Y. " & strAY
        frmForm10E.sprAnnexureI_Sheet1.Cells(0, 1).Value = dblIncomeExcludingArrears - dblDeductionAmountUsed
        frmForm10E.sprAnnexureI_Sheet1.Cells(1, 1).Value = dblArrears.ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(2, 1).Value = dblIncomeExcludingArrears - dblDeductionAmountUsed + dblArrears
        frmForm10E.sprAnnexureI_Sheet1.Cells(3, 1).Value = txtTaxPlusCess.Text
        frmForm10E.sprAnnexureI_Sheet1.Cells(4, 1).Value = CInt(dblTaxPlusCessExcludingArrears).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(5, 1).Value = CInt(dblDiffInTaxForRelief).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(6, 1).Value = CInt(dblDiffArrears).ToString
        frmForm10E.sprAnnexureI_Sheet1.Cells(7, 1).Value = CInt(dblReliefForArrears).ToString

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the named text objects of the Form 10E Crystal report from assessee data, the assessee
    ''' index form and the arrears fields.
    ''' </summary>
    Private Sub PopulateForm10E(ByRef ReportToPreview As ReportClass)
        Dim strPAddress As String

        SetCrText(ReportToPreview, "txtName", strAssesseeName)
        strPAddress = ""
        ' The address starts with PAFlat as stored, without trimming, then appends each non-blank
        ' trimmed part after ", ". For example, flat "12", road "MG Road" and town "Pune" give
        ' "12, MG Road, Pune". A blank flat makes the text start with ", ". With no assessee row
        ' the address stays empty.
        If dtAssessee.Rows.Count > 0 Then
            strPAddress = dtAssessee.Rows(0)("PAFlat").ToString
            If dtAssessee.Rows(0)("PAPremises").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PAPremises").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PARoad").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PARoad").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAArea").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PAArea").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PATown").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PATown").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PADistrict").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PADistrict").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAState").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PAState").ToString.Trim
            End If
            If dtAssessee.Rows(0)("PAPin").ToString.Trim <> "" Then
                strPAddress = strPAddress + ", " + dtAssessee.Rows(0)("PAPin").ToString.Trim
            End If
        End If

        SetCrText(ReportToPreview, "txtAddress", strPAddress)
        SetCrText(ReportToPreview, "txtPAN", frmAssesseeIndex.txtPAN.Text)
        SetCrText(ReportToPreview, "txtResStatus", frmAssesseeIndex.txtResStatus.Text)
        SetCrText(ReportToPreview, "txtAY", strAY)
        SetCrText(ReportToPreview, "txtYear", strAYLeft)
        SetCrText(ReportToPreview, "txtVerificationName", frmAssesseeIndex.txtFirstName.Text & " " & _
            frmAssesseeIndex.txtMiddleName.Text & " " & frmAssesseeIndex.txtLastName.Text)
        SetCrText(ReportToPreview, "txtSalArrears", dblArrears.ToString)
        SetCrText(ReportToPreview, "txtSalGratuity", "Nil")
        SetCrText(ReportToPreview, "txtSalTermination", "Nil")
        SetCrText(ReportToPreview, "txtSalPension", "Nil")
        ' Income excluding arrears is salary after current set-off, minus arrears and deductions.
        ' The next total adds the arrears back, so it equals salary after set-off minus
        ' deductions.
        SetCrText(ReportToPreview, "txtIncomeExcludingArrears", (dblSalaryIncomeAftCurrSetoff - dblArrears - dblDeduction).ToString)
        SetCrText(ReportToPreview, "txtSalArrearsOrAdv", dblArrears.ToString)
        SetCrText(ReportToPreview, "txtTotalIncomeIncludingArrears", (dblSalaryIncomeAftCurrSetoff - dblArrears - dblDeduction + dblArrears).ToString)
        SetCrText(ReportToPreview, "txtTaxIncludingArrears", txtTaxPlusCess.Text)
        SetCrText(ReportToPreview, "txtTaxExcludingArrears", CInt(dblTaxPlusCessExcludingArrears).ToString)
        SetCrText(ReportToPreview, "txtTaxOnSalInArrears", CInt(dblDiffInTaxForRelief).ToString)
        SetCrText(ReportToPreview, "txtTaxAsPerTableA", CInt(dblDiffArrears).ToString)
        SetCrText(ReportToPreview, "txtAnnxRelief89", CInt(dblReliefForArrears).ToString)
    End Sub

    ''' <summary>
    ''' Print handlers rebuild the report through the matching view handler and then print whatever
    ''' that handler loaded into the preview viewer.
    ''' </summary>
    Private Sub btnStatementOfIncomePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatementOfIncomePrint.Click
        btnStatementOfIncome_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnPartner2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartner2.Click
        btnPartner1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnSetoff2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff2.Click
        btnSetoff1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnSetoffB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoffB2.Click
        btnSetoffB1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnUn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUn2.Click
        btnUn1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnArrears2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrears2.Click
        btnArrears1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Private Sub btnComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp2.Click
        btnComp1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.PrintReport()
    End Sub

    Public Sub btnStatementOfIncomeExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatementOfIncomeExport.Click
        ' One specific licence id exports through the viewer's own export dialog. Every other user
        ' sets clsSTIncome.blnExport and relies on the view handler to act on that flag.
        If LicenseUserId = "licensee@example.com" Then
            clsSTIncome.blnExport = False
            btnStatementOfIncome_Click(sender, e)
            frmReportPreview.CrystalReportViewer1.ExportReport()
        Else
            clsSTIncome.blnExport = True
            btnStatementOfIncome_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Export handlers reuse the view handler to load the report, then open the viewer's export for
    ''' it.
    ''' </summary>
    Private Sub btnPartner3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPartner3.Click
        btnPartner1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnSetoff3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoff3.Click
        btnSetoff1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnSetoffB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetoffB3.Click
        btnSetoffB1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnUn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUn3.Click
        btnUn1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnArrears3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArrears3.Click
        btnArrears1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    Private Sub btnComp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp3.Click
        btnComp1_Click(sender, e)
        frmReportPreview.CrystalReportViewer1.ExportReport()
    End Sub

    ''' <summary>
    ''' ContextMenu holds which report group the menu was opened for, 1 to 7. Any other value does
    ''' nothing. The Print and Export handlers below use the same numbering, so a new report needs a
    ''' case in all three.
    ''' </summary>
    Private Sub cmnuView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuView.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncome_Click(sender, e)
            Case 2
                btnPartner1_Click(sender, e)
            Case 3
                btnSetoff1_Click(sender, e)
            Case 4
                btnSetoffB1_Click(sender, e)
            Case 5
                btnUn1_Click(sender, e)
            Case 6
                btnArrears1_Click(sender, e)
            Case 7
                btnComp1_Click(sender, e)
        End Select
    End Sub

    Private Sub cmnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPrint.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncomePrint_Click(sender, e)
            Case 2
                btnPartner2_Click(sender, e)
            Case 3
                btnSetoff2_Click(sender, e)
            Case 4
                btnSetoffB2_Click(sender, e)
            Case 5
                btnUn2_Click(sender, e)
            Case 6
                btnArrears2_Click(sender, e)
            Case 7
                btnComp2_Click(sender, e)
        End Select
    End Sub

    Private Sub cmnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuExport.Click
        Select Case ContextMenu
            Case 1
                btnStatementOfIncomeExport_Click(sender, e)
            Case 2
                btnPartner3_Click(sender, e)
            Case 3
                btnSetoff3_Click(sender, e)
            Case 4
                btnSetoffB3_Click(sender, e)
            Case 5
                btnUn3_Click(sender, e)
            Case 6
                btnArrears3_Click(sender, e)
            Case 7
                btnComp3_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' While the menu is shown, the section buttons are hidden and only the view, print and export
    ''' buttons are shown. On close, only those three are hidden, and the section buttons are not
    ''' shown again here.
    ''' </summary>
    Private Sub ContextMenuStrip2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuStrip2.VisibleChanged
        If ContextMenuStrip2.Visible Then
            btnPt1.Visible = False
            btnPt2.Visible = False
            btnPt3.Visible = False
            btnPt4.Visible = False
            btnPt5.Visible = False
            btnPt6.Visible = False
            btnS.Visible = False
            btnP.Visible = False
            btnL.Visible = False
            btnB.Visible = False
            btnU.Visible = False
            btnA.Visible = False
            btnM.Visible = False
            btnV.Visible = True
            btnPrint.Visible = True
            btnE.Visible = True
        Else
            btnV.Visible = False
            btnPrint.Visible = False
            btnE.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Hover and leave handlers pass the button to shared helpers for styling. The cast throws if a
    ''' non-Button control is ever wired to them.
    ''' </summary>
    Private Sub btn234A_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234A.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btn234A_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234A.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btn234B_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234B.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btn234B_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234B.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btn234C_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234C.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btn234C_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234C.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnA.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnA.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnAdvanceTax_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnAdvanceTax_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnAgriculture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgriculture.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnAgriculture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgriculture.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Follows the same hover pattern as the other buttons. A new button needs its own MouseHover
    ''' and MouseLeave handlers to get the effect.
    ''' </summary>
    Private Sub btnAOPBOI_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPBOI.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

End Class
