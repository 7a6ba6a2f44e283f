' Writes two schedules of an income-tax return into an XmlTextWriter that the caller already has
' open, reading values straight from this form's text boxes, combo boxes and a
' carried-forward-loss grid. Each method opens one schedule element, writes its children, and
' closes every element it opened. The writer is therefore left at the same depth it started at,
' and both methods can be called one after another inside a parent element. Every element name is
' built as the STRVAR argument followed by a fixed local name, so the caller decides the prefix
' used for the whole schedule.
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds ScheduleVIA with two child blocks in a fixed order: UsrDeductUndChapVIA holds the
    ''' amounts entered per section, and DeductUndChapVIA holds the allowable amounts from the
    ''' matching Allowable text boxes. Most sections are written only when their parsed value is
    ''' above zero, so a blank or zero box produces no element. The two TotalChapVIADeductions
    ''' elements are always written.
    ''' </summary>
    Private Sub GenerateScheduleVIA(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        textWriter.WriteStartElement(STRVAR & "ScheduleVIA")
        textWriter.WriteStartElement(STRVAR & "UsrDeductUndChapVIA")
        ' Val reads digits until the first character it cannot use, so "12,000" parses as 12 and
        ' "abc" parses as 0. A box holding "abc" is therefore skipped like an empty one. The
        ' Double result is turned back into text when it is passed to WriteElementString.
        If Val(txt80CAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80C", Val(txt80CAmt.Text))
        If Val(txt80CCCAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCC", Val(txt80CCCAmt.Text))
        If Val(txt80CCD1EmployeeAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCDEmployeeOrSE", Val(txt80CCD1EmployeeAmt.Text))
        If Val(txt80CCD1BAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCD1B", Val(txt80CCD1BAmt.Text))
        If Val(txt80CCD2EmployerAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCDEmployer", Val(txt80CCD2EmployerAmt.Text))

        ' The Section80DHealthInsPremium wrapper is opened only when at least one of its three
        ' amounts is positive. This keeps an empty wrapper out of the output, and it also means
        ' the single WriteEndElement below always has a matching start.
        If Val(txt80DHealthInsuranceAmt.Text) > 0 Or Val(txt80DMedicalExpenditureAmt.Text) > 0 Or Val(txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
            textWriter.WriteStartElement(STRVAR & "Section80DHealthInsPremium")
            If Val(txt80DHealthInsuranceAmt.Text) > 0 Then
                ' The combo's SelectedIndex is written as the type code. An index of 0, or -1 when
                ' nothing is selected, is treated as having no type, so only the amount element
                ' follows.
                If cbo80DHealthInsuranceType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "HealthInsurancePremium", Val(cbo80DHealthInsuranceType.SelectedIndex))
                textWriter.WriteElementString(STRVAR & "Sec80DHealthInsurancePremiumUsr", Val(txt80DHealthInsuranceAmt.Text))
            End If
            If Val(txt80DMedicalExpenditureAmt.Text) > 0 Then
                If cbo80DMedicalExpenditureType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "MedicalExpenditure", Val(cbo80DMedicalExpenditureType.SelectedIndex))
                textWriter.WriteElementString(STRVAR & "Sec80DMedicalExpenditureUsr", Val(txt80DMedicalExpenditureAmt.Text))
            End If
            If Val(txt80DPreventiveHealthCheckupAmt.Text) > 0 Then
                If cbo80DPreventiveHealthCheckupType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "PreventiveHealthCheckUp", Val(cbo80DPreventiveHealthCheckupType.SelectedIndex))
                textWriter.WriteElementString(STRVAR & "Sec80DPreventiveHealthCheckUpUsr", Val(txt80DPreventiveHealthCheckupAmt.Text))
            End If
            ' Closes Section80DHealthInsPremium. It sits inside the If, so it runs only when the
            ' wrapper was opened.
            textWriter.WriteEndElement()
        End If
        ' For 80DD the type code is written only alongside a positive amount, and it comes before
        ' the amount element.
        If Val(txt80DDAmt.Text) > 0 Then
            If cbo80DDType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "Section80DDUsrType", Val(cbo80DDType.SelectedIndex))
            textWriter.WriteElementString(STRVAR & "Section80DD", Val(txt80DDAmt.Text))
        End If

        ' The 80DDB type code depends only on its combo selection, not on the 80DDB amount. It can
        ' therefore appear even when Section80DDB itself is omitted.
        If Val(cbo80DDBType.SelectedIndex) > 0 Then
            If cbo80DDBType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "Section80DDBUsrType", Val(cbo80DDBType.SelectedIndex))
        End If
        If Val(txt80DDBAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80DDB", Val(txt80DDBAmt.Text))

        If Val(txt80EAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80E", Val(txt80EAmt.Text))

        If Val(txt80EEAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80EE", Val(txt80EEAmt.Text))

        If Val(txt80GAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80G", Val(txt80GAmt.Text))

        If Val(txt80GGAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GG", Val(txt80GGAmt.Text))

        If Val(txt80GGAAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GGA", Val(txt80GGAAmt.Text))

        If Val(txt80GGCAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GGC", Val(txt80GGCAmt.Text))

        ' 80U follows the same pattern as 80DD: the optional type code comes first and is written
        ' only with a positive amount.
        If Val(txt80UAmt.Text) > 0 Then
            If cbo80UType.SelectedIndex > 0 Then textWriter.WriteElementString(STRVAR & "Section80UUsrType", Val(cbo80UType.SelectedIndex))
            textWriter.WriteElementString(STRVAR & "Section80U", Val(txt80UAmt.Text))
        End If

        If Val(txt80RRBAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80RRB", Val(txt80RRBAmt.Text))
        If Val(txt80QQBAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80QQB", Val(txt80QQBAmt.Text))
        If Val(txt80CCGAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCG", Val(txt80CCGAmt.Text))
        If Val(txt80TTAAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80TTA", Val(txt80TTAAmt.Text))
        If Val(txt80TTBAmt.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80TTB", Val(txt80TTBAmt.Text))
        ' Written without a positive check, so the user block always ends with a total, even when
        ' it is 0.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeduction.Text))
        ' Closes UsrDeductUndChapVIA before the allowable block starts. Both blocks reuse the same
        ' section element names, so the nesting is what separates the two sets of values.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "DeductUndChapVIA")
        If Val(txt80CAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80C", Val(txt80CAllowable.Text))
        If Val(txt80CCCAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCC", Val(txt80CCCAllowable.Text))
        If Val(txt80CCD1EmployeeAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCDEmployeeOrSE", Val(txt80CCD1EmployeeAllowable.Text))
        If Val(txt80CCD1BAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCD1B", Val(txt80CCD1BAllowable.Text))
        If Val(txt80CCD2EmployerAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCDEmployer", Val(txt80CCD2EmployerAllowable.Text))
        ' The allowable block carries 80D as one Section80D figure instead of the three-part
        ' premium breakdown used in the user block.
        If Val(txt80DAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80D", Val(txt80DAllowable.Text))

        If Val(txt80DDAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80DD", Val(txt80DDAllowable.Text))
        If Val(txt80DDBAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80DDB", Val(txt80DDBAllowable.Text))
        If Val(txt80EAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80E", Val(txt80EAllowable.Text))

        If Val(txt80EEAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80EE", Val(txt80EEAllowable.Text))
        If Val(txt80GAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80G", Val(txt80GAllowable.Text))
        If Val(txt80GGAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GG", Val(txt80GGAllowable.Text))
        If Val(txt80GGAAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GGA", Val(txt80GGAAllowable.Text))
        If Val(txt80GGCAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80GGC", Val(txt80GGCAllowable.Text))
        If Val(txt80UAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80U", Val(txt80UAllowable.Text))

        If Val(txt80RRBAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80RRB", Val(txt80RRBAllowable.Text))
        If Val(txt80QQBAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80QQB", Val(txt80QQBAllowable.Text))
        If Val(txt80CCGAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80CCG", Val(txt80CCGAllowable.Text))
        If Val(txt80TTAAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80TTA", Val(txt80TTAAllowable.Text))
        If Val(txt80TTBAllowable.Text) > 0 Then textWriter.WriteElementString(STRVAR & "Section80TTB", Val(txt80TTBAllowable.Text))
        ' Like the user block, the allowable total is always written.
        textWriter.WriteElementString(STRVAR & "TotalChapVIADeductions", Val(txtTotalDeductionAllowable.Text))
        textWriter.WriteEndElement()
        ' The second WriteEndElement closes ScheduleVIA itself, balancing the three starts opened
        ' in this method.
        textWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Builds ScheduleCFL from sprBfCfLosses_Sheet1. Rows 0 to 7 are per-year carried-forward
    ''' losses, written only when column 6 is positive. Rows 8 to 11 are four summary rows, always
    ''' written. Columns 2 to 5 feed the loss elements, and column 1 holds the filing date.
    ''' </summary>
    Private Sub GenerateScheduleCFL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim STRAY As String
        textWriter.WriteStartElement(STRVAR & "ScheduleCFL")
        ' Row index maps to year age, oldest first. Row 0 becomes LossCFFromPrev8thYearFromAY and
        ' row 7 becomes LossCFFromPrevYrToAY, so reordering the grid rows changes which element
        ' each year's losses land in.
        For L As Integer = 0 To 7
            ' Column 6 acts as the include flag for a year. A row whose column 6 is zero or
            ' negative produces no element at all, even if other columns hold amounts.
            If sprBfCfLosses_Sheet1.Cells(L, 6).Value > 0 Then
                Select Case L
                    Case 0
                        STRAY = "LossCFFromPrev8thYearFromAY"
                    Case 1
                        STRAY = "LossCFFromPrev7thYearFromAY"
                    Case 2
                        STRAY = "LossCFFromPrev6thYearFromAY"
                    Case 3
                        STRAY = "LossCFFromPrev5thYearFromAY"
                    Case 4
                        STRAY = "LossCFFromPrev4thYearFromAY"
                    Case 5
                        STRAY = "LossCFFromPrev3rdYearFromAY"
                    Case 6
                        STRAY = "LossCFFromPrev2ndYearFromAY"
                    Case 7
                        STRAY = "LossCFFromPrevYrToAY"
                End Select
                ' Rows 0 to 3 write the same detail as later rows but without
                ' OthSrcLossRaceHorseCF. Column 5 is ignored for those four oldest years.
                If STRAY = "LossCFFromPrev8thYearFromAY" Or STRAY = "LossCFFromPrev7thYearFromAY" Or STRAY = "LossCFFromPrev6thYearFromAY" Or STRAY = "LossCFFromPrev5thYearFromAY" Then
                    textWriter.WriteStartElement(STRVAR & STRAY)
                    textWriter.WriteStartElement(STRVAR & "CarryFwdLossDetail")
                    ' DateOfFiling is emitted only when the cell text parses as a date, and it is
                    ' reformatted to ISO order. For example, a cell the current culture reads as 5
                    ' March 2018 is written as 2018-03-05. Unparseable or blank text simply omits
                    ' the element.
                    If IsDate(sprBfCfLosses_Sheet1.Cells(L, 1).Text) Then textWriter.WriteElementString(STRVAR & "DateOfFiling", Format(CDate(sprBfCfLosses_Sheet1.Cells(L, 1).Text), "yyyy-MM-dd"))
                    ' Loss amounts are written even when they are zero, because only column 6
                    ' decides whether the year appears.
                    textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 2).Value))
                    textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 3).Value))
                    textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 4).Value))
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                Else
                    textWriter.WriteStartElement(STRVAR & STRAY)
                    textWriter.WriteStartElement(STRVAR & "CarryFwdLossDetail")
                    If IsDate(sprBfCfLosses_Sheet1.Cells(L, 1).Text) Then textWriter.WriteElementString(STRVAR & "DateOfFiling", Format(CDate(sprBfCfLosses_Sheet1.Cells(L, 1).Text), "yyyy-MM-dd"))
                    textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 2).Value))
                    textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 3).Value))
                    textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 4).Value))
                    textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(L, 5).Value))
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If
        Next
        ' The summary rows have no include check and no date. Each one always emits a
        ' LossSummaryDetail with all four loss columns, so ScheduleCFL always contains these four
        ' elements even when every year row was skipped.
        For L As Short = 8 To 11
            ' Rows 8 to 11 map in order to the total of earlier years, the amount adjusted in
            ' BFLA, the current-year loss and the overall carried-forward total.
            Select Case L
                Case 8
                    STRAY = "TotalOfBFLossesEarlierYrs"
                Case 9
                    STRAY = "AdjTotBFLossInBFLA"
                Case 10
                    STRAY = "CurrentAYloss"
                Case 11
                    STRAY = "TotalLossCFSummary"
            End Select
            textWriter.WriteStartElement(STRVAR & STRAY)
            textWriter.WriteStartElement(STRVAR & "LossSummaryDetail")
            textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 2).Value))
            textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 3).Value))
            textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(L, 4).Value))
            textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(L, 5).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next
        ' Closes ScheduleCFL. Each year and summary element closes its own two levels inside the
        ' loops, so this single end balances the opening start.
        textWriter.WriteEndElement()
    End Sub

End Class
