' Checks a tax exemption section entered in the investment grid against the asset selected in the
' capital gain grid. It also maps a deduction date onto a numbered window of the year before the
' assessment year. CheckAllowableExemption reads the asset description and gain type from the
' capital gain row indexed by the shared intAssetNo field, and the assessee status and assessment
' year held on BriteRexMain. A rejected section clears that investment row. An accepted one turns
' column 3 of the row into a combo box of time-limit choices with a default already selected.
' GetInstallmentNoOfDate derives all of its year boundaries from BriteRexMain.strAY.
Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Col and Row locate the cell holding the section code, but the combo box always goes into
    ''' column 3 of the same Row, whatever Col is. Checks use the asset text in column 0 and the
    ''' gain type in column 26 of capital gain row intAssetNo. Most rejections show a message, clear
    ''' the data of every column in that one row through ClearRange(Row, 0, 1, ColumnCount, True),
    ''' and exit, so no later step runs on a rejected row.
    ''' </summary>
    Private Sub CheckAllowableExemption(ByVal Col As Long, ByVal Row As Long)
        Dim ctCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CmbItems() As String
        Dim bytLandOrBldg As Boolean

        ' Typing matches list items in any case. Editable lets the user enter text that is not in
        ' the list. MaxDrop shows up to four rows, which is enough for the longest list, the four
        ' 54F periods.
        ctCombo.AutoSearch = FarPoint.Win.AutoSearch.MultiNoCase
        ctCombo.Editable = True
        ctCombo.MaxDrop = 4
        ' The flag starts False, so any description outside the seven listed ones, including an
        ' empty cell, counts as not land or building. The upper-cased comparison makes these
        ' matches case-insensitive, unlike the exact-text checks further down.
        bytLandOrBldg = False
        'bytLandOrBldg is true when the asset is land, building, shop or a slump sale
        If UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "AGRICULTURAL LAND" Or _
            UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "LAND" Or _
            UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "PLOT" Or _
            UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "RESIDENTIAL PROPERTY" Or _
            UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "BUILDING" Or _
            UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SHOP" Or _
             UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SLUMP SALE" _
           Then
            bytLandOrBldg = True
        End If

        ' The section code is matched as exact text, so "54f" or a code with a trailing space
        ' falls to Case Else and gets only the return-due-date option, with no validation.
        Select Case sprInvestment_Sheet1.Cells(Row, Col).Text
            Case "54"
                ' For 54, a non-property asset only triggers the message; this branch neither
                ' clears the row nor sets up the column 3 combo.
                If bytLandOrBldg = False Then BriteRexMain.ShowMessage("Exemption u/s 54 is available only on investment of LTCG and immovable Property.")
            Case "54F"
                ' Rejection here needs both conditions: an asset that is not property and a gain
                ' that is not LTCG. A land or building asset, or any LTCG asset, goes on to the
                ' Else branch, so the Individual/HUF rule is applied only to those.
                If bytLandOrBldg = False And (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG") Then
                    BriteRexMain.ShowMessage("Exemption u/s 54F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                Else
                    If BriteRexMain.strAssesseeStatus <> "Individual" And BriteRexMain.strAssesseeStatus <> "HUF" Then
                        BriteRexMain.ShowMessage("Exemption u/s 54 & 54F is allowable only to Individual and HUF")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If
                ' Only non-property assets reach this confirmation. vbDefaultButton2 makes No the
                ' default, so pressing Enter rejects the section and clears the row.
                If bytLandOrBldg = False Then
                    If MsgBox("1.Only one Residential House can be purchased or constructed within the specified time limit." & Chr(13) & Chr(10) & _
                    "2. The Residential House should be situated in India.?", vbQuestion + vbYesNo + vbDefaultButton2) = MsgBoxResult.No Then
                        BriteRexMain.ShowMessage("Exemption u/s 54F can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If

                ' ReDim CmbItems(3) gives indices 0 to 3, which is four choices; the first is
                ' written as the cell's initial text.
                ReDim CmbItems(3)
                CmbItems(0) = "1 year before the date of Transfer/Sale"
                CmbItems(1) = "2 years after the date of Sale/ Transfer"
                CmbItems(2) = "3 years from the date of Sale/ Tansfer"
                CmbItems(3) = "due date of furnishing the return"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0

                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
            Case "54EC"
                'If assets is LTCG or Depreciable property (Plant/Machineries..).
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Depreciable Asset" Then
                    BriteRexMain.ShowMessage("Exemption u/s 54EC is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' strAY is compared as text, which orders same-format years correctly. "2018-19"
                ' is below "2019-20" because "8" < "9" at the fourth character, while "2020-21" is
                ' above. Unlike the other rejections, execution continues after clearing, so the
                ' next check and the combo setup still run on the now-empty row.
                If BriteRexMain.strAY >= "2019-20" And bytLandOrBldg = False Then
                    BriteRexMain.ShowMessage("With effect from AY 2019-20, exemption u/s 54EC will be available only on transfer of LTCG asset, being land or building or both.")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                End If
                ' Column 0 of the investment row holds the investment type. This check runs after
                ' the gain-type and year checks, so an asset failing those is reported for them
                ' first.
                If sprInvestment_Sheet1.Cells(Row, 0).Text = "Capital Gain Account Scheme" Then
                    BriteRexMain.ShowMessage("Capital Gain Account Scheme not applicable for this section")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ReDim CmbItems(0)
                CmbItems(0) = "6 months after the date of Transfer/Sale"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "54B"
                ' Exact, case-sensitive text is required here. "AGRICULTURAL LAND" in column 0
                ' would set the flag above but fail this test.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Agricultural Land" Then
                    BriteRexMain.ShowMessage("Exemption u/s 54B is available only on transfer of Agricaltural Land")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                Else
                    ' No vbDefaultButton2 is passed, so Yes stays the default and Enter accepts.
                    If MsgBox("Whether the Land was used for Agricultural Purposes for a period of 2 years preceding the date of transfer?", vbQuestion + vbYesNo) = vbNo Then
                        BriteRexMain.ShowMessage("Exemption u/s 54B can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If
                ReDim CmbItems(0)
                CmbItems(0) = "due date of furnishing the return"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"
            Case "54G", "54GA", "54D"
                ' The three sections share one branch. Any asset text other than the exact string
                ' tested gets a confirmation prompt and a single three-year option. Only that
                ' exact asset text skips the prompt and gets two choices, defaulting to the
                ' one-year-before option.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Industrial Undertaking Compulsary Acquired" Then
                    If MsgBox("Whether compulsorily acquired property was used for the business of an Industrial Undertaking during 2 years preceding the date of compulsary acquisition ?", vbQuestion + vbYesNo) = vbNo Then
                        BriteRexMain.ShowMessage("Exemption u/s 54D can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                    ReDim CmbItems(0)
                    CmbItems(0) = "3 year from the date of compulsary acquisition"
                    ctCombo.Items = CmbItems
                    ctCombo.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "3 year from the date of compulsary acquisition"
                Else
                    ReDim CmbItems(1)
                    CmbItems(0) = "1 year before the date of Transfer/Sale"
                    CmbItems(1) = "due date of furnishing the return"
                    ctCombo.Items = CmbItems
                    ctCombo.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
                End If
            Case "54ED"
                If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG") Then
                    BriteRexMain.ShowMessage("Exemption u/s 54ED is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' Both parts must hold: the asset must be "Listed Securities/Units" and strAY must
                ' be at or above "2007" as text. "2007-08" qualifies because it begins with "2007"
                ' and is longer. "2006-07" does not, since "6" < "7" at the fourth character.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "Listed Securities/Units" And BriteRexMain.strAY >= "2007" Then
                    BriteRexMain.ShowMessage("Exemption u/s 54ED has been omitted from AY 2007-08")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ReDim CmbItems(1)
                CmbItems(0) = "6 months after the date of Transfer/Sale"
                CmbItems(1) = "due date of furnishing the return"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "115F"
                'If assets is not foreign exchange assets then MsgBox
                If (sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Foreign Exchange Assets") Then
                    BriteRexMain.ShowMessage("Exemption u/s 115F is available only on sale or transfer of Foreign Exchange Asset")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                'Is assets is not LTCG then Msgbox.
                If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG") Then
                    BriteRexMain.ShowMessage("Exemption u/s 115F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ReDim CmbItems(0)
                CmbItems(0) = "6 months after the date of Transfer/Sale"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "11(1A)"
                'Allow in case of AOP Trust Only
                If (BriteRexMain.strAssesseeStatus <> "AOP(Trust)") Or BriteRexMain.strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    BriteRexMain.ShowMessage("Exemption u/s 11(1A) is available only for AOP Trust")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                'Is assets is not LTCG then Msgbox.
                If (Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG") Then
                    BriteRexMain.ShowMessage("Exemption u/s 11(1A) is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ReDim CmbItems(0)
                CmbItems(0) = "6 months after the date of Transfer/Sale"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case Else
                ' Sections with no rule above, including an empty cell, get only the
                ' return-due-date option and no validation.
                ReDim CmbItems(0)
                CmbItems(0) = "due date of furnishing the return"
                ctCombo.Items = CmbItems
                ctCombo.ListWidth = 0

                sprInvestment_Sheet1.Cells(Row, 3).CellType = ctCombo
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"
        End Select

    End Sub

    ''' <summary>
    ''' Returns 1 to 5 according to which of five date windows holds the given date, or 0 when it
    ''' lies in none of them. The windows run from 1 April of the year before the assessment year to
    ''' 31 March of the next year. For example, with strAY "2019-20", 10/01/2019 falls in 15/12/2018
    ''' to 15/03/2019 and gives 4, while 01/04/2019 gives 0.
    ''' </summary>
    Public Function GetInstallmentNoOfDate(ByVal dtDateOfDeduction As Date) As Integer

        Dim intDateOfInstallment As Integer
        Dim strPrevYear As String
        Dim strAYPrevYear As String

        ' Val reads the leading digits and stops at the hyphen, so "2019-20" yields 2019 and
        ' strPrevYear becomes "2018". Left takes the same four characters, giving "2019" as the
        ' year in which the March windows fall.
        strPrevYear = Val(BriteRexMain.strAY) - 1
        strAYPrevYear = Microsoft.VisualBasic.Left(BriteRexMain.strAY, 4)


        ' 0 is kept for any date outside all five windows, so a caller can tell an unmatched date
        ' from window 1.
        intDateOfInstallment = 0

        ' Each side is formatted to day/month/year text and read back with DateValue, which drops
        ' any time of day, so a deduction on the afternoon of 15/06 still counts as on or before
        ' 15/06. The literals are built in day/month/year order, so CDate and DateValue must read
        ' them under a culture that uses that order.
        If DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("01/04/" & strPrevYear), "dd/MM/yyyy")) And _
            DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/06/" & strPrevYear), "dd/MM/yyyy")) Then
            intDateOfInstallment = 1
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/06/" & strPrevYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/09/" & strPrevYear), "dd/MM/yyyy")) Then
            intDateOfInstallment = 2
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/09/" & strPrevYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/12/" & strPrevYear), "dd/MM/yyyy")) Then
            intDateOfInstallment = 3
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("15/12/" & strPrevYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/03/" & strAYPrevYear), "dd/MM/yyyy")) Then
            ' The fourth window starts on 15/12, the same day the third ends. Because the ElseIf
            ' chain stops at the first match, 15/12 itself returns 3.
            intDateOfInstallment = 4
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/03/" & strAYPrevYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("31/03/" & strAYPrevYear), "dd/MM/yyyy")) Then
            ' The last window covers 16 to 31 March of the ending year. A date after 31 March, or
            ' before 1 April of the earlier year, leaves the result at 0.
            intDateOfInstallment = 5
        End If

        GetInstallmentNoOfDate = intDateOfInstallment

    End Function


End Class
