' Checks whether the exemption section chosen on an investment row fits the asset and assessee,
' then fills that row's time-limit drop-down; it also maps a date to an instalment number. Both
' routines read state held elsewhere in the class: the asset column index intAssetNo, the
' assessment-year text strAY and the assessee status. CheckAllowableExemption works on one row: it
' reads the asset type and gain type from the capital-gain sheet and runs the checks for the
' chosen section, some of which ask the user to confirm. It then either clears the row and stops,
' or puts a combo of allowed time limits with a default in column 3. GetInstallmentNoOfDate takes
' the year from strAY and sorts the date into fixed day-month bands.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and Col locate the section cell in the investment sheet, but the result is always
    ''' written to column 3 of that same row. A rejected section clears the whole row so no invalid
    ''' choice stays behind.
    ''' </summary>
    Private Sub CheckAllowableExemption(ByVal Col As Long, ByVal Row As Long)
        ' The combo is built before the checks and only attached on branches that pass. Because it
        ' is editable, users may type a time limit that is not in the list. The drop-down shows at
        ' most four items, which fits the longest list (four items, for 54F).
        Dim sec54 As New ComboBoxCellType
        sec54.AutoSearch = FarPoint.Win.AutoSearch.MultiCharacters
        sec54.Editable = True
        sec54.MaxDrop = 4
        Dim Sec54Values As String()
        Dim blnImmovableProperty As Boolean = False
        ' This is the only asset-type test that ignores case, because it compares upper-cased
        ' text. Later tests, such as "Agricultural Land" for 54B, need the exact stored spelling.
        If UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "AGRICULTURAL LAND" Or UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "LAND" Or UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "PLOT" Or UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "RESIDENTIAL PROPERTY" Or UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "BUILDING" Or UCase(sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text) = "SHOP" Then
            blnImmovableProperty = True
        End If
        ' Row 0 of the asset's column in the capital-gain sheet holds the asset type, and row 23
        ' holds the gain type ("LTCG"). Those cells must be filled before a section is picked.
        Select Case sprInvestment_Sheet1.Cells(Row, Col).Text
            Case "54"
                If blnImmovableProperty = False Then
                    ShowMessage("Exemption u/s 54 is available only on investment of LTCG and immovable Property.")
                End If
            Case "54F"
                ' Both conditions must hold for rejection, so an immovable asset passes this check
                ' even when its gain type is not LTCG.
                If blnImmovableProperty = False And Trim(sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54F is available only on investment of LTCG")
                    ' The row is cleared from column 0 across every column, one row high, and the
                    ' final True clears data only. Exit Sub then skips setting up the combo.
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                If strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" Then
                    ShowMessage("Exemption u/s 54 & 54F is allowable only to Individual and HUF")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' The residence questions are asked only for movable assets. Answering No, or
                ' pressing Enter (No is the default button), clears the row.
                If blnImmovableProperty = False Then
                    If MsgBox("1.Only one Residential House can be purchased or constructed within the specified time limit." & vbCrLf & "2. The Residential House should be situated in India.?", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = vbNo Then
                        ShowMessage("Exemption u/s 54F can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If
                ' For 54F the first entry becomes the default, and the other three stay
                ' selectable.
                Sec54Values = New String() {"1 year before the date of Transfer/Sale", "2 years after the date of Sale/ Transfer", "3 years from the date of Sale/ Tansfer", "due date of furnishing the return"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
            Case "54EC"
                ' A "Depreciable Asset" passes even without an LTCG gain type. The year test that
                ' follows compares strings, so "2020-21" >= "2019-20" is true, while any year text
                ' sorting before "2019-20" skips it.
                If Trim(sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text) <> "LTCG" And sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text <> "Depreciable Asset" Then
                    ShowMessage("Exemption u/s 54EC is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                'On transfer of a long-term capital asset, being land or building or both, on or after 1st April, 2018, exemption under the existing section 54EC of the Income-tax Act will be available for investment in capital gain bonds only of long-term capital gains arising from transfer of such a long-term capital asset.
                If strAY >= "2019-20" And blnImmovableProperty = False Then
                    ShowMessage("With effect from AY 2019-20, exemption u/s 54EC will be available only on transfer of LTCG asset, being land or building or both.")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' Column 0 of the investment row holds the investment type, and this particular
                ' type is refused for 54EC after the gain and asset checks have passed.
                If sprInvestment_Sheet1.Cells(Row, 0).Text = "Capital Gain Account Scheme" Then
                    ShowMessage("Capital Gain Account Scheme not applicable for this section")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                Sec54Values = New String() {"6 months after the date of Transfer/Sale"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "54B"
                If sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text <> "Agricultural Land" Then
                    ShowMessage("Exemption u/s 54B is available only on transfer of Agricaltural Land")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' The row is kept only on a Yes answer about the two years of agricultural use.
                ' Only the return due date is then offered as the time limit.
                If MsgBox("Whether the Land was used for Agricultural Purposes for a period of 2 years preceding the date of transfer?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                    ShowMessage("Exemption u/s 54B can not be availed")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                Sec54Values = New String() {"due date of furnishing the return"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"

            Case "54G", "54GA", "54D"
                ' For any other asset type the user must confirm the two-year industrial use, and
                ' a three-year limit is set. For this exact type no question is asked, and two
                ' choices are offered instead.
                If sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text <> "Industrial Undertaking Compulsary Acquired" Then
                    If MsgBox("Whether compulsorily acquired property was used for the business of an Industrial Undertaking during 2 years preceding the date of compulsary acquisition ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                        ShowMessage("Exemption u/s 54D can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                    Sec54Values = New String() {"3 year from the date of compulsary acquisition"}
                    sec54.Items = Sec54Values
                    sec54.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "3 year from the date of compulsary acquisition"
                Else
                    Sec54Values = New String() {"1 year before the date of Transfer/Sale", "due date of furnishing the return"}
                    sec54.Items = Sec54Values
                    sec54.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
                End If
            Case "54ED"
                ' As with the other LTCG checks, the text is trimmed before it is compared, so
                ' stray spaces in the sheet do not cause a rejection.
                If Trim(sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54ED is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' This is a string comparison against "2007", so "2007-08" counts (same prefix,
                ' longer string) and "2006-07" does not. Other asset types skip this year test.
                If sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text = "Listed Securities/Units" And strAY >= "2007" Then
                    ShowMessage("Exemption u/s 54ED has been omitted from AY 2007-08")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' The earlier date is the default, and the return due date stays selectable.
                Sec54Values = New String() {"6 months after the date of Transfer/Sale", "due date of furnishing the return"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "115F"
                ' A foreign exchange asset must match this exact text before the gain-type check
                ' below is reached.
                If sprCapitalGain_Sheet1.Cells(0, intAssetNo).Text <> "Foreign Exchange Assets" Then
                    ShowMessage("Exemption u/s 115F is available only on sale or transfer of Foreign Exchange Asset")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                If Trim(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 115F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                Sec54Values = New String() {"6 months after the date of Transfer/Sale"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "11(1A)"
                If strAssesseeStatus = "AOP(Trust)" = False Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    ShowMessage("Exemption u/s 11(1A) is available only for AOP Trust")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                If Trim(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 11(1A) is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                Sec54Values = New String() {"6 months after the date of Transfer/Sale"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case Else
                ' Any section not listed above, including an empty cell, gets only the return due
                ' date, with no checks and no prompts.
                Sec54Values = New String() {"due date of furnishing the return"}
                sec54.Items = Sec54Values
                sec54.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = sec54
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"
        End Select
    End Sub

    ''' <summary>
    ''' Returns 0 when the date falls in none of the bands, because iInstalmentNo keeps the Integer
    ''' default.
    ''' </summary>
    Function GetInstallmentNoOfDate(ByVal dtDateOfDeduction As Date) As Integer
        'This function will give Quarterly Instalment Number for the given date. Upto 15-JUNE is 1st instalment. Upto 15-SEP is 2nd. Upto 15 Dec is 3rd instalment, Upto 15 march is 4th and upto 31st march is 5th Instalment.
        Dim sYear, sNextYear As String
        Dim iInstalmentNo As Integer
        ' Val reads the leading digits of strAY and stops at the dash. For "2019-20" this gives
        ' sYear = "2018" and sNextYear = "2019", so the bands run from 01/04/2018 to 31/03/2019.
        sYear = Val(strAY) - 1
        sNextYear = Strings.Left(strAY, 4)
        ' Each bound is built as "dd/MM/yyyy" text and parsed back with DateValue, so the
        ' comparison works on whole days. For example, 15/06/2018 falls in band 1, and 16/06/2018
        ' starts band 2.
        If DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("01/04/" & sYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/06/" & sYear), "dd/MM/yyyy")) Then
            iInstalmentNo = 1
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/06/" & sYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/09/" & sYear), "dd/MM/yyyy")) Then
            iInstalmentNo = 2
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/09/" & sYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/12/" & sYear), "dd/MM/yyyy")) Then
            iInstalmentNo = 3
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("15/12/" & sYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/03/" & sNextYear), "dd/MM/yyyy")) Then
            iInstalmentNo = 4
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/03/" & sNextYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("31/03/" & sNextYear), "dd/MM/yyyy")) Then
            ' The final band covers 16 to 31 March of the later year. For "2019-20", 20/03/2019
            ' gives 5 and 01/04/2019 gives 0.
            iInstalmentNo = 5
        End If
        Return iInstalmentNo
    End Function

End Class
