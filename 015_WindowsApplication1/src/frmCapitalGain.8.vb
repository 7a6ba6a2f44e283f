' Checks an exemption section picked in the investment grid against the asset selected in the
' capital gain grid and the assessee status, then sets the allowed time limits for that investment
' row; it also maps a date to an installment number. CheckAllowableExemption reads the asset type
' (column 0) and gain type (column 26) from row intAssetNo, plus the form-level strAssesseeStatus
' and strAY, so these must hold current values before it runs. When a rule fails it shows a
' message, clears the investment row and returns before the time-limit cell is touched. When the
' rules pass, column 3 gets a combo of permitted time limits with the first one preselected.
' GetInstallmentNoOfDate uses only strAY and its argument.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Data.OleDb

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Col and Row locate the section code cell in the investment grid, but the asset tested
    ''' against it is always row intAssetNo of the capital gain grid, not Row.
    ''' </summary>
    Private Sub CheckAllowableExemption(ByVal Col As Long, ByVal Row As Long)
        ' A fresh combo cell type is built on each call so every investment row carries its own
        ' item list; single-character auto search jumps to the first item starting with the typed
        ' letter, and MaxDrop limits the open list to four visible items.
        Dim cboInvestmentType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboInvestmentType.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cboInvestmentType.Editable = True
        cboInvestmentType.MaxDrop = 4
        Dim TimeLimit() As String
        ' True for any of seven asset types, compared case-insensitively through UCase; for
        ' example "Residential Property" gives True and "Listed Securities/Units" gives False.
        Dim IsHouseConstruction As Boolean = False
        If UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "AGRICULTURAL LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "PLOT" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "RESIDENTIAL PROPERTY" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "BUILDING" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SHOP" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SLUMP SALE" Then
            IsHouseConstruction = True
        End If

        ' The section code is matched as exact text; any code not listed falls to Case Else.
        Select Case CStr(sprInvestment_Sheet1.Cells(Row, Col).Text)
            Case "54"
                ' Only a message is shown for 54: the row is not cleared and column 3 gets no
                ' time-limit combo, so it keeps whatever it held.
                If Not IsHouseConstruction Then ShowMessage("Exemption u/s 54 is available only on investment of LTCG and immovable Property.")


            Case "54F"
                ' Rejects only when the asset is outside the property list and the gain type is
                ' also not "LTCG"; Trim allows stray spaces around the gain type.
                If Not IsHouseConstruction And Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54F is available only on investment of LTCG")
                    ' ClearRange covers one row from column 0 across every column; the final True
                    ' clears data only, leaving cell types and formatting in place.
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If

                ' Status is compared as exact, case-sensitive text.
                If strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" Then
                    ShowMessage("Exemption u/s 54 & 54F is allowable only to Individual and HUF")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If

                ' Property assets skip this confirmation; DefaultButton2 makes No the default, so
                ' pressing Enter declines the exemption.
                If Not IsHouseConstruction Then
                    If MsgBox("1.Only one Residential House can be purchased or constructed within the specified time limit." & vbNewLine & "2. The Residential House should be situated in India.?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                        ShowMessage("Exemption u/s 54F can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If
                ' Four time limits are offered and the first is preselected below.
                TimeLimit = {"1 year before the date of Transfer/Sale", "2 years after the date of Sale/ Transfer", "3 years from the date of Sale/ Tansfer", "due date of furnishing the return"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"

            Case "54EC"
                ' Passes when the gain is LTCG or when the asset text is exactly "Depreciable
                ' Asset".
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Depreciable Asset" Then
                    ShowMessage("Exemption u/s 54EC is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' strAY is compared as text; "2020-21" >= "2019-20" is True and "2018-19" is False
                ' because the leading digits decide.
                If strAY >= "2019-20" And Not IsHouseConstruction Then
                    ShowMessage("With effect from AY 2019-20, exemption u/s 54EC will be available only on transfer of LTCG asset, being land or building or both.")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' Column 0 of the same investment row holds the investment type, checked here
                ' against this section.
                If sprInvestment_Sheet1.Cells(Row, 0).Text = "Capital Gain Account Scheme" Then
                    ShowMessage("Capital Gain Account Scheme not applicable for this section")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                TimeLimit = {"6 months after the date of Transfer/Sale"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case "54B"
                ' An exact, case-sensitive match, unlike the UCase tests used for
                ' IsHouseConstruction.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Agricultural Land" Then
                    ShowMessage("Exemption u/s 54B is available only on transfer of Agricaltural Land")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If

                If MsgBox("Whether the Land was used for Agricultural Purposes for a period of 2 years preceding the date of transfer?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    ShowMessage("Exemption u/s 54B can not be availed")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                TimeLimit = {"due date of furnishing the return"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"

            Case "54G", "54GA", "54D"
                ' For this asset the two time limits are set without any question; every other
                ' asset must pass the two-year usage question and then gets the single three-year
                ' limit.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "Industrial Undertaking Compulsary Acquired" Then
                    TimeLimit = {"1 year before the date of Transfer/Sale", "due date of furnishing the return"}
                    cboInvestmentType.Items = TimeLimit
                    cboInvestmentType.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
                Else
                    If MsgBox("Whether compulsorily acquired property was used for the business of an Industrial Undertaking during 2 years preceding the date of compulsary acquisition ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        ShowMessage("Exemption u/s 54D can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                    TimeLimit = {"3 year from the date of compulsary acquisition"}
                    cboInvestmentType.Items = TimeLimit
                    cboInvestmentType.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "3 year from the date of compulsary acquisition"
                End If

            ' 54ED checks the gain type first, then the assessment year for listed securities
            ' only.
            Case "54ED"
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54ED is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' Text comparison: "2007-08" >= "2007" is True because it extends the same prefix,
                ' while "2006-07" is False; other asset types pass regardless of year.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "Listed Securities/Units" And strAY >= "2007" Then
                    ShowMessage("Exemption u/s 54ED has been omitted from AY 2007-08")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                TimeLimit = {"6 months after the date of Transfer/Sale", "due date of furnishing the return"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case "115F"
                ' The asset text must be exactly "Foreign Exchange Assets" before the gain type is
                ' checked.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Foreign Exchange Assets" Then
                    ShowMessage("Exemption u/s 115F is available only on sale or transfer of Foreign Exchange Asset")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 115F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                TimeLimit = {"6 months after the date of Transfer/Sale"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case "11(1A)"
                If strAssesseeStatus <> "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    ShowMessage("Exemption u/s 11(1A) is available only for AOP Trust")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' The LTCG check runs only after the status test has passed.
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 11(1A) is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                TimeLimit = {"6 months after the date of Transfer/Sale"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case Else
                ' Any other section code gets only the due-date time limit, with no eligibility
                ' checks.
                TimeLimit = {"due date of furnishing the return"}
                cboInvestmentType.Items = TimeLimit
                cboInvestmentType.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cboInvestmentType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"

        End Select
    End Sub

    ''' <summary>
    ''' Returns 1 to 5 by the window the date falls in: 1 Apr–15 Jun, 16 Jun–15 Sep and 16 Sep–15
    ''' Dec of the previous year, then 15 Dec–15 Mar and 16 Mar–31 Mar of the assessment year's
    ''' first year; otherwise 0. Branches are tried in order, so 15 Dec yields 3.
    ''' </summary>
    Function GetInstallmentNoOfDate(ByVal dtDateOfDeduction As Date) As Integer
        Dim intInstallmentNo As Integer = 0

        ' Val reads the leading digits of strAY, so "2020-21" gives 2020 and this becomes "2019",
        ' while strCurAY takes the first four characters, "2020"; the windows then run from 1 Apr
        ' 2019 to 31 Mar 2020.
        Dim strPreviousFinYear As String = Val(strAY) - 1
        Dim strCurAY As String = Microsoft.VisualBasic.Left(strAY, 4)
        ' Formatting to dd/MM/yyyy and reading back with DateValue drops the time of day, so a
        ' deduction at 17:00 on 15 Jun still counts as 15 Jun; the bounds come from CDate parsing
        ' day-first strings under the current culture.
        If DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("01/04/" & strPreviousFinYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/06/" & strPreviousFinYear), "dd/MM/yyyy")) Then
            intInstallmentNo = 1
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/06/" & strPreviousFinYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/09/" & strPreviousFinYear), "dd/MM/yyyy")) Then
            intInstallmentNo = 2
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/09/" & strPreviousFinYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/12/" & strPreviousFinYear), "dd/MM/yyyy")) Then
            intInstallmentNo = 3
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("15/12/" & strPreviousFinYear), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/03/" & strCurAY), "dd/MM/yyyy")) Then
            intInstallmentNo = 4
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/03/" & strCurAY), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("31/03/" & strCurAY), "dd/MM/yyyy")) Then
            intInstallmentNo = 5
        End If

        ' For example, 10 Sep 2019 with strAY "2020-21" returns 2, and 5 Apr 2020 matches no
        ' window and returns 0.
        GetInstallmentNoOfDate = intInstallmentNo
    End Function

End Class
