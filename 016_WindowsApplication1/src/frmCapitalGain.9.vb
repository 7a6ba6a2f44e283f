' Checks the tax-exemption section a user enters on a row of the investment grid against the
' capital-gain asset currently selected, and works out which installment window a deduction date
' falls in. CheckAllowableExemption reads the asset row chosen by the form field intAssetNo on
' sprCapitalGain_Sheet1, the section code on sprInvestment_Sheet1, and the form fields strAY and
' strAssesseeStatus, so all of these must be set before it runs. A rejected section is reported
' through ShowMessage and the whole investment row is wiped. An accepted section turns column 3 of
' that row into a dropdown of time limits with a default chosen. GetInstallmentNoOfDate maps a
' date to installment 1 to 5 of the year before the assessment year in strAY, or to 0 when the
' date lies outside that year.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Col only locates the cell that holds the section code, while the time-limit dropdown always
    ''' goes into column 3 of the same Row. Each call builds a new combo cell type, so the list from
    ''' an earlier section never carries over.
    ''' </summary>
    Private Sub CheckAllowableExemption(ByVal Col As Long, ByVal Row As Long)
        Dim cboType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cboType.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cboType.Editable = True

        ' Four visible entries fit the longest list below, the one for 54F, without scrolling.
        cboType.MaxDrop = 4
        Dim itemList() As String
        ' UCase makes this test ignore case, so any of the six land or building types sets the
        ' flag, e.g. "plot" or "Shop".
        Dim bolResidential As Boolean = False

        If UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "AGRICULTURAL LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "LAND" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "PLOT" _
            Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "RESIDENTIAL PROPERTY" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "BUILDING" Or UCase(sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text) = "SHOP" Then
            bolResidential = True
        End If


        ' Section codes are compared as exact strings, so "54f" or " 54F" falls through to Case
        ' Else and gets only the return due date.
        Select Case sprInvestment_Sheet1.Cells(Row, Col).Text
            Case "54"
                ' Here the mismatch is only reported: the row is not cleared and column 3 is not
                ' changed.
                If bolResidential = False Then
                    ShowMessage("Exemption u/s 54 is available only on investment of LTCG and immovable Property.")
                End If
            Case "54F"
                ' Both conditions must hold for a rejection, so a land or building asset passes
                ' this first test even when column 26 is not "LTCG".
                If bolResidential = False And Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 54F is available only on investment of LTCG")
                    ' Clears one row, from column 0 across every column, with data only (last
                    ' argument True), so cell types such as an earlier dropdown in column 3 stay
                    ' and only the values go. Exit Sub then skips building a new list.
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf strAssesseeStatus <> "Individual" And strAssesseeStatus <> "HUF" Then
                    ShowMessage("Exemption u/s 54 & 54F is allowable only to Individual and HUF")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                Else
                    If bolResidential = False Then
                        ' This question is asked only for assets that are not land or buildings.
                        ' vbDefaultButton2 makes No the default, so pressing Enter rejects the
                        ' section and clears the row.
                        If MsgBox("1.Only one Residential House can be purchased or constructed within the specified time limit." & vbCrLf & "2. The Residential House should be situated in India.?", vbYesNo + vbQuestion + vbDefaultButton2) = vbNo Then
                            ShowMessage("Exemption u/s 54F can not be availed")
                            sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                            Exit Sub
                        End If
                    End If
                End If
                ' The default is the first of the four time limits, and the user may pick another
                ' one from the list.
                itemList = {"1 year before the date of Transfer/Sale", "2 years after the date of Sale/ Transfer", "3 years from the date of Sale/ Tansfer", "due date of furnishing the return"}

                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "1 year before the date of Transfer/Sale"
            Case "54EC"
                ' A "Depreciable Asset" row passes this test even without "LTCG" in column 26.
                If Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" And sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Depreciable Asset" Then
                    ShowMessage("Exemption u/s 54EC is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf strAY >= "2019-20" And bolResidential = False Then
                    ShowMessage("With effect from AY 2019-20, exemption u/s 54EC will be available only on transfer of LTCG asset, being land or building or both.")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                ' Column 0 of the investment row holds the kind of investment. This check comes
                ' after the asset checks, so their messages take priority when both fail.
                If sprInvestment_Sheet1.Cells(Row, 0).Text = "Capital Gain Account Scheme" Then
                    ShowMessage("Capital Gain Account Scheme not applicable for this section")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If

                itemList = {"6 months after the date of Transfer/Sale"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "54B"
                ' The asset name must match this text exactly. A Yes to the question below is also
                ' required before the single due-date option is set.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Agricultural Land" Then
                    ShowMessage("Exemption u/s 54B is available only on transfer of Agricaltural Land")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                Else
                    ' A No answer rejects the section; with no default flag given, Yes is the
                    ' default button here.
                    If MsgBox("Whether the Land was used for Agricultural Purposes for a period of 2 years preceding the date of transfer?", vbYesNo + vbQuestion) = vbNo Then
                        ShowMessage("Exemption u/s 54B can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                End If

                itemList = {"due date of furnishing the return"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"

            Case "54G", "54GA", "54D"
                ' The question is asked only when the asset name differs from this exact text, and
                ' a Yes answer yields the single three-year option. A matching asset skips the
                ' question and gets two options, with the first as default. The message names 54D
                ' for all three sections.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Industrial Undertaking Compulsary Acquired" Then
                    If MsgBox("Whether compulsorily acquired property was used for the business of an Industrial Undertaking during 2 years preceding the date of compulsary acquisition ?", vbYesNo + vbQuestion) = vbNo Then
                        ShowMessage("Exemption u/s 54D can not be availed")
                        sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                        Exit Sub
                    End If
                    itemList = {"3 year from the date of compulsary acquisition"}
                    cboType.Items = itemList
                    cboType.ListWidth = 0
                    Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                    sprInvestment_Sheet1.Cells(Row, 3).Text = "3 year from the date of compulsary acquisition"
                Else
                    itemList = {"1 year before the date of Transfer/Sale", "due date of furnishing the return"}
                    cboType.Items = itemList
                    cboType.ListWidth = 0
                    Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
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
                itemList = {"6 months after the date of Transfer/Sale", "due date of furnishing the return"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "115F"
                ' The asset type is checked before the LTCG term, so a non-foreign asset gets the
                ' asset message even when it is also not long-term.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text <> "Foreign Exchange Assets" Then
                    ShowMessage("Exemption u/s 115F is available only on sale or transfer of Foreign Exchange Asset")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 115F is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                itemList = {"6 months after the date of Transfer/Sale"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"
            Case "11(1A)"
                ' Only a status of exactly "AOP(Trust)" passes this test; "Trust/Institution Regd
                ' u/s 12A", like any other text, is rejected. After that, column 26 must be
                ' "LTCG".
                If strAssesseeStatus <> "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Then
                    ShowMessage("Exemption u/s 11(1A) is available only for AOP Trust")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                ElseIf Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text) <> "LTCG" Then
                    ShowMessage("Exemption u/s 11(1A) is available only on investment of LTCG")
                    sprInvestment_Sheet1.ClearRange(Row, 0, 1, sprInvestment_Sheet1.ColumnCount, True)
                    Exit Sub
                End If
                itemList = {"6 months after the date of Transfer/Sale"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "6 months after the date of Transfer/Sale"

            ' Any other code, including an empty cell, gets only the return due date, with no
            ' validation.
            Case Else
                itemList = {"due date of furnishing the return"}
                cboType.Items = itemList
                cboType.ListWidth = 0
                Me.sprInvestment_Sheet1.Cells(Row, 3).CellType = cboType
                sprInvestment_Sheet1.Cells(Row, 3).Text = "due date of furnishing the return"
        End Select
    End Sub
    ''' <summary>
    ''' Returns 1 to 5 according to which window the date falls in, from 1 April to 31 March of the
    ''' year before the assessment year; any date outside that range gives 0.
    ''' </summary>
    Public Function GetInstallmentNoOfDate(ByVal dtDateOfDeduction As DateTime) As Integer
        Dim numInstallmentNo As Integer = 0
        Dim strYear1 As String
        Dim strYear2 As String
        ' Val reads the leading number of strAY, e.g. "2019-20" gives 2019, so strYear1 becomes
        ' "2018". strAY must begin with a four-digit year, or the CDate calls below fail.
        strYear1 = Val(strAY) - 1
        ' With "2019-20" this gives "2019", the year of the windows that run into March.
        strYear2 = Left(strAY, 4)
        ' Formatting to "dd/MM/yyyy" and parsing back drops the time of day, so 15/06/2018 at
        ' 18:00 still counts as installment 1. These day-first strings need a culture that reads
        ' dates day first. Example: with AY "2019-20", 20/07/2018 gives 2.
        If DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("01/04/" & strYear1), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/06/" & strYear1), "dd/MM/yyyy")) Then
            numInstallmentNo = 1
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/06/" & strYear1), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/09/" & strYear1), "dd/MM/yyyy")) Then
            numInstallmentNo = 2
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/09/" & strYear1), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/12/" & strYear1), "dd/MM/yyyy")) Then
            numInstallmentNo = 3
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("15/12/" & strYear1), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("15/03/" & strYear2), "dd/MM/yyyy")) Then
            numInstallmentNo = 4
        ElseIf DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) >= DateValue(Format(CDate("16/03/" & strYear2), "dd/MM/yyyy")) And DateValue(Format(dtDateOfDeduction, "dd/MM/yyyy")) <= DateValue(Format(CDate("31/03/" & strYear2), "dd/MM/yyyy")) Then
            numInstallmentNo = 5
        End If
        ' 0 means the date lies outside all five windows, e.g. 01/04/2019 for AY "2019-20".
        Return numInstallmentNo
    End Function
End Class
