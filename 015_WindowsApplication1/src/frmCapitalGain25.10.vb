' Checks the exemption section a user enters in the investment grid against the selected capital
' gain asset and the assessee's status. It then fills the time-limit cell of that investment row
' with the choices the section allows. It also maps a date to a numbered installment band inside
' the previous year derived from the assessment year. CheckAllowableExemption reads intAssetNo,
' strAssesseeStatus and strAY, which must be set before it runs, and it writes only to the
' investment row passed in. GetInstallmentNoOfDate depends only on strAY and its argument.
Imports FarPoint.Win.Spread
Imports System.Math
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with the grid position of an edited investment cell; Col must point at the cell
    ''' holding the section code, since the Select reads that cell. A rejection shows a message,
    ''' blanks the whole investment row and exits before column 3 is given a list.
    ''' </summary>
    Private Sub CheckAllowableExemption(ByVal Col As Long, ByVal Row As Long)
        ' One combo cell type is built up front and reused by whichever branch sets column 3:
        ' editable, single-character search, four items visible when dropped.
        Dim cmb As New ComboBoxCellType()
        cmb.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cmb.Editable = True
        cmb.MaxDrop = 4
        Dim list() As String
        Dim blnLand As Boolean = False
        ' The asset type in column 0 of the selected capital gain row is matched
        ' case-insensitively against seven immovable-property labels; blnLand feeds the 54, 54F
        ' and 54EC checks.
        If UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "AGRICULTURAL LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "PLOT" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "RESIDENTIAL PROPERTY" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "BUILDING" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SHOP" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SLUMP SALE" Then
            blnLand = True

        End If
        ' The section code is matched exactly as typed, so "54f" or " 54F" falls to Case Else and
        ' gets only the due-date option.
        Select Case sprInvestment_Sheet1.Cells(Row, Col).Text


            ' For 54 a non-property asset only raises a message; the row is not cleared and column
            ' 3 is not given a list.
            Case "54"
                If blnLand = False Then
                    ShowMessage("Exemption u/s 54 is available only on investment of LTCG and immovable Property.")
                End If

            Case "54F"
                ' Passes when the asset is property or column 26 holds "LTCG"; for example, a
                ' short-term share sale is rejected here, before the status check runs.
                If blnLand = False And Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" Then
                    ShowMessage("Exemption u/s 54 & 54F is allowable only to Individual and HUF")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf blnLand = False Then
                    If MsgBox("1.Only one Residential House can be purchased or constructed within the specified time limit." & vbNewLine & _
                            "2. The Residential House should be situated in India.?", vbQuestion + vbYesNo + vbDefaultButton2) _
                    = vbNo Then
                        ShowMessage("Exemption u/s 54F can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If
                ' The first of the four time limits becomes the default text of column 3.
                list = New String() {"1 year before the date of Transfer/Sale", "2 years after the date of Sale/ Transfer", "3 years from the date of Sale/ Tansfer", "due date of furnishing the return"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"

            Case "54EC"
                ' A "Depreciable Asset" skips the LTCG test here.
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Depreciable Asset" Then
                    ShowMessage("Exemption u/s 54EC is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf strAY >= "2019-20" And blnLand = False Then
                    ShowMessage("With effect from AY 2019-20, exemption u/s 54EC will be available only on transfer of LTCG asset, being land or building or both.")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)

                End If
                ' Column 0 of the investment row names the investment type; the Capital Gain
                ' Account Scheme is refused only in this section's branch.
                If sprInvestment_Sheet1.Cells(Row, 0).Text = "Capital Gain Account Scheme" Then
                    ShowMessage("Capital Gain Account Scheme not applicable for this section")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If

                list = New String() {"6 months after the date of Transfer/Sale"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "54B"
                ' Exact, case-sensitive comparison, unlike the UCase test used for blnLand.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Agricultural Land" Then
                    ShowMessage("Exemption u/s 54B is available only on transfer of Agricaltural Land")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf MsgBox("Whether the Land was used for Agricultural Purposes for a period of 2 years preceding the date of transfer?", vbQuestion + vbYesNo) = vbNo Then
                    ShowMessage("Exemption u/s 54B can not be availed")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                list = New String() {"due date of furnishing the return"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"

            ' 54G, 54GA and 54D share one branch; the confirmation prompt and three-year limit
            ' apply to every asset label other than "Industrial Undertaking Compulsary Acquired",
            ' which instead gets a two-option list.
            Case "54G", "54GA", "54D"
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Industrial Undertaking Compulsary Acquired" Then
                    If MsgBox("Whether compulsorily acquired property was used for the business of an Industrial Undertaking during 2 years preceding the date of compulsary acquisition ?", vbQuestion + vbYesNo) = vbNo Then
                        ShowMessage("Exemption u/s 54D can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                    list = New String() {"3 year from the date of compulsary acquisition"}
                    cmb.Items = list
                    cmb.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "3 year from the date of compulsary acquisition"
                Else
                    list = New String() {"1 year before the date of Transfer/Sale", "due date of furnishing the return"}
                    cmb.Items = list
                    cmb.ListWidth = 0
                    sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
                End If

            Case "54ED"
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54ED is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "Listed Securities/Units" And strAY >= "2007" Then
                    ShowMessage("Exemption u/s 54ED has been omitted from AY 2007-08")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                list = New String() {"6 months after the date of Transfer/Sale", "due date of furnishing the return"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case "115F"
                ' The asset label must match exactly before the LTCG tag is checked.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Foreign Exchange Assets" Then
                    ShowMessage("Exemption u/s 115F is available only on sale or transfer of Foreign Exchange Asset")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub

                ElseIf Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 115F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                list = New String() {"6 months after the date of Transfer/Sale"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case "11(1A)"
                ' Only the status "AOP(Trust)" gets past this test.
                If strAssesseeStatus <> "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    ShowMessage("Exemption u/s 11(1A) is available only for AOP Trust")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 11(1A) is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                list = New String() {"6 months after the date of Transfer/Sale"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            Case Else
                ' Sections not listed above get the return due date as their only time limit.
                list = New String() {"due date of furnishing the return"}
                cmb.Items = list
                cmb.ListWidth = 0
                sprInvestment_Sheet1.Cells(Row, 3).CellType = cmb
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"
        End Select
    End Sub

    ''' <summary>
    ''' Maps a date into numbered bands of the previous year derived from strAY, returning 0 when
    ''' the date lies outside 1 April to 31 March.
    ''' </summary>
    Public Function GetInstallmentNoOfDate(ByVal dtDateOfDeduction As Date) As Integer
        '***\\If dtDateOfDeduction falls in installment no.1 then function returns 1.
        '         If dtDateOfDeduction falls in installment no.2 then function returns 2.
        '         If dtDateOfDeduction falls in installment no.3 then function returns 3.
        '         If dtDateOfDeduction falls in installment no.4 then function returns 4.
        Dim iInstNo As Integer = 0
        Dim strStartYear As String
        Dim strEndYear As String
        ' Val reads the leading digits of strAY, so "2019-20" gives 2019; the bands then run from
        ' April 2018 (strStartYear "2018") to March 2019 (strEndYear "2019").
        strStartYear = CStr(Val(strAY) - 1)
        strEndYear = Microsoft.VisualBasic.Left(strAY, 4)

        ' Formatting and re-reading through DateValue drops any time of day, so a date stamped
        ' 23:59 on 15/06 still falls in band 1. CDate reads the day-first literals using the
        ' current culture settings.
        If DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("01/04/" & strStartYear), "dd/MM/yyyy")) And _
            DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/06/" & strStartYear), "dd/MM/yyyy")) Then
            ' Example with strAY "2019-20": 10/08/2018 fails this band (1/4 to 15/6) and lands in
            ' band 2 (16/6 to 15/9).
            iInstNo = 1
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/06/" & strStartYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/09/" & strStartYear), "dd/MM/yyyy")) Then
            iInstNo = 2
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/09/" & strStartYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/12/" & strStartYear), "dd/MM/yyyy")) Then
            iInstNo = 3
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("15/12/" & strStartYear), "dd/MM/yyyy")) And _
                DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/03/" & strEndYear), "dd/MM/yyyy")) Then
            iInstNo = 4
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/03/" & strEndYear), "dd/MM/yyyy")) And _
            DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("31/03/" & strEndYear), "dd/MM/yyyy")) Then
            ' 16 to 31 March of the end year form a fifth band.
            iInstNo = 5
        End If
        ' 0 marks a date outside the year, e.g. 01/04/2019 for strAY "2019-20".
        Return iInstNo
    End Function
End Class
