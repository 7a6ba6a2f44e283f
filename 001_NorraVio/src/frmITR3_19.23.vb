' Keeps the running totals of an income-tax deduction form in step with what the user types into
' its spreadsheet grids and text boxes. Each grid's Change handler re-adds one amount column into
' a total text box. Each time a total box changes, its TextChanged handler recomputes the grand
' totals built on it, so one cell edit can update several totals. The Chapter VI-A grid also sorts
' its rows into Part B, Part C and the 80TTA/80U/80TTB group, and adds the separately entered 80D
' amounts to Part B. Combo selections in that grid attach a hint note to the amount cell.
Imports System.Math
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub sprCGDeduction54B_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54B.Change
        ' Clearing the box first and adding row by row rebuilds the total from scratch on every
        ' edit. With no non-empty rows the loop does not run and the box stays empty. Each
        ' assignment inside the loop raises TextChanged, so the grand claim total is recomputed
        ' once per row.
        txtTotalDeduction54B.Text = ""
        ' NonEmptyRowCount bounds the loop to the rows in use, so trailing blank rows added by
        ' Advance are not visited.
        For intRow As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Val(sprCGDeduction54B_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54D_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54D.Change
        txtTotalDeduction54D.Text = ""
        For intRow As Integer = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54D.Text = Val(txtTotalDeduction54D.Text) + Val(sprCGDeduction54D_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54EC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""
        For intRow As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            ' This grid and the 115F grid keep their amount in column 3, while the other capital
            ' gains grids use column 4.
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Val(sprCGDeduction54EC_Sheet1.Cells(intRow, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction115F_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction115F.Change
        txtTotalDeduction115F.Text = ""
        For intRow As Integer = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction115F.Text = Val(txtTotalDeduction115F.Text) + Val(sprCGDeduction115F_Sheet1.Cells(intRow, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54F_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54F.Change
        txtTotalDeduction54F.Text = ""
        For intRow As Integer = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54F.Text = Val(txtTotalDeduction54F.Text) + Val(sprCGDeduction54F_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54G_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54G.Change
        txtTotalDeduction54G.Text = ""
        For intRow As Integer = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54G.Text = Val(txtTotalDeduction54G.Text) + Val(sprCGDeduction54G_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54GA.Change
        txtTotalDeduction54GA.Text = ""
        For intRow As Integer = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GA.Text = Val(txtTotalDeduction54GA.Text) + Val(sprCGDeduction54GA_Sheet1.Cells(intRow, 4).Value)
        Next
    End Sub

    Private Sub txtTotalDeduction54_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeduction54.TextChanged, txtTotalDeduction54B.TextChanged, txtTotalDeduction54D.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54F.TextChanged, txtTotalDeduction54G.TextChanged, txtTotalDeduction54GA.TextChanged, txtTotalDeduction115F.TextChanged, txtTotalDeduction54EE.TextChanged
        ' Handles all nine section totals, so any one of them changing refreshes the claim total.
        ' Val turns an empty box into 0. For example, 54B = 200000, 54EC = 50000 and the rest
        ' empty give 250000. The 54 and 54EE boxes get no total from a grid handler here.
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54EE.Text) + Val(txtTotalDeduction54.Text) + Val(txtTotalDeduction54B.Text) + _
                                    Val(txtTotalDeduction54D.Text) + Val(txtTotalDeduction54EC.Text) + Val(txtTotalDeduction54F.Text) + _
                                    Val(txtTotalDeduction54G.Text) + Val(txtTotalDeduction54GA.Text) + Val(txtTotalDeduction115F.Text)
    End Sub

    Private Sub sprOtherExemptDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        ' AdvanceNext is true when the user moves forward past the last cell, so the grid gains
        ' one blank row for the next entry. Moving backward adds nothing.
        If e.AdvanceNext = True Then
            sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprOtherExemptDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherExemptDetails.Change
        txtOtherExemptIncome.Text = ""
        ' The loop counter is a Short, so it can only index rows up to 32767. The amount is read
        ' from column 1.
        For sdblMonth As Short = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Val(sprOtherExemptDetails_Sheet1.Cells(sdblMonth, 1).Value)
        Next
    End Sub

    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        ' All six part totals are reset to 0 before the rows are re-added, so a row removed or
        ' recoded since the last change stops counting. Integer 0 is turned into the text "0" on
        ' assignment.
        txtPartBDeduction.Text = 0
        txtPartCDeduction.Text = 0
        txtPartCAandDDeduction.Text = 0
        txtPartBDeductionAllowable.Text = 0
        txtPartCDeductionAllowable.Text = 0
        txtPartCAandDDeductionAllowable.Text = 0

        For sdblRow As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            ' The section code in column 0 picks the bucket. Column 1 is the claimed amount and
            ' column 2 the allowable amount. A code matching no case, including the three 80D
            ' codes, adds nothing here.
            Select Case sprDeduction_Sheet1.Cells(sdblRow, 0).Text

                ' These codes go to Part B, whose allowable total later feeds txtDeductVIAI
                ' together with the 80TTA/80U/80TTB group.
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCD1B", "80CCDEmployer", "80CCG", "80DD", "80DDB", "80E", "80EE", _
                     "80G", "80GG", "80GGC"

                    txtPartBDeduction.Text = Val(txtPartBDeduction.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 1).Value)
                    txtPartBDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 2).Value)

                ' These codes go to Part C, whose allowable total alone becomes txtDeductVIAII.
                Case "80IA", "80IAB", "80IB", "80IBA", "80IC", "80JJA", "80JJAA", "80RRB", "80QQB"
                    txtPartCDeduction.Text = Val(txtPartCDeduction.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 1).Value)
                    txtPartCDeductionAllowable.Text = Val(txtPartCDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 2).Value)

                Case "80TTA", "80U", "80TTB"
                    txtPartCAandDDeduction.Text = Val(txtPartCAandDDeduction.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 1).Value)
                    txtPartCAandDDeductionAllowable.Text = Val(txtPartCAandDDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 2).Value)

            End Select

        Next

        ' 80D amounts come from their own boxes, not from grid rows. For example, an 80C row
        ' claiming 150000 and txt80DHealth at 25000 give a Part B claim of 175000. The allowable
        ' side adds the capped 80D total instead of the three raw amounts.
        txtPartBDeduction.Text = Val(txtPartBDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtPartBDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtTotal80DDeduction.Text)
    End Sub


    Private Sub sprDeduction_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp

        ' Runs after the user picks a code from the column 0 combo. The note goes on the amount
        ' cell in column 1 of the same row.
        Select Case sprDeduction_Sheet1.Cells(e.Row, 0).Text

            Case "80CCG"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount"

            Case "80DHealthInsurancePremium"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)      2. Individual + Parents = Maximum Rs. 30,000/-      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                ' Only the codes passed to Set80ComboCellTypeText get that extra call. 80CCG and
                ' the two 80CCD codes only get a note.
                Set80ComboCellTypeText("80DHealthInsurancePremium", e.Row, sprDeduction_Sheet1)

            Case "80DMedicalExpenditure"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)      2. Individual + Parents = Maximum Rs. 30,000/-      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Set80ComboCellTypeText("80DMedicalExpenditure", e.Row, sprDeduction_Sheet1)


            Case "80DPreventiveHealthCheckUp"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "1. Individual = Maximum Rs. 15,000/-(Sr Citizen Rs 20,000/-)      2. Individual + Parents = Maximum Rs. 30,000/-      3. Individual + Parents(Sr Citizen) = Maximum Rs. 35,000/-        4. Individual(Sr Citizen) + Parents(Sr Citizen) = Maximum Rs. 40,000/-"
                Set80ComboCellTypeText("80DPreventiveHealthCheckUp", e.Row, sprDeduction_Sheet1)

            Case "80DD"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Set80ComboCellTypeText("80DD", e.Row, sprDeduction_Sheet1)

            Case "80DDB"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000"
                Set80ComboCellTypeText("80DDB", e.Row, sprDeduction_Sheet1)

            Case "80CCDEmployeeOrSE"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employees/Self Employed Contribution"

            Case "80CCDEmployer"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Employers Contribution"

            Case "80U"
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000"
                Set80ComboCellTypeText("80U", e.Row, sprDeduction_Sheet1)

            Case Else
                ' Clearing the note keeps a hint left from an earlier code from staying on a row
                ' whose code has changed.
                sprDeduction_Sheet1.Cells(e.Row, 1).Note = ""
        End Select

    End Sub

    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        ' Marks this grid as the one in activeSpread whenever the user clicks it.
        activeSpread = sprDeduction
    End Sub

    ''' <summary>
    ''' Rebuilds the overall claimed and allowable totals when any of the three 80D amount boxes
    ''' changes. Unlike sprDeduction_Change, this adds every row's columns 1 and 2 whatever its
    ''' section code.
    ''' </summary>
    Private Sub txt80DHealth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt80DMedical.TextChanged, txt80DPreventive.TextChanged, txt80DHealth.TextChanged

        ' Resetting to 0 first means the totals are rebuilt from the grid each time and do not
        ' build on the previous figure.
        txtTotalDeductionAllowable.Text = 0
        txtTotalDeduction.Text = 0

        For sdblRow As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 1).Value)
            txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(sdblRow, 2).Value)
        Next

        ' The three raw 80D amounts go into the claimed total, while the allowable total takes the
        ' capped 80D figure.
        txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(txtTotal80DDeduction.Text)
    End Sub

    Private Sub txtTotal80DDeduction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal80DDeduction.TextChanged
        ' The 80D total is capped at 100000. Entering 125000 sets the box to 100000, which raises
        ' this handler again. On that second pass the test fails, so the recursion stops.
        If Val(txtTotal80DDeduction.Text) > 100000 Then
            txtTotal80DDeduction.Text = 100000
        End If

        ' The part totals are rebuilt so the new 80D figure reaches Part B allowable. Passing
        ' Nothing works because sprDeduction_Change reads neither argument. When the cap applies,
        ' this runs twice, once in the inner call and once in the outer one.
        sprDeduction_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes txtTotalDeduction as the sum of the three part claims. The 80D handler also writes
    ''' this box, so its value depends on which handler ran last.
    ''' </summary>
    Private Sub txtPartBDeduction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartCDeduction.TextChanged, txtPartBDeduction.TextChanged, txtPartCAandDDeduction.TextChanged

        txtTotalDeduction.Text = Val(txtPartBDeduction.Text) + Val(txtPartCDeduction.Text) + Val(txtPartCAandDDeduction.Text)

    End Sub

    Private Sub txtPartBDeductionAllowable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartCDeductionAllowable.TextChanged, txtPartBDeductionAllowable.TextChanged, txtPartCAandDDeductionAllowable.TextChanged

        ' Part B and the 80TTA/80U/80TTB group together make the first VI-A figure, and Part C
        ' alone the second. For example, B = 160000, C = 0 and the 80TTA/80U/80TTB group = 10000
        ' give VIAI = 170000, VIAII = 0 and a total of 170000.
        txtDeductVIAI.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtPartCAandDDeductionAllowable.Text)
        txtDeductVIAII.Text = Val(txtPartCDeductionAllowable.Text)

        txtTotalDeductionAllowable.Text = Val(txtPartBDeductionAllowable.Text) + Val(txtPartCDeductionAllowable.Text) + Val(txtPartCAandDDeductionAllowable.Text)
    End Sub
End Class
