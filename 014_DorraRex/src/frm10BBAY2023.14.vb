' Part of the frm10BBAY2023 form. It handles four jobs: clearing the address fields after the user
' confirms, prefilling amount boxes from the AOPTrustScheduleAI and AOPTrustDetails rows for the
' current assessee and year, adding a row to the TDS disallowance grid when the user moves forward
' past its end, and passing each edited numeric box to AllowOnlyNumbersTextChanged. The prefill
' reads the form's intAssesseeNo and strAY, so both must be set before FillFromTrustDetails runs.
' It also reuses the form-level StrSql and dt for both queries.
Imports FarPoint.Win.Spread

Partial Public Class frm10BBAY2023
    Inherits System.Windows.Forms.Form

    Private Sub lblClearAddress_Click(sender As Object, e As EventArgs) Handles lblClearAddress.Click
        ' Only a Yes answer clears anything; any other result leaves every address field as it
        ' was. Setting SelectedIndex to -1 leaves a combo with no selection rather than selecting
        ' its first item.
        If ShowDialogMSG("Do you sure want to delete the Other Address details ?") = Windows.Forms.DialogResult.Yes Then
            cboBasicCountry.SelectedIndex = -1
            txtaddrLine1.Text = ""
            txtaddrLine2.Text = ""
            txtpincode.Text = ""
            cbopostoffice.SelectedIndex = -1
            cboarea.SelectedIndex = -1
            cbodistrict.SelectedIndex = -1
            cboBasicState.SelectedIndex = -1
        End If
    End Sub

    Private Sub FillFromTrustDetails()
        ' Single quotes are doubled so a value such as O'Neil becomes O''Neil inside the SQL
        ' literal. Both keys are compared as strings.
        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        ' Only the first matching row is read. With no match, the boxes keep whatever they already
        ' showed.
        If dt.Rows.Count > 0 Then
            ' Val turns the column text into a number, and the result is written back as text. A
            ' DBNull column gives an empty string, so Val returns 0 and the box shows "0". A value
            ' such as "1500.50" shows as "1500.5".
            txtAD23ix.Text = Val(dt.Rows(0)("RentER2").ToString)
            txtAD23x.Text = Val(dt.Rows(0)("CorpusER").ToString)
            txtAD23xi.Text = Val(dt.Rows(0)("CompensationER2").ToString)
            txtAD23xiii.Text = Val(dt.Rows(0)("ER111c").ToString)
            txtAD23xii.Text = Val(dt.Rows(0)("ERTrust").ToString)
            txtAD23xiv.Text = Val(dt.Rows(0)("EROthDis").ToString)

            txt27A.Text = Val(dt.Rows(0)("WorkStafWelfareExpER2").ToString)

            txt27B.Text = Val(dt.Rows(0)("EntertainHospitER2").ToString)
            txt27C.Text = Val(dt.Rows(0)("AdvertisementER2").ToString)
            txt27D.Text = Val(dt.Rows(0)("AuditFeeER2").ToString)
            txt27E.Text = Val(dt.Rows(0)("BarrowedFund").ToString)
            txt27F.Text = Val(dt.Rows(0)("CompensationER").ToString)
            txtAD23vii.Text = Val(dt.Rows(0)("CommissionER2").ToString)
            txtAD23viii.Text = Val(dt.Rows(0)("ShlrshipER2").ToString)
        End If


        ' This query does not depend on the first one finding a row. Reusing dt discards the
        ' schedule table, which has already been copied into the boxes.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtAD23xvii.Text = Val(dt.Rows(0)("AmtDeemedtoBeApplied").ToString)
            txtAD23xviii.Text = Val(dt.Rows(0)("AmtAccumulated112").ToString)
            txtAD23xix.Text = Val(dt.Rows(0)("AmtAccumulatedAmtTotal").ToString)

            ' Assigning Text here raises txt26's TextChanged handler below, so loaded values pass
            ' through the same number check as typed ones.
            txt26.Text = Val(dt.Rows(0)("IncomeExemptionUs11").ToString)

            txtAI23v.Text = Val(dt.Rows(0)("AggegateAnnualRcpt").ToString)
            txtAI23vi.Text = Val(dt.Rows(0)("AmtAppliedRepayment").ToString)
        End If


    End Sub



    ''' <summary>
    ''' When the user advances past the sheet, AdvanceNext is true for a forward move. A backward
    ''' advance adds nothing.
    ''' </summary>
    Private Sub sprSchTDSdisallowA_Advance_1(sender As Object, e As AdvanceEventArgs) Handles sprSchTDSdisallowA.Advance
        If e.AdvanceNext Then
            ' Appending one blank row gives the forward move a cell to land on, so the grid grows
            ' one row per advance.
            sprSchTDSdisallowA_Sheet1.RowCount += 1

        End If
    End Sub

    ''' <summary>
    ''' Each TextChanged handler passes its own box to the shared helper, so editing any one box
    ''' affects only that box's text.
    ''' </summary>
    Private Sub txtpincode_TextChanged(sender As Object, e As EventArgs) Handles txtpincode.TextChanged
        AllowOnlyNumbersTextChanged(txtpincode)
    End Sub
    Private Sub txtVC16_TextChanged(sender As Object, e As EventArgs) Handles txtVC16.TextChanged
        AllowOnlyNumbersTextChanged(txtVC16)
    End Sub

    Private Sub txt25_TextChanged(sender As Object, e As EventArgs) Handles txt25.TextChanged
        AllowOnlyNumbersTextChanged(txt25)
    End Sub

    Private Sub txt26_TextChanged(sender As Object, e As EventArgs) Handles txt26.TextChanged
        AllowOnlyNumbersTextChanged(txt26)
    End Sub

    Private Sub txt27A_TextChanged(sender As Object, e As EventArgs) Handles txt27A.TextChanged
        AllowOnlyNumbersTextChanged(txt27A)
    End Sub

    Private Sub txt27B_TextChanged(sender As Object, e As EventArgs) Handles txt27B.TextChanged
        AllowOnlyNumbersTextChanged(txt27B)
    End Sub

    Private Sub txt27C_TextChanged(sender As Object, e As EventArgs) Handles txt27C.TextChanged
        AllowOnlyNumbersTextChanged(txt27C)
    End Sub

    Private Sub txt27D_TextChanged(sender As Object, e As EventArgs) Handles txt27D.TextChanged
        AllowOnlyNumbersTextChanged(txt27D)
    End Sub

    Private Sub txt27E_TextChanged(sender As Object, e As EventArgs) Handles txt27E.TextChanged
        AllowOnlyNumbersTextChanged(txt27E)
    End Sub


    Private Sub txt29a_TextChanged(sender As Object, e As EventArgs) Handles txt29a.TextChanged
        AllowOnlyNumbersTextChanged(txt29a)
    End Sub

    Private Sub txt29b_TextChanged(sender As Object, e As EventArgs) Handles txt29b.TextChanged
        AllowOnlyNumbersTextChanged(txt29b)
    End Sub

    Private Sub txt29c_TextChanged(sender As Object, e As EventArgs) Handles txt29c.TextChanged
        AllowOnlyNumbersTextChanged(txt29c)
    End Sub

    Private Sub txt29d_TextChanged(sender As Object, e As EventArgs) Handles txt29d.TextChanged
        AllowOnlyNumbersTextChanged(txt29d)
    End Sub

    Private Sub txt29e_TextChanged(sender As Object, e As EventArgs) Handles txt29e.TextChanged
        AllowOnlyNumbersTextChanged(txt29e)
    End Sub

    Private Sub txt29f_TextChanged(sender As Object, e As EventArgs) Handles txt29f.TextChanged
        AllowOnlyNumbersTextChanged(txt29f)
    End Sub

    Private Sub txt29g_TextChanged(sender As Object, e As EventArgs) Handles txt29g.TextChanged
        AllowOnlyNumbersTextChanged(txt29g)
    End Sub

    Private Sub txt29h_TextChanged(sender As Object, e As EventArgs) Handles txt29h.TextChanged
        AllowOnlyNumbersTextChanged(txt29h)
    End Sub


    ''' <summary>
    ''' The txt30 group follows the same pattern: one handler per box, with no shared handler. Any
    ''' new numeric box needs its own handler like these.
    ''' </summary>
    Private Sub txt30_TextChanged(sender As Object, e As EventArgs) Handles txt30.TextChanged
        AllowOnlyNumbersTextChanged(txt30)
    End Sub

    Private Sub txt30a_TextChanged(sender As Object, e As EventArgs) Handles txt30a.TextChanged
        AllowOnlyNumbersTextChanged(txt30a)
    End Sub

    Private Sub txt30b_TextChanged(sender As Object, e As EventArgs) Handles txt30b.TextChanged
        AllowOnlyNumbersTextChanged(txt30b)
    End Sub

    Private Sub txt30c_TextChanged(sender As Object, e As EventArgs) Handles txt30c.TextChanged
        AllowOnlyNumbersTextChanged(txt30c)
    End Sub

    Private Sub txt30d_TextChanged(sender As Object, e As EventArgs) Handles txt30d.TextChanged
        AllowOnlyNumbersTextChanged(txt30d)
    End Sub

    Private Sub txt30e_TextChanged(sender As Object, e As EventArgs) Handles txt30e.TextChanged
        AllowOnlyNumbersTextChanged(txt30e)
    End Sub

    Private Sub txt30f_TextChanged(sender As Object, e As EventArgs) Handles txt30f.TextChanged
        AllowOnlyNumbersTextChanged(txt30f)
    End Sub
End Class
